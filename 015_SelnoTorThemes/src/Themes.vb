' Chooses the application theme for a user. SetTheme asks a web API for the user's theme name by
' email and falls back to "Default" when nothing comes back. LoadTheme then builds, loads and
' activates the matching theme component.
Imports System.Configuration
Imports System.IO
Imports System.Net
Imports Telerik.WinControls

Public Class Themes
    Public Shared Function GetAvailableThemes() As List(Of String)
        Return New List(Of String) From {
            "Default",
            "Cream",
            "Verde"
        }
    End Function

    Public Shared Function LoadTheme(ByVal themeName As String) As Boolean
        Select Case themeName
            ' Display names map to packages: "Cream" uses Bisque, "Verde" uses Salmon, and any
            ' other or unknown name uses Default.
            Case "Cream", "Bisque"
                Dim bisque As New BisqueTheme()
                bisque.Load()
                ThemeResolutionService.ApplicationThemeName = "Bisque"
            Case "Verde", "Salmon"
                Dim salmon As New SalmonTheme()
                salmon.Load()
                ThemeResolutionService.ApplicationThemeName = "Salmon"
            Case Else
                Dim default_theme As New DefaultTheme()
                default_theme.Load()
                ThemeResolutionService.ApplicationThemeName = "Default"
        End Select

        ' Every branch succeeds, so the result is always True.
        Return True
    End Function

    Public Shared Sub SetTheme(BrariZaEmail As String)
        Dim themeName = String.Empty
        Try
            ' The base URL comes from the "BrariZaAPI" app setting. The email is escaped so that
            ' "@" and "+" survive in the query string.
            Dim request As WebRequest = WebRequest.Create(ConfigurationManager.AppSettings.Item("BrariZaAPI").ToString + "/CCData/GetThemeByUserName?emailID=" + Uri.EscapeDataString(BrariZaEmail))
            request.Method = "Get"
            request.Timeout = 60000
            request.ContentType = "application/json"

            Using sr As New StreamReader(request.GetResponse().GetResponseStream())
                themeName = sr.ReadToEnd()
            End Using

            ' The body is a JSON string, so deserializing strips its quotes; for example, "Cream"
            ' in quotes becomes Cream.
            themeName = Newtonsoft.Json.JsonConvert.DeserializeObject(themeName)


        Catch ex As Exception
            ' After a failure, themeName stays empty unless the read had already finished.
            MsgBox("Error getting Theme " & ex.Message)
        End Try

        ' An empty result picks "Default", the same theme LoadTheme's fallback branch would
        ' choose.
        If String.IsNullOrEmpty(themeName) Then themeName = "Default"
        LoadTheme(themeName)
    End Sub

End Class
