' Sets up the premium form on load: fills codes, controls and default charges while flagged as
' loading, then clears the flag and calculates once.
Imports CALMENO.DAL.EDMX
Imports CALMENO.BLL
Imports Telerik.WinControls.UI

Partial Public Class PremCalc
    Inherits Telerik.WinControls.UI.RadForm

    Private Sub PremCalc_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            FileInfo.Instance.premCalcData.useSettings = True

            isPageLoading = True

            LoadUWCodes()

            InitializeInputControls()
            InitializeResultControls()

            GetDefaultCharges()
            UsingPremCalcInterface(0)
            ' Cleared before CalculatePremium, so the first calculation runs with the flag false.
            isPageLoading = False

            CalculatePremium()

        Catch ex As Exception
            ' Any setup failure is shown in a message box rather than raised.
            MsgBox(ex.Message)
        End Try

    End Sub

End Class
