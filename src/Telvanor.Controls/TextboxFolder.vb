''' <summary>
''' Pairs a path text box with a folder-picker button, exposing the box's text and raising Changed
''' for every edit.
''' </summary>
Public Class TextboxFolder
    Public Event Changed(ByVal sender As Object, ByVal e As System.EventArgs)

    Public Overloads Overrides Property Text() As String
        Get
            Return txtPath.Text
        End Get
        Set(ByVal Value As String)
            txtPath.Text = Value
        End Set
    End Property

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Using Fd As New FolderBrowserDialog
            ' Cancelling leaves the path untouched. Choosing a different folder raises Changed
            ' twice, once through TextChanged and once here. Choosing the same path raises it
            ' once.
            If Fd.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                txtPath.Text = Fd.SelectedPath
                txtPath.Select()

                RaiseEvent Changed(Me, New EventArgs)
            End If
        End Using
    End Sub

    Private Sub txtPath_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtPath.TextChanged
        RaiseEvent Changed(Me, New EventArgs)
    End Sub
End Class
