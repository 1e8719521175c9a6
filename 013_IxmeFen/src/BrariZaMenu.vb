' Menu form that starts external programs and a dialog from command bar buttons. Button clicks are
' routed by control name to DataLink.StartProgram, along with a program number and an argument
' array that getArgs builds from shared public variables and the current file's master record. A
' separate strip handler opens the SpeedText dialog modally.
Imports welteTix.ccData
Imports Telerik.WinControls.UI
Imports CALMENO.DAL.DBF

Public Class BrariZaMenu

    Private Sub HandleServicesGateway(sender As Object, e As EventArgs) Handles uxServicesGateway.Click, uxTitleSearch.Click, uxCplJackets.Click, uxLienSearch.Click, uxSurvey.Click, uxErecording.Click, uxInformant.Click, uxOrderExpress.Click, uxNotaryLoop.Click, uxPayoffTracking.Click
        Dim btn As CommandBarButton = TryCast(sender, CommandBarButton)


        ' The name is lowercased before matching, so every case label must be written in
        ' lowercase.
        Select Case btn.Name.ToLower
            Case "uxtitlesearch"
                FileInfo.Instance.DataLink.StartProgram(3, getArgs)
            Case "uxcpljackets"
            Case "uxliensearch"

                FileInfo.Instance.DataLink.StartProgram(1, getArgs)

            Case "uxsurvey"
                FileInfo.Instance.DataLink.StartProgram(10, getArgs)
            Case "uxerecording"
            Case "uxinformant"
            Case "uxservicegateway"
            Case "uxadmin"
            Case "uxorderexpress"
            Case "uxnotaryloop"
            Case "uxpayofftracking"
        End Select

    End Sub
    ''' <summary>
    ''' Starts program 1 with the same argument array as the lien search button.
    ''' </summary>
    Private Sub StartTitleSearch()

        FileInfo.Instance.DataLink.StartProgram(1, getArgs)


    End Sub
    Private Function getArgs() As String()


        ' Positions matter: six leading values, ten Nothing entries, then settlement agent and
        ' bank code at indices 16 and 17, read afresh on each call.
        Dim args() As String = {TelteNex_Public_Variables.companySerial, FileInfo.Instance.CurrentFileNo, TelteNex_Public_Variables.dataPath.DatabasesPath, TelteNex_Public_Variables.ccBranch.EmailFriendlyName, TelteNex_Public_Variables.ccBranch.EmailAddress, "True", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, FileInfo.Instance.ccMaster.SETLAGENT, FileInfo.Instance.ccMaster.CBANKCODE}

        Return args

    End Function
    Private Sub CommandBarStripElement1_ItemClicked(sender As Object, e As EventArgs) Handles CommandBarStripElement1.ItemClicked
        Dim item As CommandBarButton = sender
        If item.Name = "uxSpeedText" Then

            ' Using disposes the dialog once ShowDialog returns.
            Using speedtext As New SpeedText

                speedtext.ShowDialog()

            End Using
        End If
    End Sub
End Class
