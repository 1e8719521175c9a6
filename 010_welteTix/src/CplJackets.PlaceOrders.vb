' Places a title order with one partner through the back-end web API and files whatever the
' partner returns. The click handler reads the CPL radio button and builds a query shared by every
' request. It loads and caches the file's master and property records, then dispatches on the
' partner string, either inline or to a per-partner Order method. Each branch calls CallBrariZaAPI
' with a GET, or with a POST carrying a JSON body, and deserializes the reply. It then either
' shows the partner's error text or passes the document, number and type to SaveOrder. SaveOrder
' uploads the document, inserts the order row and, for a jacket, stamps the policy number on the
' owner or lender record.
Imports System.Web.Script.Serialization
Imports Newtonsoft.Json
Imports Telerik.WinControls.Enumerations

Partial Public Class CplJackets
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Orders a CPL or a policy jacket (a commitment for GarbeTix) from the partner with the options
    ''' picked on the form. The document goes to the file (HelperFunctions.UploadDocumentToCloud)
    ''' and the order to the back end (tblCPLJacket); the lists are refreshed afterwards, also after
    ''' a failure, as AmTrustCplJackets does.
    ''' </summary>
    Private Sub uxGetCplJacket_Click(sender As Object, e As EventArgs) Handles uxGetCplJacket.Click
        ' Only a checked CPL radio makes this True. False means a jacket, or for one partner
        ' possibly a commitment.
        Dim cpl As Boolean = uxCplRadioButton.IsChecked
        ' A failed check leaves the handler before any call is made, so the order lists are not
        ' refreshed on this path.
        If partner = "AlliantNational" AndAlso Not ValidateAlliant() Then Exit Sub
        ' Every GET path starts with this query, and each branch appends its own parameters with
        ' "&". The user name is escaped, and the two ids go in as their numeric text.
        Dim query As String = "?emailAddress=" & QueryValue(creds.userName) & "&ClientID=" & clientId.ToString & "&ccmasterid=" & ccMasterId.ToString
        Try
            ' The records are cached in fields after the first load, so later clicks reuse them.
            ' Both loads use the trimmed args(1) as the key; the property lookup asks for record
            ' 1.
            If entccMaster Is Nothing Then entccMaster = New CcMasterDAL(args(2), dbEngine).GetRecord(args(1).Trim)
            If prop Is Nothing Then prop = New PropertyDAL(args(2), dbEngine).GetRecord(args(1).Trim, 1)
            Select Case partner
                Case "FirstNational"
                    OrderFirstNational(cpl, query)
                Case "CATIC"
                    OrderCatic(cpl, query)
                Case "WestcorTitleSearch"
                    Dim type As String = CStr(uxCplTypesWestcorDropdown.SelectedValue)
                    ' The endpoint depends on cpl. useCPLAddress is True only for a CPL with the
                    ' box ticked, so a jacket always sends False.
                    Dim order = Deserialize(Of EWOrderResponse)(CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/Westcor/" & If(cpl, "createCPL", "createJacket") & query &
                        "&type=" & QueryValue(type) & "&useCPLAddress=" & (cpl AndAlso ckWCUseCPLAddress.Checked).ToString))
                    ' Success arrives as text and is compared ignoring case, so "true" passes. Any
                    ' other value, Nothing included, shows the partner's message.
                    If Not String.Equals(order.Success, "True", StringComparison.OrdinalIgnoreCase) Then
                        MsgBox(order.Message, MsgBoxStyle.Critical, Me.Text)
                    Else
                        ' The order number serves as both the filed number and the stored order
                        ' id.
                        SaveOrder(cpl, order.ReturnedFile, order.OrderNumber, uxCplTypesWestcorDropdown.Text, order.OrderNumber)
                    End If
                Case "PRIBETOR"
                    OrderPribetor(cpl, query)
                Case "Investors"
                    Dim order = Deserialize(Of InvestorsCreateProductResponse)(CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/Investors/CreateProduct" & query &
                        "&issuingOfficeValue=" & QueryValue(uxIssuingOffice.SelectedValue) & "&settlementProviderKey=" & QueryValue(uxSettlementProvider.SelectedValue) &
                        "&productId=" & uxProductsInvestors.SelectedValue & "&productSuffix=" & uxProductSuffixInvestors.Text & "&coverageAmount=" & QueryValue(uxCoverageAmountInvestors.Text) &
                        "&useCPLAddress=" & uxInvestorUseCPL.Checked.ToString))
                    ' The hasErrors flag alone decides failure. errorDescription is only shown,
                    ' never tested.
                    If order.hasErrors Then
                        MsgBox(order.errorDescription, MsgBoxStyle.Critical, Me.Text)
                    Else
                        ' productNumber names the file, and orderProductId is stored as the order
                        ' id.
                        SaveOrder(True, order.documentBytes, order.productNumber, uxProductsInvestors.Text, order.orderProductId)
                    End If
                Case "AlliantNational"
                    ' For a CPL, the type comes from the CPL type list, and the attorney, lender
                    ' clause, address flag, buyers and sellers are added. For a jacket, the type
                    ' comes from uxAttorneys and only a signatory is added.
                    Dim order = Deserialize(Of AlliantOrderCPLResponse)(CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/AlliantNational/" & If(cpl, "OrderCPL", "OrderJacket") & query &
                        "&officeId=" & uxOffices.SelectedValue & "&type=" & QueryValue(If(cpl, uxCPLJacketTypesAlliant.SelectedValue, uxAttorneys.SelectedValue)) &
                        If(cpl, "&attorneyId=" & uxAttorneys.SelectedValue & "&lenderClause=" & QueryValue(ddlLenderClause.Text) & "&useCPLAddress=" & ckUseCPLAddress.Checked.ToString &
                                "&buyers=" & QueryValue(uxBuyers.Text) & "&sellers=" & QueryValue(uxSellers.Text),
                            "&signatory=" & QueryValue(uxSignatory.SelectedValue))))
                    If Not order.success Then
                        MsgBox(order.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
                    Else
                        ' The type text follows the same cpl choice as the request. The numeric Id
                        ' is stored as text.
                        SaveOrder(cpl, order.document, order.PolicyNumber, If(cpl, uxCPLJacketTypesAlliant.Text, uxAttorneys.Text), order.Id.ToString)
                    End If
                Case "TheFundCPLJacket"
                    ' This partner's requests are posted as JSON bodies that carry the user and
                    ' ids themselves, so the query is not passed.
                    OrderTheFund(cpl)
                Case "GarbeTix"
                    ' GarbeTix answers later: the order shows under Pending Orders until it is
                    ' completed, and its documents come with the completed order.
                    Dim orderType As String = If(cpl, "CPL", If(uxJacketsRadioButton.IsChecked, "Jacket", "Commitment"))
                    ' The type is "Commitment" when neither the CPL nor the jacket radio is
                    ' checked. Success files nothing here; only a failure is reported.
                    Dim order = Deserialize(Of EWOrderResponse)(CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/GarbeTix/PlaceOrder" & query & "&orderType=" & orderType))
                    If Not String.Equals(order.Success, "True", StringComparison.OrdinalIgnoreCase) Then MsgBox(order.Message, MsgBoxStyle.Critical, Me.Text)
            End Select
        Catch ex As Exception
            ' This catches any exception from loading the records, calling the API, deserializing
            ' or filing. Every non-CPL order is named "Jacket" in the text.
            MessageBox.Show("Could Not Get " & If(cpl, "CPL", "Jacket") & "." & vbCrLf & ex.Message)
        End Try
        ' This runs after success and after a caught failure alike, so the lists show anything
        ' filed before an exception.
        uxRefreshOrders.PerformClick()
    End Sub

    ' A query value escaped as APIFunctions does (Nothing gives an empty value).
    Private Shared Function QueryValue(value As Object) As String
        ' CStr(Nothing) is Nothing, which becomes an empty value. Reserved characters are
        ' percent-encoded, so "a&b c" becomes "a%26b%20c".
        Return Uri.EscapeDataString(If(CStr(value), String.Empty))
    End Function

    Private Shared Function Deserialize(Of T)(json As String) As T
        ' The length limit is raised because the serializer's default limit would reject replies
        ' carrying large base64 documents.
        Return New JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}.Deserialize(Of T)(json)
    End Function

    ''' <summary>
    ''' Files an ordered document: CPL_ or Jacket_ with the number (the names the archive list
    ''' reads), its order row, and for a jacket the policy number on the owner's policy when the type
    ''' names an owner, else on the lender's (as CplJacketsTRGC does).
    ''' </summary>
    Private Sub SaveOrder(cpl As Boolean, document As String, number As String, type As String, id As String)
        ' The same kind text labels both the uploaded document and the order row.
        Dim kind As String = If(cpl, "CPL", "PolicyJacket")
        ' The upload must come first, because the order row stores the docId it returns. For
        ' example, jacket number 12345 is filed as "Jacket_12345.pdf".
        Dim docId As Long = HelperFunctions.UploadDocumentToCloud(args, clientId, ccMasterId, creds, If(cpl, "CPL_", "Jacket_") & ValidFileName(number) & ".pdf", kind, document, docsInCloud)
        Using client As New ccLink.TelteNexClient
            client.InsertIntoTblCPLJacket(kind, ccMasterId, clientId, docId, partner, creds.userName, number, type, id)
        End Using
        ' A CPL ends here, so only jackets touch the owner or lender records.
        If cpl Then Exit Sub
        ' The test is case-sensitive. "Owner" goes to the owner's record, while "Loan", any other
        ' text or Nothing goes to the lender's.
        If type IsNot Nothing AndAlso type.Contains("Owner") Then
            ' The current time is recorded with the number.
            Call New TiOwnersDAL(args(2), dbEngine).UpdatePolicyInformation(args(1).Trim, number, Now)
        Else
            Call New TiLendersDAL(args(2), dbEngine).UpdatePolicyInformation(args(1).Trim, number, Now)
        End If
    End Sub

    Private Function EnvelopeErrors(messages As EnvelopeMessage()) As String
        ' With no messages the result is empty, which the callers read as no error.
        If messages Is Nothing Then Return String.Empty
        ' Each message text gets its own line.
        Return String.Join(vbCrLf, messages.Select(Function(m) m.Text))
    End Function

    Private Sub OrderFirstNational(cpl As Boolean, query As String)
        ' The CPL and the jacket use the same parameters; only the method name in the path
        ' differs. The file number is the trimmed args(1), escaped.
        Dim path As String = "Client/CPLJacket/FirstNational/" & If(cpl, "FNTIGetCPL", "FNTIGetJacket") & query & "&fileNumber=" & QueryValue(args(1).Trim) &
            "&branchCode=" & QueryValue(uxBranchesFirstNationalDropDown.SelectedValue) & "&typeCode=" & QueryValue(CStr(uxCplPolicyTypesFirstNationalDropDown.SelectedValue))
        If cpl Then
            Dim letter = Deserialize(Of ReturnFNTICPLClass)(CallBrariZaAPI(WebMethods.GETMethod, path))
            ' Any non-empty Errors text counts as a failure, whatever the other fields hold.
            If Not String.IsNullOrEmpty(letter.Errors) Then
                MsgBox(letter.Errors, MsgBoxStyle.Critical, Me.Text)
            Else
                ' The letter ID is used both as the filed number and as the order id.
                SaveOrder(True, letter.strLetterPdfString, letter.strLetterID, uxCplPolicyTypesFirstNationalDropDown.Text, letter.strLetterID)
            End If
        Else
            Dim policy = Deserialize(Of ReturnFNTIJacketClass)(CallBrariZaAPI(WebMethods.GETMethod, path))
            If Not String.IsNullOrEmpty(policy.Errors) Then
                MsgBox(policy.Errors, MsgBoxStyle.Critical, Me.Text)
            Else
                SaveOrder(False, policy.strPolicyPdfString, policy.strPolicyNumber, uxCplPolicyTypesFirstNationalDropDown.Text, policy.strPolicyNumber)
            End If
        End If
    End Sub

    ''' <summary>
    ''' CATIC answers with an envelope: its messages are the errors, else its documents (the first
    ''' ICL document, as Revise takes it, or each jacket document).
    ''' </summary>
    Private Sub OrderCatic(cpl As Boolean, query As String)
        If cpl Then
            Dim letter = Deserialize(Of ICLEnvelope)(CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/CATIC/GetCATICCPL" & query & "&cplType=" & uxCPLTypesCaticDropDown.SelectedValue))
            Dim errors As String = EnvelopeErrors(letter.Messages)
            ' A reply with no messages and no documents still shows the box, with empty text.
            If errors <> String.Empty OrElse letter.ICLDocuments Is Nothing OrElse letter.ICLDocuments.Length = 0 Then
                MsgBox(errors, MsgBoxStyle.Critical, Me.Text)
            Else
                ' Only the first document is filed, even when the envelope holds several.
                Dim doc = letter.ICLDocuments(0)
                SaveOrder(True, doc.Document, doc.ICLNumber, uxCPLTypesCaticDropDown.Text, doc.ICLId.ToString)
            End If
        Else
            Dim jacket = Deserialize(Of EJacketsRequestEnvelope)(CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/CATIC/GetCATICJacket" & query &
                "&policyTypeId=" & uxPolicyTypesCaticDropDown.SelectedValue & "&coverageTypeId=" & uxCoverageTypesCaticDropDown.SelectedValue &
                "&propertyTypeId=" & uxPropertyTypesCaticDropDown.SelectedValue & "&coverageAmount=" & QueryValue(uxCoverageAmountCatic.Text)))
            Dim errors As String = EnvelopeErrors(jacket.Messages)
            ' An empty array passes this check and files nothing. Otherwise each jacket document
            ' gets its own file and order row.
            If errors <> String.Empty OrElse jacket.JacketDocuments Is Nothing Then
                MsgBox(errors, MsgBoxStyle.Critical, Me.Text)
            Else
                For Each doc In jacket.JacketDocuments
                    SaveOrder(False, doc.Document, doc.PolicyNumber, uxPolicyTypesCaticDropDown.Text, doc.JacketID.ToString)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' NCTI (PRIBETOR) takes the file's data in the request. A jacket covers the owner's and the
    ''' loan policy, leaving out one the file already has (IsNCTIop, IsNCTIlp, from the orders).
    ''' </summary>
    Private Sub OrderPribetor(cpl As Boolean, query As String)
        ' Both endpoints are reached by POST with a JSON body. The branch id is appended
        ' unescaped.
        Dim path As String = "Client/CPLJacket/PRIBETOR/" & If(cpl, "CreateNCTICPL", "CreatePRIBETORJacket") & query & "&branchid=" & uxBranchesPRIBETOR.SelectedValue
        If cpl Then
            ' A missing loan amount is sent as 0 and a missing closing date as today. Without a
            ' property record, prop?. leaves the address fields Nothing.
            Dim request As New PRIBETORCreateCPL With {
                .File_Number = args(1).Trim, .Loan_Number = entccMaster.LOANNO, .Liability_Amount = If(entccMaster.LOANAMOUNT, 0),
                .Borrower_Names = entccMaster.BNAMES, .Seller = entccMaster.SNAMES, .Closing_Date = If(entccMaster.CLOSEDATE, Today),
                .Property_Type_Id = CInt(Val(uxPropertyTypesPRIBETOR.SelectedValue)), .Property_Address_1 = prop?.PROPSTREET, .Property_City = prop?.PROPCITY,
                .Property_State = prop?.PROPSTATE, .Property_Zip = prop?.PROPZIP,
                .Lender = New LenderClass With {.Lender_Clause = entccMaster.LENDATTACH, .Lender_Name = entccMaster.LENDNAME, .Lender_Address_1 = entccMaster.LENDSTRET1,
                                                .Lender_Address_2 = entccMaster.LENDSTRET2, .Lender_City = entccMaster.LENDCITY, .Lender_State = entccMaster.LENDSTATE, .Lender_Zip = entccMaster.LENDZIP}}
            ' The request is serialized with Newtonsoft.Json, while the reply is read through
            ' Deserialize.
            Dim letter = Deserialize(Of CPLReturnValues)(CallBrariZaAPI(WebMethods.POSTMethod, path, JsonConvert.SerializeObject(request)))
            If letter.hasErrors Then
                MsgBox(letter.errorDescription, MsgBoxStyle.Critical, Me.Text)
            Else
                SaveOrder(True, letter.CPL_Document, letter.Transaction_Number, uxPropertyTypesPRIBETOR.Text, letter.Transaction_Number)
            End If
        Else
            ' A policy the file already has is sent with zero liability. For example, IsNCTIop
            ' True, a sales price of 250000 and a loan of 200000 send owner 0 and loan 200000.
            Dim request As New PRIBETORCreateJacket With {
                .Policy_Jacket_Type_Id = CInt(Val(uxPolicyTypesPRIBETOR.SelectedValue)), .Policy_Effective_Date = If(entccMaster.CLOSEDATE, Today),
                .Owners_Liability_Amount = If(IsNCTIop, 0D, If(entccMaster.SALESPRICE, 0D)), .Loan_Liability_Amount = If(IsNCTIlp, 0D, CDec(If(entccMaster.LOANAMOUNT, 0))),
                .Agency_File_Number = args(1).Trim, .Property_Address_1 = prop?.PROPSTREET, .Property_City = prop?.PROPCITY, .Property_State = prop?.PROPSTATE, .Property_Zip = prop?.PROPZIP}
            Dim jacket = Deserialize(Of JacketReturnValues)(CallBrariZaAPI(WebMethods.POSTMethod, path, JsonConvert.SerializeObject(request)))
            If jacket.hasErrors Then
                MsgBox(jacket.errorDescription, MsgBoxStyle.Critical, Me.Text)
                ' Leaving here skips both saves, so nothing from a failed reply is filed.
                Exit Sub
            End If
            ' The policy numbers start OP and LP, which the void and the next order read.
            If Not String.IsNullOrEmpty(jacket.Owners_Policy_Document) Then SaveOrder(False, jacket.Owners_Policy_Document, jacket.Owners_Policy_Number, "Owner", jacket.Policy_Jacket_Id)
            ' Both policies share the jacket id. Each is filed only if its document came back, so
            ' an order with zero owner liability can yield just the loan policy.
            If Not String.IsNullOrEmpty(jacket.Loan_Policy_Document) Then SaveOrder(False, jacket.Loan_Policy_Document, jacket.Loan_Policy_Number, "Loan", jacket.Policy_Jacket_Id)
        End If
    End Sub

    ''' <summary>
    ''' The Fund: the picked branch office and lender clause for a CPL; the jacket branch and policy
    ''' type, the insured and the amount (the owner's: buyers and sales price; else the lender and
    ''' the loan) for a jacket.
    ''' </summary>
    Private Sub OrderTheFund(cpl As Boolean)
        If cpl Then
            Dim request As New TheFund.TheFundOrderCPLRequest With {
                .emailAddress = creds.userName, .ClientID = clientId, .CCMasterID = ccMasterId,
                .selectedCPLBranchOfficeValue = CStr(uxOffices.SelectedValue), .selectedCPLBranchOfficeText = uxOffices.Text,
                .lenderClauseValue = ddlLenderClause.Text, .lenderClauseText = ddlLenderClause.Text, .loanReferenceText = entccMaster.LOANNO}
            ' Newtonsoft.Json handles both the request and the reply here.
            Dim letter = JsonConvert.DeserializeObject(Of TheFund.TheFundOrderCPLResponse)(CallBrariZaAPI(WebMethods.POSTMethod, "Client/CPLJacket/TheFund/OrderCPL", JsonConvert.SerializeObject(request)))
            If Not letter.success Then
                MsgBox(letter.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
            Else
                SaveOrder(True, letter.cplBytes, letter.cplNumber, uxOffices.Text, letter.cplNumber)
            End If
        Else
            ' This is the same case-sensitive "Owner" test SaveOrder applies, so an owner's jacket
            ' also updates the owner's record.
            Dim owner As Boolean = uxAttorneys.Text.Contains("Owner")
            Dim request As New TheFund.TheFundOrderJacketRequest With {
                .emailAddress = creds.userName, .ClientID = clientId, .CCMasterID = ccMasterId,
                .policyJacketTypeDescription = uxAttorneys.Text, .policyJacketTypeValue = CStr(uxAttorneys.SelectedValue),
                .policyJacketNameOfInsured = If(owner, entccMaster.BNAMES, entccMaster.LENDNAME),
                .policyJacketExposureAmount = If(owner, CStr(If(entccMaster.SALESPRICE, 0D)), CStr(If(entccMaster.LOANAMOUNT, 0))),
                .selectedJacketBranchOfficeValue = CStr(uxOffices.SelectedValue)}
            Dim jacket = JsonConvert.DeserializeObject(Of TheFund.TheFundOrderJacketResponse)(CallBrariZaAPI(WebMethods.POSTMethod, "Client/CPLJacket/TheFund/OrderJacket", JsonConvert.SerializeObject(request)))
            If Not jacket.success Then
                MsgBox(jacket.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
            Else
                ' The jacket arrives as bytes and is turned into base64 text, because SaveOrder
                ' takes the document as a string.
                SaveOrder(False, Convert.ToBase64String(jacket.policyJacketBytes), jacket.policyJacketNumber, uxAttorneys.Text, jacket.policyJacketNumber)
            End If
        End If
    End Sub

End Class
