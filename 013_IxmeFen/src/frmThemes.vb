' Lets the user pick a UI theme, saving it to a web service and applying it locally only once the
' server reports success. On load it fills the list, fetches the user's saved theme (falling back
' to "Default" when empty) and selects it, with a flag keeping that selection from being saved
' again.
Imports Newtonsoft.Json

Public Class frmThemes
    Dim bLoading As Boolean = False

    Private Sub uxThemes_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxThemes.SelectedIndexChanged
        If Not bLoading Then
            Dim changeThemePair = New With {.ThemeName = uxThemes.SelectedText, .emailID = ccBranch.BrariZaUser}
            Dim jsonBody As String = JsonConvert.SerializeObject(changeThemePair)
            Dim updateResult As Response = JsonConvert.DeserializeObject(Of Response)(Helper.SendBrariZaWebRequest(WebMethods.POSTMethod, "/CCData/UpdateTheme", jsonBody))
            ' On failure the theme is not applied, so the local look still matches the stored
            ' setting.
            If Not updateResult.success Then
                MsgBox("Error updating Theme", MsgBoxStyle.Critical, Me.Text)
                Return
            End If
            SelnoTor.Themes.Themes.LoadTheme(uxThemes.SelectedText)
        End If
    End Sub

    Private Sub frmThemes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        bLoading = True
        uxThemes.DataSource = SelnoTor.Themes.Themes.GetAvailableThemes()
        Dim currentTheme As String = CStr(JsonConvert.DeserializeObject(Helper.SendBrariZaWebRequest(WebMethods.GETMethod, "/CCData/GetThemeByUserName?emailID=" & Uri.EscapeDataString(ccBranch.BrariZaUser), "")))
        If String.IsNullOrEmpty(currentTheme) Then currentTheme = "Default"
        For Each item As Telerik.WinControls.UI.RadListDataItem In uxThemes.Items
            ' Exact, case-sensitive match; if no item matches, nothing gets selected.
            If String.Equals(item.Text, currentTheme) Then
                item.Selected = True
            End If
        Next
        bLoading = False
    End Sub
End Class
