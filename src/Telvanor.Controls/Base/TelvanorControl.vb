''' <summary>
''' Base of every editor and viewer: a dirty flag, a Changed event and layout brackets.
''' </summary>
Public Class TelvanorControl
    Inherits UserControl

    Public Event Changed()

    Public Property IsDirty As Boolean

    ''' <summary>
    ''' Settings of the editor's tool strip (frmUserEditor makes it editable).
    ''' </summary>
    Public ReadOnly Property EditorStrip As New TelvanorEditorStrip

    Public Overridable Sub BeginUpdate()
        Me.SuspendLayout()
    End Sub

    Public Overridable Sub EndUpdate()
        Me.ResumeLayout()
    End Sub

    Protected Sub OnChanged()
        RaiseEvent Changed()
    End Sub

End Class

Public Class TelvanorEditorStrip
    Public Property Editable As Boolean
End Class
