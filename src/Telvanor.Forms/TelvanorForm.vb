''' <summary>
''' Base of the program's forms: a Krypton form, so the designers' StateCommon settings apply.
''' </summary>
Public Class TelvanorForm
    Inherits Krypton.Toolkit.KryptonForm
End Class
