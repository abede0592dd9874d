' Stand-in for the Krypton.Toolkit UI library, written from this program's callers: palette modes,
' the global palette manager and palettes imported from bytes.
' Palette format (what 009's resources hold): <palette back="#RRGGBB" text="#RRGGBB"> with optional
' <back style="X" [state="Y"] color="#RRGGBB"/> and <text .../> entries for single styles.
Imports System.IO

Namespace Krypton.Toolkit

    Public Enum PaletteModeManager
        Office2010Black = 9
        Microsoft365Blue = 23
        Custom = 24
    End Enum

    Public Enum PaletteState
        Normal
        CheckedNormal
    End Enum

    Public Enum PaletteBackStyle
        ListItemCustom1
        GridBackgroundSheet
        GridBackgroundAlternate
        ContextMenuItemImageColumn
    End Enum

    Public Enum PaletteContentStyle
        ListItemCustom1
        GridDataCellSheet
        GridDataCellSequence
        ButtonStandalone
    End Enum

    Public Enum ButtonStyle
        Standalone
    End Enum

    Public Class KryptonPalette
        Friend ReadOnly _back As New Dictionary(Of String, Color)
        Friend ReadOnly _text As New Dictionary(Of String, Color)

        Public Sub Import(tbData As Byte())
            Dim loRoot = XDocument.Load(New MemoryStream(tbData)).Root
            _back.Clear()
            _text.Clear()
            _back("") = ColorTranslator.FromHtml(loRoot.@back)
            _text("") = ColorTranslator.FromHtml(loRoot.@text)
            For Each loItem In loRoot.Elements
                Dim loTarget = If(loItem.Name.LocalName = "back", _back, _text)
                loTarget(loItem.@style & "/" & loItem.@state) = ColorTranslator.FromHtml(loItem.@color)
            Next
        End Sub

        Friend Shared Function ForMode(toMode As PaletteModeManager) As KryptonPalette
            Dim loPalette As New KryptonPalette
            If toMode = PaletteModeManager.Office2010Black Then
                loPalette._back("") = Color.FromArgb(83, 83, 83)
                loPalette._text("") = Color.White
            Else
                loPalette._back("") = Color.FromArgb(218, 230, 244)
                loPalette._text("") = Color.FromArgb(30, 57, 91)
            End If
            Return loPalette
        End Function

        ''' <summary>Style is a PaletteBackStyle or ButtonStyle member; its name picks the entry.</summary>
        Public Function GetBackColor1(toStyle As [Enum], toState As PaletteState) As Color
            Return Find(_back, toStyle, toState)
        End Function

        Public Function GetContentShortTextColor1(toStyle As PaletteContentStyle, toState As PaletteState) As Color
            Return Find(_text, toStyle, toState)
        End Function

        Private Shared Function Find(toColors As Dictionary(Of String, Color), toStyle As [Enum], toState As PaletteState) As Color
            Dim loColor As Color
            If toColors.TryGetValue(toStyle.ToString & "/" & toState.ToString, loColor) OrElse toColors.TryGetValue(toStyle.ToString & "/", loColor) Then Return loColor
            Return toColors("")
        End Function
    End Class

    Public Class KryptonManager
        Private Shared _mode As PaletteModeManager = PaletteModeManager.Microsoft365Blue
        Private Shared _palette As KryptonPalette = KryptonPalette.ForMode(_mode)

        Public Property GlobalPaletteMode As PaletteModeManager
            Get
                Return _mode
            End Get
            Set(value As PaletteModeManager)
                _mode = value
                If value <> PaletteModeManager.Custom Then _palette = KryptonPalette.ForMode(value)
            End Set
        End Property

        ''' <summary>Setting a palette switches the mode to Custom.</summary>
        Public Property GlobalPalette As KryptonPalette
            Get
                Return _palette
            End Get
            Set(value As KryptonPalette)
                _palette = value
                _mode = PaletteModeManager.Custom
            End Set
        End Property

        ''' <summary>The global palette's back colour, and its text colour where it has one.</summary>
        Friend Shared Sub ApplyGlobalPalette(toControl As Control)
            toControl.BackColor = _palette._back("")
            If Not _palette._text("").IsEmpty Then toControl.ForeColor = _palette._text("")
        End Sub
    End Class

End Namespace
