' Wraps the inner txtValue box, exposing its text and selection, a required-value check, and
' LostFocus and Changed events for the hosting form.
Imports Telvanor.Types

Public Class ValueTextbox
    Public Delegate Sub LostFocusEventHandler(ByVal toSender As ValueTextbox)
    Public Event LostFocus As LostFocusEventHandler

    Public Delegate Sub ChangedEventHandler()
    Public Event Changed As ChangedEventHandler

    Public Property Text() As String
        Get
            Return txtValue.Text
        End Get
        Set(ByVal value As String)
            txtValue.Text = value
        End Set
    End Property

    Public Overloads Sub [Select]()
        txtValue.Select()
    End Sub

    ''' <summary>
    ''' Any non-empty text passes, including spaces only; empty or null shows an error box first.
    ''' </summary>
    Public Function IsValid() As Boolean
        If String.IsNullOrEmpty(txtValue.Text) Then
            Kernel.MsgBox.Show(Dic.Valuetextbox_IsValid_The_value_is_required, MessageboxStyle.FullError, MessageboxButtonsStyle.Ok, Dic.Error_, 0)
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub TxtValue_KeyDown(sender As Object, e As KeyEventArgs) Handles txtValue.KeyDown
        ' Enter commits the value, and this is the only place Changed is raised.
        If e.KeyCode = Keys.Enter Then
            ' Marking the key handled and suppressed keeps the Enter from reaching the inner box.
            e.Handled = True
            e.SuppressKeyPress = True
            Parent.Focus()
            RaiseEvent LostFocus(Me)
            RaiseEvent Changed()
        End If
    End Sub

    Private Sub TxtValue_LostFocus(sender As Object, e As EventArgs) Handles txtValue.LostFocus
        RaiseEvent LostFocus(Me)
    End Sub
End Class
