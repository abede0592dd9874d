' Stand-in for the Krypton.Toolkit UI library, written from this program's callers: each control
' inherits the WinForms control it stands for; the extra members pass their values on to it.
Imports System.ComponentModel

Namespace Krypton.Toolkit

    Public Enum LabelStyle
        NormalPanel
        BoldPanel
        AlternateControl
        NormalControl
        TitlePanel
    End Enum

    <Flags>
    Public Enum PaletteDrawBorders
        None = 0
        Top = 1
        Bottom = 2
        Left = 4
        Right = 8
    End Enum

    Public Enum PaletteRelativeAlign
        Center
    End Enum

    Public Enum PaletteTextTrim
        Inherit
    End Enum

    Public Enum PaletteImageStyle
        Inherit
    End Enum

    ''' <summary>Values.Text is the control's Text; Values.Image its image where it has one.</summary>
    Public Class ControlValues
        Private ReadOnly _owner As Control
        Friend Sub New(toOwner As Control)
            _owner = toOwner
        End Sub
        Public Property Text As String
            Get
                Return _owner.Text
            End Get
            Set(value As String)
                _owner.Text = value
            End Set
        End Property
        Public Property Image As Image
            Get
                Return If(TypeOf _owner Is ButtonBase, CType(_owner, ButtonBase).Image, Nothing)
            End Get
            Set(value As Image)
                If TypeOf _owner Is ButtonBase Then CType(_owner, ButtonBase).Image = value
            End Set
        End Property
    End Class

    ''' <summary>StateCommon / StateNormal: colours, font, alignment and borders of the control.</summary>
    Public Class StateValues
        Public ReadOnly Back As ColorValues
        Public ReadOnly Content As ColorValues
        Public ReadOnly ShortText As ShortTextValues
        Public ReadOnly Border As BorderValues
        Private ReadOnly _owner As Control
        Friend Sub New(toOwner As Control)
            _owner = toOwner
            Back = New ColorValues(Sub(c) toOwner.BackColor = c)
            Content = New ColorValues(Sub(c) toOwner.ForeColor = c)
            ShortText = New ShortTextValues(toOwner)
            Border = New BorderValues(toOwner)
        End Sub
        Public Property TextColor As Color
            Get
                Return _owner.ForeColor
            End Get
            Set(value As Color)
                _owner.ForeColor = value
            End Set
        End Property
    End Class

    Public Class ColorValues
        Private ReadOnly _apply As Action(Of Color)
        Private _color1 As Color = Color.Empty
        Friend Sub New(toApply As Action(Of Color))
            _apply = toApply
        End Sub
        Public Property Color1 As Color
            Get
                Return _color1
            End Get
            Set(value As Color)
                _color1 = value
                _apply(value)
            End Set
        End Property
    End Class

    Public Class ShortTextValues
        Private ReadOnly _owner As Control
        Friend Sub New(toOwner As Control)
            _owner = toOwner
        End Sub
        Public Property Trim As PaletteTextTrim
        Public Property ImageStyle As PaletteImageStyle
        Public Property Font As Font
            Get
                Return _owner.Font
            End Get
            Set(value As Font)
                _owner.Font = value
            End Set
        End Property
        Public Property TextH As PaletteRelativeAlign
            Get
                Return PaletteRelativeAlign.Center
            End Get
            Set(value As PaletteRelativeAlign)
                If TypeOf _owner Is Label Then CType(_owner, Label).TextAlign = ContentAlignment.MiddleCenter
            End Set
        End Property
    End Class

    Public Class BorderValues
        Private ReadOnly _owner As Control
        Private _drawBorders As PaletteDrawBorders = PaletteDrawBorders.Top Or PaletteDrawBorders.Bottom Or PaletteDrawBorders.Left Or PaletteDrawBorders.Right
        Friend Sub New(toOwner As Control)
            _owner = toOwner
        End Sub
        Public Property Rounding As Single
        ''' <summary>A text box drawn without borders gets no border.</summary>
        Public Property DrawBorders As PaletteDrawBorders
            Get
                Return _drawBorders
            End Get
            Set(value As PaletteDrawBorders)
                _drawBorders = value
                If TypeOf _owner Is TextBoxBase Then CType(_owner, TextBoxBase).BorderStyle = If(value = PaletteDrawBorders.None, BorderStyle.None, BorderStyle.FixedSingle)
            End Set
        End Property
    End Class

    ''' <summary>Description is shown as the control's tool tip.</summary>
    Public Class ToolTipValues
        Private ReadOnly _owner As Control
        Private _toolTip As ToolTip
        Private _description As String = String.Empty
        Friend Sub New(toOwner As Control)
            _owner = toOwner
        End Sub
        Public Property ToolTipStyle As LabelStyle
        Public Property Description As String
            Get
                Return _description
            End Get
            Set(value As String)
                _description = value
                If _toolTip Is Nothing Then _toolTip = New ToolTip
                _toolTip.SetToolTip(_owner, value)
            End Set
        End Property
    End Class

    Public Class KryptonLabel : Inherits Label
        Public ReadOnly Values As ControlValues
        Public ReadOnly StateCommon As StateValues
        Public ReadOnly ToolTipValues As ToolTipValues
        Private _labelStyle As LabelStyle
        Public Sub New()
            Values = New ControlValues(Me)
            StateCommon = New StateValues(Me)
            ToolTipValues = New ToolTipValues(Me)
        End Sub
        ''' <summary>Bold and title styles draw the text in bold.</summary>
        Public Property LabelStyle As LabelStyle
            Get
                Return _labelStyle
            End Get
            Set(value As LabelStyle)
                _labelStyle = value
                If value = LabelStyle.BoldPanel OrElse value = LabelStyle.TitlePanel Then Font = New Font(Font, FontStyle.Bold)
            End Set
        End Property
    End Class

    Public Class KryptonWrapLabel : Inherits KryptonLabel
    End Class

    Public Class KryptonLinkLabel : Inherits LinkLabel
        Public ReadOnly Values As ControlValues
        Public Sub New()
            Values = New ControlValues(Me)
        End Sub
    End Class

    Public Class KryptonButton : Inherits Button
        Public ReadOnly Values As ControlValues
        Public Sub New()
            Values = New ControlValues(Me)
        End Sub
    End Class

    ''' <summary>A button whose click raises DropDown.</summary>
    Public Class KryptonDropButton : Inherits KryptonButton
        Public Property Splitter As Boolean
        Public Event DropDown(sender As Object, e As ContextPositionMenuArgs)
        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            RaiseEvent DropDown(Me, New ContextPositionMenuArgs)
        End Sub
    End Class

    Public Class ContextPositionMenuArgs : Inherits CancelEventArgs
    End Class

    Public Class KryptonCheckBox : Inherits CheckBox
        Public ReadOnly Values As ControlValues
        Public Sub New()
            Values = New ControlValues(Me)
        End Sub
    End Class

    Public Class KryptonRadioButton : Inherits RadioButton
        Public ReadOnly Values As ControlValues
        Public Sub New()
            Values = New ControlValues(Me)
        End Sub
    End Class

    Public Class KryptonTextBox : Inherits TextBox
        Public ReadOnly StateCommon As StateValues
        Public ReadOnly StateNormal As StateValues
        Public Sub New()
            StateCommon = New StateValues(Me)
            StateNormal = New StateValues(Me)
        End Sub
    End Class

    Public Class KryptonPanel : Inherits Panel : Implements ISupportInitialize
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            KryptonManager.ApplyGlobalPalette(Me)
            MyBase.OnHandleCreated(e)
        End Sub
    End Class

    Public Class KryptonTableLayoutPanel : Inherits TableLayoutPanel
    End Class

    ''' <summary>Panel1 / Panel2 are panels filling the split halves.</summary>
    Public Class KryptonSplitContainer : Inherits SplitContainer
        Public Shadows ReadOnly Panel1 As New KryptonPanel With {.Dock = DockStyle.Fill}
        Public Shadows ReadOnly Panel2 As New KryptonPanel With {.Dock = DockStyle.Fill}
        Public Sub New()
            MyBase.Panel1.Controls.Add(Panel1)
            MyBase.Panel2.Controls.Add(Panel2)
        End Sub
    End Class

    Public Class KryptonComboBox : Inherits ComboBox : Implements ISupportInitialize
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        ''' <summary>Krypton draws the items itself, also where DrawMode asks for owner drawing.</summary>
        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 Then TextRenderer.DrawText(e.Graphics, GetItemText(Items(e.Index)), e.Font, e.Bounds, e.ForeColor, TextFormatFlags.VerticalCenter)
            MyBase.OnDrawItem(e)
        End Sub
    End Class

    Public Class KryptonDataGridView : Inherits DataGridView
    End Class

    Public Class KryptonDateTimePicker : Inherits DateTimePicker
    End Class

    Public Class KryptonTreeView : Inherits TreeView
    End Class

    Public Class KryptonForm : Inherits Form
        Public ReadOnly StateCommon As StateValues
        Public Sub New()
            StateCommon = New StateValues(Me)
        End Sub
        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            KryptonManager.ApplyGlobalPalette(Me)
            MyBase.OnHandleCreated(e)
        End Sub
    End Class

End Namespace
