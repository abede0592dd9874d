Imports Xunit
Imports Krypton.Toolkit
Imports Telvanor.ThemePalettes

Public Class ThemePaletteTests

    <Fact>
    Public Sub ChosenPaletteColoursTheGridsAndEveryPaletteImports()
        Dim loManager As New KryptonManager
        Dim loPalette As New KryptonPalette
        loPalette.Import(ThemePalettesLibrary.GetThemePalette(ThemePalettes.ThemePalettes.Win7))
        loManager.GlobalPalette = loPalette
        Assert.Equal(PaletteModeManager.Custom, loManager.GlobalPaletteMode)
        Assert.Equal(&HEEF3FA, loManager.GlobalPalette.GetBackColor1(PaletteBackStyle.GridBackgroundSheet, PaletteState.Normal).ToArgb And &HFFFFFF)
        Assert.Equal(&HDCE6F4, loManager.GlobalPalette.GetBackColor1(PaletteBackStyle.GridBackgroundAlternate, PaletteState.Normal).ToArgb And &HFFFFFF)
        Assert.Equal(&H1E395B, loManager.GlobalPalette.GetContentShortTextColor1(PaletteContentStyle.GridDataCellSequence, PaletteState.Normal).ToArgb And &HFFFFFF)

        For Each loTheme As ThemePalettes.ThemePalettes In [Enum].GetValues(GetType(ThemePalettes.ThemePalettes))
            Dim loEach As New KryptonPalette
            loEach.Import(ThemePalettesLibrary.GetThemePalette(loTheme))
            Assert.NotEqual(Color.Empty, loEach.GetBackColor1(ButtonStyle.Standalone, PaletteState.CheckedNormal))
        Next
    End Sub

    <Fact>
    Public Sub BuiltInModeReplacesCustomPalette()
        Dim loManager As New KryptonManager
        Dim loPalette As New KryptonPalette
        loPalette.Import(ThemePalettesLibrary.GetThemePalette(ThemePalettes.ThemePalettes.Asphalt))
        loManager.GlobalPalette = loPalette
        loManager.GlobalPaletteMode = PaletteModeManager.Office2010Black
        Dim loBlack = loManager.GlobalPalette.GetBackColor1(PaletteBackStyle.ListItemCustom1, PaletteState.Normal)
        Assert.NotEqual(loPalette.GetBackColor1(PaletteBackStyle.ListItemCustom1, PaletteState.Normal), loBlack)
        loManager.GlobalPaletteMode = CType(23, PaletteModeManager)
        Assert.Equal(PaletteModeManager.Microsoft365Blue, loManager.GlobalPaletteMode)
        Assert.NotEqual(loBlack, loManager.GlobalPalette.GetBackColor1(PaletteBackStyle.ListItemCustom1, PaletteState.Normal))
    End Sub

End Class
