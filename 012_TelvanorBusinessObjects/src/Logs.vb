Imports Telvanor.Kernel

''' <summary>
''' A log entry; an empty User marks a system entry.
''' </summary>
Public Class Log
    Inherits Entity

    Public ReadOnly Property Pk_id As Integer
    Public Property User As String = String.Empty
    Public Property [Date] As Date = Now
    ''' <summary>
    ''' MessageType value: 0 Info, 1 Debug, 2 Critical.
    ''' </summary>
    Public Property Type As Integer
    Public Property Message As String = String.Empty

    Public ReadOnly Property TypeName As String
        Get
            Return CType(Type, MessageType).ToString()
        End Get
    End Property

    Public Sub New()
    End Sub

    Public Sub New(tnPk_id As Integer, tcUser As String, tdDate As Date, tnType As Integer, tcMessage As String)
        Pk_id = tnPk_id
        User = If(tcUser, String.Empty)
        [Date] = tdDate
        Type = tnType
        Message = If(tcMessage, String.Empty)
    End Sub

    Public Shared Function GetColumns() As DataGridViewColumn()
        Return {New DataGridViewTextBoxColumn With {.Name = "Date", .DataPropertyName = "Date", .HeaderText = "Date", .Width = 130},
                New DataGridViewTextBoxColumn With {.Name = "User", .DataPropertyName = "User", .HeaderText = "User", .Width = 100},
                New DataGridViewTextBoxColumn With {.Name = "Type", .DataPropertyName = "TypeName", .HeaderText = "Type", .Width = 70},
                New DataGridViewTextBoxColumn With {.Name = "Details", .DataPropertyName = "Message", .HeaderText = "Details", .Width = 400}}
    End Function
End Class

Public Class Logs
    Public Property Items As New List(Of Log)

    ''' <summary>
    ''' Entries between the dates of the checked types; user "Alle" takes every user's entries,
    ''' "System-Logs" those without a user.
    ''' </summary>
    Public Sub GetByFilter(tcUser As String, tdFrom As Date, tdTo As Date, tlInfo As Boolean, tlDebug As Boolean, tlCritical As Boolean)
        Dim loValues As New List(Of Object) From {tdFrom, tdTo}
        Dim lcSql As String = "SELECT * FROM logs WHERE `date` BETWEEN @p0 AND @p1"
        If tcUser = "System-Logs" Then
            lcSql &= " AND `user`=''"
        ElseIf tcUser <> "Alle" Then
            lcSql &= " AND `user`=@p2"
            loValues.Add(tcUser)
        End If
        Dim laTypes As New List(Of String)
        For Each loType In {(tlInfo, MessageType.Info), (tlDebug, MessageType.Debug), (tlCritical, MessageType.Critical)}
            If loType.Item1 Then
                laTypes.Add("@p" & loValues.Count)
                loValues.Add(CInt(loType.Item2))
            End If
        Next
        If laTypes.Count = 0 Then
            Items = New List(Of Log)
            Return
        End If
        Items = Db.Load(Of Log, Log)(lcSql & $" AND `type` IN ({String.Join(",", laTypes)}) ORDER BY `date` DESC, pk_id DESC", loValues.ToArray())
    End Sub

    Public Sub Save()
        Db.Save("logs", Items)
    End Sub
End Class
