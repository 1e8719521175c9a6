' Fills a partner order form from the loaded closing record, its buyer and seller records and the
' underwriter table when the form first appears, then starts the background worker that matches
' the current section. The Shown handler relies on entCcMaster, args and dbEngine already being
' set, and it reads args indexes 1 through 4. SubmitMELandOrder checks the contact fields, fetches
' a token, posts the survey order as JSON and starts the survey documents worker only after a good
' submission. The target survey email button sets partner and then reuses the lien search submit
' button's handler.
Imports System.Net
Imports Newtonsoft.Json
Imports Telerik.WinControls
Imports Telerik.WinControls.Enumerations

Partial Public Class PartnerEmailForm
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Read by SubmitMELandOrder for PROPTYPE, so it must be set before an order is submitted.
    ''' </summary>
    Private entProperty As ccLink.PROPERTY

    Private Sub PartnerEmailForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The Using block disposes the WaitCursor when the handler ends, including after an error
        ' has been caught and shown.
        Using New WaitCursor
            Try
                ' lets load the property as we need the information available in it.
                LoadProperty()
                ' Any exception from here on stops the rest of the loading, but fields already
                ' filled keep their values.
                uxNameTextBox.Text = entCcMaster.SETLAGENT
                uxAgentStreetTextBox.Text = entCcMaster.SETLSTREET
                uxAgentCityStateZipTextBox.Text = entCcMaster.SETLCITYST
                ' args(3) and args(4) go straight into the contact and email boxes, which
                ' SubmitMELandOrder later requires to be non-blank.
                uxContactTextBox.Text = args(3)
                uxEmailTextBox.Text = args(4)

                uxPhoneNumberTextBox.Text = entCcMaster.SETLPHONE
                uxFileNumberTextBox.Text = entCcMaster.FILENO
                uxMortgageTypeDropDown.SelectedValue = entCcMaster.CLOSETYPE
                uxBuyerInfoTextBox.Text = entCcMaster.BNAMES

                ' look at our reference some Data from BSINFO
                Dim bsInfoVariable As BsInfoDAL
                bsInfoVariable = New BsInfoDAL(args(2), dbEngine)
                Dim bsInfoRecords As List(Of ccLink.BSINFO)
                ' One list, keyed by the trimmed args(1), feeds both the buyer loop and the seller
                ' loop, so the records are read only once.
                bsInfoRecords = bsInfoVariable.GetRecord(args(1).Trim)
                For Each info As ccLink.BSINFO In bsInfoRecords
                    If info.BSFLAG = "B" Then
                        ' Each buyer record adds its own line after BNAMES; for example, a name of
                        ' "A SMITH" with phone "555-0100" adds the line "A SMITH 555-0100".
                        uxBuyerInfoTextBox.Text = uxBuyerInfoTextBox.Text + ControlChars.NewLine + info.BSNAME + " " + info.BSPHONE1
                    End If
                Next

                uxSellerInfoTextBox.Text = entCcMaster.SNAMES

                For Each info As ccLink.BSINFO In bsInfoRecords
                    If info.BSFLAG = "S" Then
                        uxSellerInfoTextBox.Text = uxSellerInfoTextBox.Text + ControlChars.NewLine + info.BSNAME + " " + info.BSPHONE1
                    End If
                Next

                ' only make this thread once
                If Not _bsThread.IsBusy Then
                    _bsThread.RunWorkerAsync()
                End If

                uxLenderNameTextBox.Text = entCcMaster.LENDNAME

                ' Each non-empty field adds a line, and a newline is inserted only when the box
                ' already has text, so there is no leading blank line. In VB a Nothing string
                ' equals String.Empty, so null fields are skipped as well.
                If entCcMaster.RLT1CONTCT <> String.Empty Then
                    If uxListingAgent.Text <> String.Empty Then
                        uxListingAgent.Text = uxListingAgent.Text + ControlChars.NewLine
                    End If
                    uxListingAgent.Text = uxListingAgent.Text + entCcMaster.RLT1CONTCT
                End If
                If entCcMaster.RLT1NAME <> String.Empty Then
                    If uxListingAgent.Text <> String.Empty Then
                        uxListingAgent.Text = uxListingAgent.Text + ControlChars.NewLine
                    End If
                    uxListingAgent.Text = uxListingAgent.Text + entCcMaster.RLT1NAME
                End If
                If entCcMaster.RLT1PHONE1 <> String.Empty Then
                    If uxListingAgent.Text <> String.Empty Then
                        uxListingAgent.Text = uxListingAgent.Text + ControlChars.NewLine
                    End If
                    uxListingAgent.Text = uxListingAgent.Text + entCcMaster.RLT1PHONE1
                End If
                If entCcMaster.RLT1AGTEML <> String.Empty Then
                    If uxListingAgent.Text <> String.Empty Then
                        uxListingAgent.Text = uxListingAgent.Text + ControlChars.NewLine
                    End If
                    uxListingAgent.Text = uxListingAgent.Text + entCcMaster.RLT1AGTEML
                End If

                ' The selling agent box is built the same way from the RLT2 fields.
                If entCcMaster.RLT2CONTCT <> String.Empty Then
                    If uxSellingAgent.Text <> String.Empty Then
                        uxSellingAgent.Text = uxSellingAgent.Text + ControlChars.NewLine
                    End If
                    uxSellingAgent.Text = uxSellingAgent.Text + entCcMaster.RLT2CONTCT
                End If
                If entCcMaster.RLT2NAME <> String.Empty Then
                    If uxSellingAgent.Text <> String.Empty Then
                        uxSellingAgent.Text = uxSellingAgent.Text + ControlChars.NewLine
                    End If
                    uxSellingAgent.Text = uxSellingAgent.Text + entCcMaster.RLT2NAME
                End If
                If entCcMaster.RLT2PHONE1 <> String.Empty Then
                    If uxSellingAgent.Text <> String.Empty Then
                        uxSellingAgent.Text = uxSellingAgent.Text + ControlChars.NewLine
                    End If
                    uxSellingAgent.Text = uxSellingAgent.Text + entCcMaster.RLT2PHONE1
                End If
                If entCcMaster.RLT2AGTEML <> String.Empty Then
                    If uxSellingAgent.Text <> String.Empty Then
                        uxSellingAgent.Text = uxSellingAgent.Text + ControlChars.NewLine
                    End If
                    uxSellingAgent.Text = uxSellingAgent.Text + entCcMaster.RLT2AGTEML
                End If

                ' we must find our underwriter information
                Dim uwpath As String
                uwpath = String.Empty
                ' The path drops the last 6 characters of args(2) and appends the folder. For
                ' example, "c:\tix\site\data1" (17 characters) keeps the first 11 characters and
                ' becomes "C:\TIX\SITE\UNDERWRITERS\". A path shorter than 6 characters makes
                ' Substring throw, and the Catch below shows that error.
                uwpath = args(2).ToUpper.Substring(0, args(2).Length - 6) + "\UNDERWRITERS\"
                Dim uwCodesTable As UwCodesDAL
                uwCodesTable = New UwCodesDAL(uwpath, dbEngine)
                uxUnderwriterNameTextBox.Text = uwCodesTable.GetUwName(entCcMaster.UWCODE)

                ' Only the Lien, TitleCurative, Survey and Title sections start a worker; any
                ' other section starts nothing.
                Select Case section
                    Case "Lien", "TitleCurative"
                        ' copy over the Document to the records
                        If Not _lienSearchDocuments.IsBusy Then
                            _lienSearchDocuments.RunWorkerAsync()
                        End If
                    Case "Survey"
                        If Not _surveyDocuments.IsBusy Then
                            _surveyDocuments.RunWorkerAsync()
                        End If
                    Case "Title"
                        ' have to copy down all our information for the title searches.
                        If entCcMaster.SALESPRICE.HasValue Then
                            ' The # placeholders give 250000 as "250,000" and round 1234567.6 to
                            ' "1,234,568", while a zero value gives an empty box.
                            uxSalesPrice.Text = String.Format("{0:###,###,###}", entCcMaster.SALESPRICE.Value)
                        End If
                        If entCcMaster.LOANAMOUNT.HasValue Then
                            uxLoanAmount.Text = String.Format("{0:###,###,###}", CDec(entCcMaster.LOANAMOUNT.Value))
                        End If
                        If Not _titleSearchDocsThread.IsBusy Then
                            _titleSearchDocsThread.RunWorkerAsync()
                        End If
                    Case Else

                End Select
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Using
    End Sub

    Private Sub SubmitMELandOrder()

        ' Whitespace-only entries count as empty, so a single message covers all three required
        ' fields.
        If uxContactTextBox.Text.Trim() = String.Empty OrElse uxEmailTextBox.Text.Trim() = String.Empty OrElse uxPhoneNumberTextBox.Text.Trim() = String.Empty Then
            MessageBox.Show("Contact Name, Email, and Phone must be entered to submit the order.")
            Return
        End If

        ' Next we want to grab the token to make another request.
        Try
            ' EscapeDataString keeps characters such as @ and + in the user name intact inside the
            ' query string.
            Dim request As WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath("Survey/MELand/GetMELandToken?emailAddress=" & Uri.EscapeDataString(creds.userName) & "&clientid=" & clientId.ToString))
            request.Method = "GET"
            request.Timeout = 60000
            request.ContentType = "application/json"

            ' Raising MaxJsonLength keeps large token responses from going over the serializer's
            ' default length limit.
            Dim serializer As New System.Web.Script.Serialization.JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}
            Dim response As MELandSurveyTokenResponse = Nothing

            ' GetResponse throws on a timeout after 60 seconds or on an error status, and the
            ' Catch below reports it.
            Using sr As IO.StreamReader = New IO.StreamReader(request.GetResponse().GetResponseStream())
                Dim result As String = sr.ReadToEnd()
                response = serializer.Deserialize(Of MELandSurveyTokenResponse)(result)
            End Using

            ' A token of "0" means the credentials were rejected, so the credentials button is
            ' clicked for the user before the method returns.
            If response.Token = "0" Then
                MessageBox.Show("There is a problem with your credentials.")
                btnCredentials.PerformClick()
                Return
            End If

            Dim surveyVal As String = String.Empty
            ' Both options give "surveyelevation,elevationonly", boundary alone gives
            ' "surveyelevation" once the comma is trimmed below, and neither option gives an empty
            ' string.
            If uxBoundarySurveyCheckBox.Checked = True Then
                surveyVal = "surveyelevation,"
            End If
            If uxElevationCertificate.ToggleState = ToggleState.On Then
                surveyVal += "elevationonly"
            End If

            If surveyVal.EndsWith(",") Then
                surveyVal = surveyVal.Substring(0, surveyVal.Length - 1)
            End If

            Dim quoteOnly As String = "false"
            If uxQuoteOnly.ToggleState = ToggleState.On Then
                quoteOnly = "true"
            End If

            ' The date is sent as text with a two-digit month and day and a four-digit year.
            Dim needByDate As String = uxNeedByDatePicker.Value.ToString("MM/dd/yyyy")

            ' The anonymous type's property names become the JSON keys that Json.NET writes.
            Dim parms = New With {.emailAddress = creds.userName, .ClientID = clientId.ToString, .CCMasterID = ccMasterId.ToString, .propertyType = entProperty.PROPTYPE, .elevationOnly = surveyVal, .needByDate = needByDate, .isQuoteOnly = quoteOnly, .comments = uxNotesTextBox.Text}

            Dim req As String = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Survey/MELand/SubmitMELandSurveyWithComments", JsonConvert.SerializeObject(parms))
            ' Errors reported by the API come back as HasErrors with a description instead of as
            ' an exception, so they are checked explicitly here.
            Dim validation As MELandSurveyResponse = JsonConvert.DeserializeObject(Of MELandSurveyResponse)(req)

            If validation.HasErrors = True Then
                MessageBox.Show(validation.ErrorDescription)
                Return
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return
        End Try


        ' This is reached only after a good submission.
        ' Missing contact fields, a "0" token, an error response or an exception return before it.
        If Not _surveyDocuments.IsBusy Then
            ' The worker is started only when it is idle.
            _surveyDocuments.RunWorkerAsync()
        End If
    End Sub


    Private Sub uxTargetSurveyEmail_Click(sender As Object, e As EventArgs) Handles uxTargetSurveyEmail.Click
        ' partner has to be set before PerformClick, because the click handler runs right away and
        ' sees this value.
        partner = "TargetSurveyEmail"
        uxSubmitLienSearchButton.PerformClick()
    End Sub

End Class
