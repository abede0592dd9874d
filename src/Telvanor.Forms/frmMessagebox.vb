Imports Telvanor.Reflection.Reflection.Telvanor.Forms
Imports Telvanor.Types

''' <summary>
''' Message box: an icon per style and the buttons per buttons style; the buttons give the result.
''' </summary>
Public Class frmMessagebox
    Implements __messageboxform

    Public Sub __Init(tcMessage As String, toMessageboxStyle As MessageboxStyle, toMessageboxButtonsStyle As MessageboxButtonsStyle, tcTitle As String) Implements __messageboxform.__Init
        Text = tcTitle
        lblMessage.Text = tcMessage

        Select Case toMessageboxStyle
            Case MessageboxStyle.Information, MessageboxStyle.Success
                picIcon.Image = SystemIcons.Information.ToBitmap()
            Case MessageboxStyle.Question
                picIcon.Image = SystemIcons.Question.ToBitmap()
            Case MessageboxStyle.Warning
                picIcon.Image = SystemIcons.Warning.ToBitmap()
            Case MessageboxStyle.Error, MessageboxStyle.FullError, MessageboxStyle.Stop
                picIcon.Image = SystemIcons.Error.ToBitmap()
        End Select

        ' Zero (OK) and any unknown style show a single OK button.
        Select Case toMessageboxButtonsStyle
            Case MessageboxButtonsStyle.YesNo
                SetButtons("Yes", DialogResult.Yes, "No", DialogResult.No)
            Case MessageboxButtonsStyle.OkCancel
                SetButtons("OK", DialogResult.OK, "Cancel", DialogResult.Cancel)
            Case Else
                SetButtons("OK", DialogResult.OK, Nothing, DialogResult.None)
        End Select
    End Sub

    ''' <summary>
    ''' With no second caption only the first button shows, and Escape gives its result.
    ''' </summary>
    Private Sub SetButtons(tcFirst As String, tnFirst As DialogResult, tcSecond As String, tnSecond As DialogResult)
        btnFirst.Values.Text = tcFirst
        btnFirst.DialogResult = tnFirst
        btnSecond.Values.Text = tcSecond
        btnSecond.DialogResult = tnSecond
        btnSecond.Visible = tcSecond IsNot Nothing
        AcceptButton = btnFirst
        CancelButton = If(tcSecond Is Nothing, btnFirst, btnSecond)
    End Sub
End Class
