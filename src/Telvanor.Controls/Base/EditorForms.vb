Imports Krypton.Toolkit

''' <summary>
''' Dialog that edits a document's properties with a DocumentEditor.
''' </summary>
Public Class frmDocumentEditor
    Inherits TelvanorEditorForm

    Friend WithEvents DocumentEditor1 As New DocumentEditor With {.Dock = DockStyle.Fill}

    Public Sub New()
        Me.Text = "Document"
        Me.ClientSize = New Size(460, 260)
        Me.BaseContainer.Controls.Add(DocumentEditor1)
    End Sub

    Public Sub Init(toDocument As BusinessObjects.Document)
        DocumentEditor1.Init(toDocument)
    End Sub

    Private Sub frmDocumentEditor_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Me.DialogResult = DialogResult.OK AndAlso Not DocumentEditor1.IsValid() Then e.Cancel = True
    End Sub

End Class

''' <summary>
''' Dialog that picks a from/to date and time range.
''' </summary>
Public Class frmDateRange
    Inherits TelvanorEditorForm

    Private dtpFrom As New KryptonDateTimePicker With {.Format = DateTimePickerFormat.Custom, .CustomFormat = "dd.MM.yyyy HH:mm", .Dock = DockStyle.Top}
    Private dtpTo As New KryptonDateTimePicker With {.Format = DateTimePickerFormat.Custom, .CustomFormat = "dd.MM.yyyy HH:mm", .Dock = DockStyle.Top}

    Public Sub New()
        Me.Text = "Date range"
        Me.ClientSize = New Size(300, 110)
        Me.BaseContainer.Controls.Add(dtpTo)
        Me.BaseContainer.Controls.Add(dtpFrom)
    End Sub

    Public Sub Init(toFrom As Date, toTo As Date)
        dtpFrom.Value = toFrom
        dtpTo.Value = toTo
    End Sub

    Public ReadOnly Property DateFrom As Date
        Get
            Return dtpFrom.Value
        End Get
    End Property

    Public ReadOnly Property DateTo As Date
        Get
            Return dtpTo.Value
        End Get
    End Property

End Class
