' Registers itself with the Telerik theme repository when constructed and provides the "Bisque"
' theme. Load reads the Bisque theme package from an assembly resource, normally only once per
' process.
Imports Telerik.WinControls

Public Class BisqueTheme
    Inherits RadThemeComponentBase

    Public Shared loaded As Boolean = False
    Public Sub New()
        ThemeRepository.RegisterTheme(Me)
    End Sub

    Public Overrides Sub Load()
        ' The shared flag makes later Load calls do nothing. In design mode the package is always
        ' reloaded.
        If Not loaded OrElse Me.IsDesignMode Then
            loaded = True


            ' you can also load the theme from a manifest resource:
            Dim resourceAssembly As Reflection.Assembly
            resourceAssembly = GetType(DefaultTheme).Assembly
            LoadResource(resourceAssembly, "SelnoTor.Themes.Bisque.tssp")

        End If
    End Sub

    Public Overrides ReadOnly Property ThemeName() As String
        Get
            ' Themes.LoadTheme assigns this same string to ApplicationThemeName, so the two must
            ' match.
            Return "Bisque"
        End Get
    End Property

End Class
