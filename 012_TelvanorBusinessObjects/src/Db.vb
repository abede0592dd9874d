Imports System.Reflection
Imports MySqlConnector

''' <summary>
''' Base of the entities. A row's columns are the entity's writable properties, read and written
''' through their backing fields (_Name), so loading and saving run no property logic. The values
''' seen at load or save are kept to tell whether the entity changed since.
''' </summary>
Public MustInherit Class Entity
    Friend Snapshot As Object()

    Friend Function Changed() As Boolean
        Return Snapshot Is Nothing OrElse Not Snapshot.SequenceEqual(Db.Values(Me))
    End Function
End Class

''' <summary>
''' One connection per call to the database named by Configurator.ConnectionString; values go as
''' parameters @p0, @p1, ...
''' </summary>
Friend Module Db
    Private Const FIELDS As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.IgnoreCase

    Private Function Open() As MySqlConnection
        Dim loConnection As New MySqlConnection(Global.Telvanor.Kernel.GlobalInstances.Configurator.ConnectionString)
        loConnection.Open()
        Return loConnection
    End Function

    Private Function NewCommand(toConnection As MySqlConnection, tcSql As String, taValues As IList(Of Object)) As MySqlCommand
        Dim loCommand As New MySqlCommand(tcSql, toConnection)
        For lnIndex As Integer = 0 To taValues.Count - 1
            loCommand.Parameters.AddWithValue("@p" & lnIndex, taValues(lnIndex))
        Next
        Return loCommand
    End Function

    Friend Function Execute(tcSql As String, ParamArray taValues() As Object) As Integer
        Using loConnection = Open(), loCommand = NewCommand(loConnection, tcSql, taValues)
            Return loCommand.ExecuteNonQuery()
        End Using
    End Function

    Friend Function Scalar(tcSql As String, ParamArray taValues() As Object) As Object
        Using loConnection = Open(), loCommand = NewCommand(loConnection, tcSql, taValues)
            Return loCommand.ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' Columns the query leaves out keep their defaults (Nothing for Content).
    ''' </summary>
    Friend Function Load(Of T As {Entity, New}, TItem)(tcSql As String, ParamArray taValues() As Object) As List(Of TItem)
        Dim loResult As New List(Of TItem)
        Using loConnection = Open(), loCommand = NewCommand(loConnection, tcSql, taValues), loReader = loCommand.ExecuteReader()
            While loReader.Read()
                Dim loItem As New T
                For lnColumn As Integer = 0 To loReader.FieldCount - 1
                    Dim loField As FieldInfo = GetType(T).GetField("_" & loReader.GetName(lnColumn), FIELDS)
                    If loField Is Nothing OrElse loReader.IsDBNull(lnColumn) Then Continue For
                    If loField.FieldType Is GetType(List(Of String)) Then
                        loField.SetValue(loItem, loReader.GetString(lnColumn).Split({","c}, StringSplitOptions.RemoveEmptyEntries).ToList())
                    Else
                        loField.SetValue(loItem, Convert.ChangeType(loReader.GetValue(lnColumn), loField.FieldType))
                    End If
                Next
                loItem.Snapshot = Values(loItem)
                loResult.Add(CType(CObj(loItem), TItem))
            End While
        End Using
        Return loResult
    End Function

    Friend Function Columns(toType As Type) As String()
        Return toType.GetProperties().Where(Function(p) p.CanWrite AndAlso toType.GetField("_" & p.Name, FIELDS) IsNot Nothing).Select(Function(p) p.Name).ToArray()
    End Function

    Friend Function Values(toItem As Entity) As Object()
        Return Columns(toItem.GetType()).Select(Function(c)
                                                    Dim loValue As Object = toItem.GetType().GetField("_" & c, FIELDS).GetValue(toItem)
                                                    If TypeOf loValue Is List(Of String) Then Return String.Join(",", CType(loValue, List(Of String)))
                                                    Return loValue
                                                End Function).ToArray()
    End Function

    ''' <summary>
    ''' Inserts items with Pk_id 0 (filling Pk_id) and updates changed ones. Columns holding
    ''' Nothing (content left out of a list load) are not written.
    ''' </summary>
    Friend Sub Save(tcTable As String, toItems As IEnumerable)
        For Each loItem As Entity In toItems
            Dim loKey As FieldInfo = loItem.GetType().GetField("_Pk_id", FIELDS)
            Dim laColumns As String() = Columns(loItem.GetType())
            Dim laValues As Object() = Values(loItem)
            Dim laSet As Integer() = Enumerable.Range(0, laColumns.Length).Where(Function(i) laValues(i) IsNot Nothing).ToArray()
            Dim loParameters As List(Of Object) = laSet.Select(Function(i) laValues(i)).ToList()
            Dim lnId As Integer = CInt(loKey.GetValue(loItem))
            If lnId = 0 Then
                Dim lcSql As String = $"INSERT INTO {tcTable} ({String.Join(",", laSet.Select(Function(i) $"`{laColumns(i)}`"))}) VALUES ({String.Join(",", laSet.Select(Function(i, n) "@p" & n))})"
                Using loConnection = Open(), loCommand = NewCommand(loConnection, lcSql, loParameters)
                    loCommand.ExecuteNonQuery()
                    loKey.SetValue(loItem, CInt(loCommand.LastInsertedId))
                End Using
            ElseIf loItem.Changed() Then
                loParameters.Add(lnId)
                Using loConnection = Open(), loCommand = NewCommand(loConnection, $"UPDATE {tcTable} SET {String.Join(",", laSet.Select(Function(i, n) $"`{laColumns(i)}`=@p{n}"))} WHERE pk_id=@p{laSet.Length}", loParameters)
                    loCommand.ExecuteNonQuery()
                End Using
            End If
            loItem.Snapshot = laValues
        Next
    End Sub

    Friend Function FindUser(tcName As String) As User
        Dim loUsers As New Users
        loUsers.GetByName(tcName)
        Return loUsers.Items.FirstOrDefault()
    End Function

    ''' <summary>
    ''' Access holds user ids and "Role_id" entries (the users picker names role nodes so),
    ''' separated by commas; an empty value leaves the item to every user.
    ''' </summary>
    Friend Function HasAccess(tcAccess As String, toUser As User) As Boolean
        If String.IsNullOrWhiteSpace(tcAccess) Then Return True
        If toUser Is Nothing Then Return False
        Return tcAccess.Split(","c).Select(Function(s) s.Trim()).Any(Function(s) s = toUser.Pk_id.ToString() OrElse s = "Role_" & toUser.Fk_Role)
    End Function
End Module
