Imports SelnoTor.Themes
Imports Telerik.WinControls

''' <summary>
''' 015's theme jobs: the names offered to users, and LoadTheme loading the package each maps to.
''' </summary>
Public Class ThemesTests

    <Fact>
    Public Sub AvailableThemesAreTheFriendlyNames()
        Assert.Equal(New String() {"Default", "Cream", "Verde"}, SelnoTor.Themes.Themes.GetAvailableThemes())
    End Sub

    <Theory>
    <InlineData("Cream", "Bisque")>
    <InlineData("Verde", "Salmon")>
    <InlineData("Unknown", "Default")>
    Public Sub LoadThemeLoadsTheMappedTheme(name As String, applied As String)
        Assert.True(SelnoTor.Themes.Themes.LoadTheme(name))
        Assert.Equal(applied, ThemeResolutionService.ApplicationThemeName)
    End Sub

End Class
