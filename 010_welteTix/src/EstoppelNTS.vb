''' <summary>
''' Estoppel order to Network Transaction Solutions, opened from LienSearchNTS's "Estoppel Order
''' Form" button with the same launch values (args(0) client number, args(1) file number, args(2)
''' data path, args(3) contact, args(4) email). The order
''' goes to NTS's order address by email and is recorded with NTS's orders, the way LienSearchNTS
''' sends a lien search.
''' </summary>
Public Class EstoppelNTS
    Public args() As String
    Public creds As welteTix.Models.Credentials.LinkCredentials = Nothing
    Public logo As Image = Nothing
    Public dbEngine As DbRoutines = Nothing
    Public clientId As Integer = 0
    Public ccMasterId As Long = 0
    Public docsInCloud As Boolean = False

    Private Sub EstoppelNTS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "Services Gateway - Estoppel (NetworkTransactionSolutions) - " & args(1).Trim
        uxLogo.Image = logo

        Dim entCcMaster As ccLink.CCMASTER = New CcMasterDAL(args(2), dbEngine).GetRecord(args(1).Trim)
        uxNameTextBox.Text = entCcMaster.SETLAGENT
        uxContactTextBox.Text = args(3)
        uxEmailTextBox.Text = args(4)
        uxPhoneNumberTextBox.Text = entCcMaster.SETLPHONE
        uxFileNumberTextBox.Text = entCcMaster.FILENO
        uxSellers.Text = entCcMaster.SNAMESJOIN
        uxBuyers.Text = entCcMaster.BNAMESJOIN

        ' The property record with index 1 is the subject property, as in LienSearchNTS.
        Dim entSubjectProperty As ccLink.PROPERTY = New PropertyDAL(args(2), dbEngine).GetRecord(args(1).Trim, 1)
        uxPropertyTextBox.Text = entSubjectProperty.PROPSTREET & ", " & entSubjectProperty.PROPCITY & ", " & entSubjectProperty.PROPSTATE & "  " & entSubjectProperty.PROPZIP
        uxParcel.Text = entSubjectProperty.PARCELID
    End Sub

    Private Sub uxSubmitButton_Click(sender As Object, e As EventArgs) Handles uxSubmitButton.Click
        ' NTS's order address comes from the back end as a JSON string, the one LienSearchNTS
        ' mails its orders to.
        Dim emailTo(0) As String
        Dim ntsEmail As System.Net.WebRequest = Net.WebRequest.Create(APIFunctions.MakeRequestPath("User/documents/getNTSLienSearchEmailAddress"))
        ntsEmail.Method = "GET"
        ntsEmail.Timeout = 60000
        ntsEmail.ContentType = "application/json"
        Using sr As New IO.StreamReader(ntsEmail.GetResponse.GetResponseStream)
            emailTo(0) = Newtonsoft.Json.JsonConvert.DeserializeObject(Of String)(sr.ReadToEnd)
        End Using

        ' The sender is the most recently used company's branch, or its company email options.
        Dim ccSet As dalreZa.TelteNex = dalreZa.TelteNex.GetSettings
        Dim branchSetting As dalreZa.Branches = dalreZa.Branches.GetSettings
        Dim defaultBranch As dalreZa.Branches.Branch = Nothing
        If branchSetting IsNot Nothing AndAlso branchSetting.Branches IsNot Nothing Then
            defaultBranch = branchSetting.Branches.FirstOrDefault(Function(b) String.Compare(ccSet.MRUCompany, b.name, True) = 0)
        End If
        If defaultBranch Is Nothing Then
            MessageBox.Show("Could not find any branches setup. Quitting...")
            Me.Close()
            Exit Sub
        End If

        Dim orderId As String = "NTSES " & args(1).Trim & " " & CStr(New Random().Next)
        Using activeConnection As New ccLink.TelteNexClient
            activeConnection.SaveLienSearchOrderWithPropertyAddressForACCMasterID(args(1).Trim, clientId.ToString, ccMasterId, orderId, "In Process", creds.userName, "NetworkTransactionSolutions", "", "", "", "", "", uxPropertyTextBox.Text.Trim)
        End Using

        Dim subject As String = "New Estoppel order received from " & uxNameTextBox.Text.Trim & " " & orderId
        Dim body As String = "A new Estoppel order was received from <a href=mailto:" & uxEmailTextBox.Text.Trim & ">" & uxContactTextBox.Text.Trim &
            "</a> at " & uxNameTextBox.Text.Trim & " (" & uxPhoneNumberTextBox.Text.Trim & ")<br><br>Order Id: " & orderId &
            "<br>File Number: " & uxFileNumberTextBox.Text.Trim &
            "<br><br>Property Address:<br>" & uxPropertyTextBox.Text.Trim & "<br>Parcel Id: " & uxParcel.Text.Trim &
            "<br><br>Sellers: " & uxSellers.Text.Trim & "<br>Buyers: " & uxBuyers.Text.Trim &
            "<br><br>Association: " & uxAssociationTextBox.Text.Trim & "<br>Management Company: " & uxManagementTextBox.Text.Trim &
            "<br>Rush: " & If(uxRushCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On, "YES", "NO") & "<br><br>Notes:<br>" & uxNotes.Text.Trim
        Dim attachments As String() = New String() {}
        Dim fromAddress As String = defaultBranch.EmailAddress
        If fromAddress = String.Empty Then fromAddress = dalreZa.CompanyOptionsEmail.GetSettings(defaultBranch.Path).EmailAddress
        Dim cc As New ccData
        cc.EmailWithoutDialog(defaultBranch.name, fromAddress, emailTo, body, subject, attachments)

        Me.Close()
    End Sub

    Private Sub uxCancelButton_Click(sender As Object, e As EventArgs) Handles uxCancelButton.Click
        Me.Close()
    End Sub
End Class
