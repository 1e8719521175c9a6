' Requests recording fees and transfer taxes for the current file from a remote rate service and
' loads them into the form's controls and pending lists. CreateXML builds an ErnstRequest from the
' file's first property and the page and document controls, wraps it with collaboration
' credentials in a Request, serializes it and posts it as JSON through
' Helper.SendBrariZaWebRequest. On success the XML reply goes into the form field ernstResponse,
' is archived to cloud storage, and its recording office details fill the address, payee, phone
' and fax controls. The ccMaster USENEWHUD value then selects one output: settlement-charge rows
' gathered in SavesetlChrgs and shown in rgHudData, or closing-disclosure section E rows gathered
' in SaveDiscItems and shown in CFPBResultsGrid. Both lists are form fields that this method
' resets and fills but does not itself write to the database.
Imports System.IO
Imports System.Xml.Serialization
Imports CALMENO.COM.Model
Imports CALMENO.DAL.EDMX
Imports CALMENO.DAL.EDMX.Models
Imports welteTix
Imports Newtonsoft.Json
Imports welteTix.CC.Models
Imports IxmeFen.Model.Response
Imports CALMENO.BLL
Imports Request = welteTix.CC.Models.Request

Partial Public Class frmErnstRates
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Builds the rate request from the form, posts it through the BrariZa web request, and
    ''' shows the recording office details. It then fills either settlement-charge lines or
    ''' closing-disclosure section E rows with the returned fees and taxes.
    ''' </summary>
    Private Sub CreateXML(questionAns As PropertyStateQuestions)

        ' The request describes only the first property of the file, so the file is assumed to
        ' have at least one property row. The transaction code is set on this same object further
        ' down, through req.
        Dim er As New ErnstRequest With {.Version = 1}
        With er
            ' Mortgage amount and estimated value are passed as the raw text of their boxes, and
            ' the jurisdiction comes from the selected value of uxJurisdiction, so the service
            ' gets whatever the user entered or selected.
            .[Property] = New welteTix.CC.Models.[Property] With {.City = FileInfo.Instance.Properties(0).PROPCITY,
                                                        .County = FileInfo.Instance.Properties(0).PROPCOUNTY,
                                                        .Page = uxJurisdiction.SelectedValue,
                                                        .State = Helper.GetStateAbbr(FileInfo.Instance.Properties(0).PROPSTATE),
                                                        .MortgageAmount = txtLoanAmount.Text,
                                                        .EstimatedValue = txtSalesPrice.Text,
                                                        .StateQuestions = questionAns
                                                        }
            ' The page-count object is always created. Mortgage and deed counts are filled only
            ' when their group controls are enabled, and otherwise keep the object's defaults.
            .NumberOfPages = New ErnstRequestNumberOfPages
            If rgMortgage.Enabled Then
                .NumberOfPages.Mortgage = txtPgesMtg.Text
            End If
            If rgDeed.Enabled Then
                .NumberOfPages.Deed = txtPgesDeed.Text
            End If
            ' A POA block is sent only when chkPOA is checked and POA pages are entered. The
            ' chkPOA block below replaces it with the same page count.
            If chkPOA.Checked AndAlso txtPOAPages.Text <> "" Then
                .POA = New ErnstRequestPOA With {.Pages = txtPOAPages.Text}
            End If
            ' Assignment, release and subordination blocks are each added only when their check
            ' box is checked. Their counts and page numbers are taken as typed, with no check for
            ' blank text.
            If chkAssignment.Checked Then
                .Assignment = New ErnstRequestAssignment With {.NumberOfAssignments = txtNoOfAssignments.Text,
                                                           .Pages = txtAssignmentPages.Text}
            End If
            If chkRelease.Checked Then
                .Release = New ErnstRequestRelease With {.NumberOfReleases = txtNoOfReleases.Text,
                                                     .Pages = txtReleasePages.Text
                                                   }
            End If
            If chkSubordination.Checked Then
                .Subordination = New ErnstRequestSubordination With {.NumberOfSubordinations = txtNoOfSubordination.Text,
                                                             .Pages = txtSubordPags.Text
                                                            }
            End If
            If chkPOA.Checked Then
                .POA = New ErnstRequestPOA With {.Pages = txtPOAPages.Text
                }
            End If
        End With

        ' The client transaction id is the current file number. Authentication uses the
        ' collaboration credentials in credsCollab, while the user name in creds goes into the
        ' outer JSON payload.
        Dim req As New Request() With {.ClientTransactionID = FileInfo.Instance.CurrentFileNo,
                              .Authentication = New RequestAuthentication() With {.UserID = credsCollab.Credential.CollabUserName,
                                                                                  .Password = credsCollab.Credential.CollabPassword},
                              .ErnstRequest = er
                             }
        ' The request reached through req is the same er object built above, so this code applies
        ' to the request that gets serialized on the next line.
        req.ErnstRequest.TransactionCode = 100

        Dim encryptedBase64Req As String = Helper.SerializeObj(req)
        ' The serialized request travels as the xmlRequest member of an anonymous object, next to
        ' the file number, client id and the user's email. That object is sent as JSON, so the
        ' service receives the payload together with these identifying fields.
        Dim requestData = New With {.xmlRequest = encryptedBase64Req, .fileNo = FileInfo.Instance.CurrentFileNo, .ClientID = FileInfo.Instance.tblclient.ClientId, .EmailID = creds.userName}
        Dim responseModel As New ErnstRatesResponse
        ' The anonymous object is posted to the "Ernst\GetRates" method, and the reply text is
        ' parsed as JSON into ErnstRatesResponse. Its success flag, xmlResponse and ErrorMessage
        ' decide everything after this point, and the object created on the line above is replaced
        ' by the parsed one.
        responseModel = JsonConvert.DeserializeObject(Of ErnstRatesResponse)(Helper.SendBrariZaWebRequest(WebMethods.POSTMethod, "Ernst\GetRates", JsonConvert.SerializeObject(requestData)))
        If responseModel.success Then

            ' xmlResponse holds the service's XML reply. It is deserialized into the form field
            ' ernstResponse, so the result stays available to the rest of the form after this
            ' method returns.
            Dim xmlSerializer As New XmlSerializer(GetType(IxmeFen.Model.Response.Response))
            ' The Using block disposes the string reader once deserialization finishes, whether or
            ' not it succeeds.
            Using textReader As TextReader = New StringReader(responseModel.xmlResponse)
                ernstResponse = DirectCast(xmlSerializer.Deserialize(textReader), IxmeFen.Model.Response.Response)
            End Using

            ' The raw XML response is archived before its Error element is checked, so error
            ' replies are uploaded too. The name uses "HH", a 24-hour clock, so a call at 1:05 AM
            ' and one at 1:05 PM on the same day get different names.
            HelperFunctions.UploadDocumentToCloud(creds, ccMasterId, $"Ernst_{FileInfo.Instance.CurrentFileNo}_{Now.ToString("MMddyyyyHHmm")}.txt", "", Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(responseModel.xmlResponse)))
            ' A reply without an Error element is treated as one that carries a full Display, and
            ' only then are the office details read.
            If ernstResponse.Error Is Nothing Then
                With ernstResponse.ErnstResponse.Display.RecordingWorksheet.Office
                    uxMailing.Text = .Department & Environment.NewLine & .Payee & Environment.NewLine & .MailingAddress1
                    If Not String.IsNullOrEmpty(.MailingAddress2) Then
                        uxMailing.Text += Environment.NewLine & .MailingAddress2
                    End If
                    uxMailing.Text += Environment.NewLine & .MailingCityStateZIP
                    ' The courier block uses the same layout as the mailing block, but with the
                    ' courier address fields.
                    uxCourier.Text = .Department & Environment.NewLine & .Payee & Environment.NewLine & .CourierAddress1
                    If Not String.IsNullOrEmpty(.CourierAddress2) Then
                        uxCourier.Text += Environment.NewLine & .CourierAddress2
                    End If
                    uxCourier.Text += Environment.NewLine & .CourierCityStateZIP
                    ' The payee is also shown alone, as the name that checks are made out to.
                    lblChecksPayable.Text = .Payee
                    Website.Text = .Website
                    txtPhone.Text = .Phone
                    txtFax.Text = .Fax
                    ' The money-order text from the office is shown after a fixed label, for
                    ' example "Cashier's Check/Money Order:  " followed by the returned value.
                    uxCashierCheck.Text = "Cashier's Check/Money Order:  " & .MoneyOrder
                End With
            Else
                ' On a service error the message is shown and the method returns. No charge list,
                ' disclosure list or grid is touched in that case.
                MsgBox(ernstResponse.Error.Text, MsgBoxStyle.Critical, "Error")
                Exit Sub
            End If

            ' Values 0 and 1 fill settlement-charge lines and leave at the end of this branch.
            ' Value 2 falls through to the closing-disclosure code below the Select. Any other
            ' value, or a file with no master record, stops after the office details have been shown.
            Select Case FileInfo.Instance.ccMaster?.USENEWHUD
                Case 0, 1
                    ' Both fields are reset on every call, so running the request again replaces
                    ' the earlier settlement results instead of adding to them.
                    SavesetlChrgs = New List(Of SetlChrgs)
                    MaxLineNo = 0
                    ' chargeList holds the file's existing settlement-charge rows, and propLines
                    ' holds the line definitions with their descriptions and default charge
                    ' settings. Rows are matched by line number: SITMNO in chargeList and PLINENO
                    ' in propLines.
                    Dim chargeList As List(Of SetlChrgs) = New SetlChrgsBLL(TelteNex_Public_Variables.dataPath.DatabasesPath, TelteNex_Public_Variables.dbEngine).GetRecord(FileInfo.Instance.CurrentFileNo)
                    Dim hudRates As New List(Of HUDRate)
                    Dim propLines As List(Of FILEPROP) = New FilePropBLL(TelteNex_Public_Variables.dataPath.DatabasesPath, TelteNex_Public_Variables.dbEngine).GetRecord()
                    Dim amount As Decimal = 0
                    Dim hudLineNo As Integer = 0
                    Dim elementName As String = ""
                    ' ItemsElementName runs in parallel with Items: the name at each position
                    ' tells which element produced the item at the same position. elementIndex
                    ' keeps the two in step while the loop walks the items.
                    Dim elementNames = ernstResponse.ErnstResponse.Display.Calculation.HUDRESPA2010.ItemsElementName
                    Dim elementIndex As Integer = 0
                    Dim propLine As FILEPROP
                    Dim rate As HUDRate
                    Dim charge As SetlChrgs
                    For Each hudItem As Object In ernstResponse.ErnstResponse.Display.Calculation.HUDRESPA2010.Items
                        elementName = elementNames(elementIndex).ToString
                        elementIndex += 1
                        ' The HUD line number is read from the last four characters of the element
                        ' name, so a name ending in "1201" gives 1201. If those characters are not
                        ' digits, TryParse sets hudLineNo to 0, and the test below skips the
                        ' element.
                        Integer.TryParse(elementName.Substring(elementName.Length - 4, 4), hudLineNo)
                        ' Elements whose names start with "ComparisonOf" are skipped even when
                        ' they end in a line number.
                        If hudLineNo <> 0 AndAlso Not elementName.StartsWith("ComparisonOf") Then
                            propLine = propLines.Where(Function(p) p.PLINENO = hudLineNo).FirstOrDefault
                            If hudItem.GetType() Is GetType(BasicHUDLine) Then
                                ' A failed parse leaves amount at 0, so text that is not a number
                                ' is skipped by the greater-than-zero test, just like a zero fee.
                                ' For example, "45.00" parses to 45.
                                Decimal.TryParse(CType(hudItem, BasicHUDLine).Amount, amount)
                                If amount > 0 Then
                                    ' HUDRate receives the line's number, description, amount and
                                    ' default charge setting, and produces the BuyerPaid and
                                    ' SellerPaid values copied below. The line number must exist
                                    ' in propLines for this to work.
                                    rate = New HUDRate(CStr(propLine.PLINENO), propLine.PLINEDESC, amount, propLine.PCHRGDEF)
                                    hudRates.Add(rate)
                                    ' For a basic line, the existing charge row with the same line
                                    ' number is updated in place and queued for saving. A matching
                                    ' row must therefore already exist for the file.
                                    charge = chargeList.Where(Function(chg) chg.SITMNO = hudLineNo).FirstOrDefault
                                    charge.SITMTOTAL = amount
                                    charge.SITMBUYER = rate.BuyerPaid
                                    charge.SITMSELLER = rate.SellerPaid
                                    SavesetlChrgs.Add(charge)
                                End If
                            ElseIf hudItem.GetType() Is GetType(ExtendedHUDLine) Then
                                ' One extended element can carry several document types under the
                                ' same line number. Each type is checked on its own, so a single
                                ' element can produce several rates.
                                Dim extLine As ExtendedHUDLine = CType(hudItem, ExtendedHUDLine)
                                If extLine.Deed2010 IsNot Nothing Then
                                    propLine = propLines.Where(Function(p) p.PLINENO = hudLineNo).FirstOrDefault
                                    Decimal.TryParse(extLine.Deed2010.Amount, amount)
                                    If amount > 0 Then
                                        rate = New HUDRate(CStr(propLine.PLINENO), propLine.PLINEDESC, amount, propLine.PCHRGDEF)
                                        hudRates.Add(rate)
                                        charge = chargeList.Where(Function(chg) chg.SITMNO = hudLineNo).FirstOrDefault
                                        charge.SITMTOTAL = amount
                                        charge.SITMBUYER = rate.BuyerPaid
                                        charge.SITMSELLER = rate.SellerPaid
                                        ' Deed, release and mortgage rows also record the page
                                        ' count from the matching page box. For all three, the
                                        ' charge row is the existing row for this line number.
                                        charge.SITMPAGES = txtPgesDeed.IntValue
                                        SavesetlChrgs.Add(charge)
                                    End If
                                End If
                                If extLine.Release2010 IsNot Nothing Then
                                    propLine = propLines.Where(Function(p) p.PLINENO = hudLineNo).FirstOrDefault
                                    Decimal.TryParse(extLine.Release2010.Amount, amount)
                                    If amount > 0 Then
                                        rate = New HUDRate(CStr(propLine.PLINENO), propLine.PLINEDESC, amount, propLine.PCHRGDEF)
                                        hudRates.Add(rate)
                                        charge = chargeList.Where(Function(chg) chg.SITMNO = hudLineNo).FirstOrDefault
                                        charge.SITMTOTAL = amount
                                        charge.SITMBUYER = rate.BuyerPaid
                                        charge.SITMSELLER = rate.SellerPaid
                                        charge.SITMPAGES = txtReleasePages.IntValue
                                        SavesetlChrgs.Add(charge)
                                    End If
                                End If
                                If extLine.Mortgage2010 IsNot Nothing Then
                                    propLine = propLines.Where(Function(p) p.PLINENO = hudLineNo).FirstOrDefault
                                    Decimal.TryParse(extLine.Mortgage2010.Amount, amount)
                                    ' From this type onward the rate object is built before the
                                    ' amount test, but it is added to hudRates only when the
                                    ' amount is positive.
                                    rate = New HUDRate(CStr(propLine.PLINENO), propLine.PLINEDESC, amount, propLine.PCHRGDEF)
                                    If amount > 0 Then
                                        hudRates.Add(rate)
                                        charge = chargeList.Where(Function(chg) chg.SITMNO = hudLineNo).FirstOrDefault
                                        charge.SITMTOTAL = amount
                                        charge.SITMBUYER = rate.BuyerPaid
                                        charge.SITMSELLER = rate.SellerPaid
                                        charge.SITMPAGES = txtPgesMtg.IntValue
                                        SavesetlChrgs.Add(charge)
                                    End If
                                End If
                                If extLine.Assignment2010 IsNot Nothing Then
                                    propLine = propLines.Where(Function(p) p.PLINENO = hudLineNo).FirstOrDefault
                                    Decimal.TryParse(extLine.Assignment2010.Amount, amount)
                                    rate = New HUDRate(CStr(propLine.PLINENO), propLine.PLINEDESC, amount, propLine.PCHRGDEF)
                                    If amount > 0 Then
                                        hudRates.Add(rate)
                                        ' Assignment, POA and subordination fees create new charge
                                        ' rows rather than updating an existing one. Each new row
                                        ' gets its number from GetLineNo, using this HUD line and
                                        ' the current chargeList, and the full amount with buyer
                                        ' and seller set to zero.
                                        charge = SetlChrgsBLL.GetNewItem()
                                        charge.SITMNO = GetLineNo(True, hudLineNo, chargeList)
                                        charge.SITMSUB = ""
                                        ' The description adds the page and document counts after
                                        ' the service's own text, for example LineDescription
                                        ' followed by "(Pages: 3, # of Assignments: 2)".
                                        charge.SITMDESC = extLine.Assignment2010.LineDescription & "(Pages: " & txtAssignmentPages.IntValue & ", # of Assignments: " & txtNoOfAssignments.IntValue & ")"
                                        charge.SITMTOTAL = amount
                                        charge.SITMBUYER = 0
                                        charge.SITMSELLER = 0
                                        charge.SITMPAGES = txtAssignmentPages.IntValue
                                        SavesetlChrgs.Add(charge)
                                    End If
                                End If
                                If extLine.POA2010 IsNot Nothing Then
                                    propLine = propLines.Where(Function(p) p.PLINENO = hudLineNo).FirstOrDefault
                                    Decimal.TryParse(extLine.POA2010.Amount, amount)
                                    rate = New HUDRate(CStr(propLine.PLINENO), propLine.PLINEDESC, amount, propLine.PCHRGDEF)
                                    If amount > 0 Then
                                        hudRates.Add(rate)
                                        charge = SetlChrgsBLL.GetNewItem()
                                        charge.SITMNO = GetLineNo(True, hudLineNo, chargeList)
                                        charge.SITMSUB = ""
                                        ' A POA row adds only the page count to its description,
                                        ' because there is no POA document count on the form.
                                        charge.SITMDESC = extLine.POA2010.LineDescription & "(Pages: " & txtPOAPages.IntValue & ")"
                                        charge.SITMTOTAL = amount
                                        charge.SITMBUYER = 0
                                        charge.SITMSELLER = 0
                                        charge.SITMPAGES = txtPOAPages.IntValue
                                        SavesetlChrgs.Add(charge)
                                    End If
                                End If
                                If extLine.Subordination2010 IsNot Nothing Then
                                    propLine = propLines.Where(Function(p) p.PLINENO = hudLineNo).FirstOrDefault
                                    Decimal.TryParse(extLine.Subordination2010.Amount, amount)
                                    rate = New HUDRate(CStr(propLine.PLINENO), propLine.PLINEDESC, amount, propLine.PCHRGDEF)
                                    If amount > 0 Then
                                        charge = SetlChrgsBLL.GetNewItem()
                                        charge.SITMNO = GetLineNo(True, hudLineNo, chargeList)
                                        charge.SITMSUB = ""
                                        ' A subordination description adds both counts, for
                                        ' example "(Pages: 4, # of Subordinations: 1)" after the
                                        ' service's LineDescription.
                                        charge.SITMDESC = extLine.Subordination2010.LineDescription & "(Pages: " & txtSubordPags.IntValue & ", # of Subordinations: " & txtNoOfSubordination.IntValue & ")"
                                        charge.SITMTOTAL = amount
                                        charge.SITMBUYER = 0
                                        charge.SITMSELLER = 0
                                        charge.SITMPAGES = txtSubordPags.IntValue
                                        SavesetlChrgs.Add(charge)
                                    End If
                                End If
                            End If
                        End If
                    Next
                    ' The settlement grid shows the rates collected in hudRates and the disclosure
                    ' grid is hidden. Exit Sub keeps this path out of the section E code below.
                    rgHudData.DataSource = hudRates
                    rgHudData.Visible = True
                    CFPBResultsGrid.Visible = False
                    Exit Sub
                Case 2

                Case Else
                    Exit Sub
            End Select

            ' Only USENEWHUD value 2 reaches this point. From here the results go into
            ' closing-disclosure section E rows instead of settlement charges.
            rgHudData.Visible = False
            CFPBResultsGrid.Visible = True
            SaveDiscItems = New List(Of DISCITEM)
            Dim AggregateTotal As Decimal = 0
            Dim NewCFPB2015s As New List(Of CFPBRate)
            Dim recordingFees As DISCITEM = discItems.Where(Function(k) k.SECTION = "E" AndAlso k.LINENO = 1).FirstOrDefault
            recordingFees.DESCNAME = "Recording Fees    Deed: $"
            If ernstResponse.ErnstResponse.Display.Calculation.Deed IsNot Nothing Then
                NewCFPB2015s.Add(New CFPBRate("Deed Recording Fee ", CType(ernstResponse.ErnstResponse.Display.Calculation.Deed.Fee, Decimal), 0, 0, 0, 0))
                ' Deed pages, a document count of 1 and the deed fee are stored on SaveDisclosure.
                ' The mortgage branch below does the same with the mortgage fields.
                SaveDisclosure.PAGESDEED = txtPgesDeed.IntValue
                SaveDisclosure.DOCSDEED = 1
                SaveDisclosure.TOTALDEED = CType(ernstResponse.ErnstResponse.Display.Calculation.Deed.Fee, Decimal)
                ' The fee is appended as returned by the service. A deed fee of "30.00" with no
                ' mortgage element gives "Recording Fees    Deed: $30.00    Mortgage: $0".
                recordingFees.DESCNAME = recordingFees.DESCNAME & ernstResponse.ErnstResponse.Display.Calculation.Deed.Fee
            Else
                recordingFees.DESCNAME = recordingFees.DESCNAME & "0"
            End If

            recordingFees.DESCNAME = recordingFees.DESCNAME & "    Mortgage: $"

            If ernstResponse.ErnstResponse.Display.Calculation.Mortgage IsNot Nothing Then
                NewCFPB2015s.Add(New CFPBRate("Mortgage Recording Fee ", CType(ernstResponse.ErnstResponse.Display.Calculation.Mortgage.Fee, Decimal), 0, 0, 0, 0))
                SaveDisclosure.PAGESMTG = txtPgesMtg.IntValue
                SaveDisclosure.DOCSMTG = 1
                SaveDisclosure.TOTALMTG = CType(ernstResponse.ErnstResponse.Display.Calculation.Mortgage.Fee, Decimal)
                recordingFees.DESCNAME = recordingFees.DESCNAME & ernstResponse.ErnstResponse.Display.Calculation.Mortgage.Fee
            Else
                recordingFees.DESCNAME = recordingFees.DESCNAME & "0"
            End If

            AggregateTotal = If(ernstResponse.ErnstResponse.Display.Calculation.Mortgage IsNot Nothing, Convert.ToDecimal(ernstResponse.ErnstResponse.Display.Calculation.Mortgage.Fee), 0D) +
                             If(ernstResponse.ErnstResponse.Display.Calculation.Deed IsNot Nothing, Convert.ToDecimal(ernstResponse.ErnstResponse.Display.Calculation.Deed.Fee), 0D)
            recordingFees.PAIDATBUY = AggregateTotal
            recordingFees.PAIDTOTAL = AggregateTotal
            SaveDiscItems.Add(recordingFees)

            ' An existing section E row is matched on the start of its description only, because
            ' the page and document counts at the end of the text change between runs.
            If ernstResponse.ErnstResponse.Display.Calculation.Assignment IsNot Nothing Then
                NewCFPB2015s.Add(New CFPBRate("Assignment Recording Fee ", CType(ernstResponse.ErnstResponse.Display.Calculation.Assignment.Fee, Decimal), 0, 0, 0, 0))
                ' Declared as Object, so the member assignments below are resolved at run time.
                Dim discAs As Object = Nothing
                discAs = discItems.Where(Function(k) k.SECTION = "E" AndAlso k.DESCNAME.StartsWith("Assignment Recording Fee")).FirstOrDefault()
                If discAs Is Nothing Then
                    discAs = DiscItemBLL.GetNewItem
                    ' A new row takes the next section E line number that GetLineNo returns for
                    ' discItems. The buyer pays the full fee, and every other paid column is zero.
                    discAs.LINENO = GetLineNo("E", discItems)
                    discAs.SECTION = "E"
                    discAs.DESCNAME = "Assignment Recording Fee (Pages:" & txtAssignmentPages.IntValue & ", Docs:" & txtNoOfAssignments.IntValue & ")"
                    discAs.DESCKEY = "Other"
                    discAs.PAIDATBUY = ernstResponse.ErnstResponse.Display.Calculation.Assignment.Fee
                    discAs.PAIDATSEL = 0
                    discAs.PAIDLENDER = 0
                    discAs.PAIDOTHER = 0
                    discAs.PAIDPOCBUY = 0
                    discAs.PAIDPOCSEL = 0
                    discAs.PAIDTOTAL = discAs.PAIDATBUY
                    SaveDiscItems.Add(discAs)
                Else
                    ' For a row that already exists, only the description, the buyer-paid amount
                    ' and the total are replaced. Its other paid columns keep their stored values.
                    discAs.DESCNAME = "Assignment Recording Fee (Pages:" & txtAssignmentPages.IntValue & ", Docs:" & txtNoOfAssignments.IntValue & ")"
                    discAs.PAIDATBUY = ernstResponse.ErnstResponse.Display.Calculation.Assignment.Fee
                    discAs.PAIDTOTAL = discAs.PAIDATBUY
                    SaveDiscItems.Add(discAs)
                End If
            End If

            ' Release fees follow the same find-or-create rule as assignments, matched on the
            ' "Release Recording Fee" prefix.
            If ernstResponse.ErnstResponse.Display.Calculation.Release IsNot Nothing Then
                NewCFPB2015s.Add(New CFPBRate("Release Recording Fee ", CType(ernstResponse.ErnstResponse.Display.Calculation.Release.Fee, Decimal), 0, 0, 0, 0))
                Dim discRls As New DISCITEM
                discRls = discItems.Where(Function(k) k.SECTION = "E" AndAlso k.DESCNAME.StartsWith("Release Recording Fee")).FirstOrDefault()
                If discRls Is Nothing Then
                    discRls = DiscItemBLL.GetNewItem
                    discRls.LINENO = GetLineNo("E", discItems)
                    discRls.SECTION = "E"
                    discRls.DESCNAME = "Release Recording Fee (Pages:" & txtReleasePages.IntValue & ", Docs:" & txtNoOfReleases.IntValue & ")"
                    discRls.DESCKEY = "Other"
                    discRls.PAIDATBUY = ernstResponse.ErnstResponse.Display.Calculation.Release.Fee
                    discRls.PAIDATSEL = 0
                    discRls.PAIDLENDER = 0
                    discRls.PAIDOTHER = 0
                    discRls.PAIDPOCBUY = 0
                    discRls.PAIDPOCSEL = 0
                    discRls.PAIDTOTAL = discRls.PAIDATBUY
                    SaveDiscItems.Add(discRls)
                Else
                    discRls.DESCNAME = "Release Recording Fee (Pages:" & txtReleasePages.IntValue & ", Docs:" & txtNoOfReleases.IntValue & ")"
                    discRls.PAIDATBUY = ernstResponse.ErnstResponse.Display.Calculation.Release.Fee
                    discRls.PAIDTOTAL = discRls.PAIDATBUY
                    SaveDiscItems.Add(discRls)
                End If
            End If

            If ernstResponse.ErnstResponse.Display.Calculation.POA IsNot Nothing Then
                ' Unlike the other document types, a POA fee of zero adds no rate and no row.
                If Convert.ToDecimal(ernstResponse.ErnstResponse.Display.Calculation.POA.Fee) > 0 Then
                    NewCFPB2015s.Add(New CFPBRate("Power Of Attorney Recording Fee ", CType(ernstResponse.ErnstResponse.Display.Calculation.POA.Fee, Decimal), 0, 0, 0, 0))
                    Dim discRls As New DISCITEM
                    discRls = discItems.Where(Function(k) k.SECTION = "E" AndAlso k.DESCNAME.StartsWith("Power Of Attorney Recording Fee")).FirstOrDefault()
                    If discRls Is Nothing Then
                        discRls = DiscItemBLL.GetNewItem
                        discRls.LINENO = GetLineNo("E", discItems)
                        discRls.SECTION = "E"
                        discRls.DESCNAME = "Power Of Attorney Recording Fee (Pages:" & txtPOAPages.IntValue & ")"
                        discRls.DESCKEY = "Other"
                        discRls.PAIDATBUY = ernstResponse.ErnstResponse.Display.Calculation.POA.Fee
                        discRls.PAIDATSEL = 0
                        discRls.PAIDLENDER = 0
                        discRls.PAIDOTHER = 0
                        discRls.PAIDPOCBUY = 0
                        discRls.PAIDPOCSEL = 0
                        discRls.PAIDTOTAL = discRls.PAIDATBUY
                        SaveDiscItems.Add(discRls)
                    Else
                        discRls.DESCNAME = "Power Of Attorney Recording Fee (Pages:" & txtPOAPages.IntValue & ")"
                        discRls.PAIDATBUY = ernstResponse.ErnstResponse.Display.Calculation.POA.Fee
                        discRls.PAIDTOTAL = discRls.PAIDATBUY
                        SaveDiscItems.Add(discRls)
                    End If
                End If
            End If

            ' Subordination fees follow the same find-or-create rule, matched on the
            ' "Subordination Recording Fee" prefix.
            If ernstResponse.ErnstResponse.Display.Calculation.Subordination IsNot Nothing Then
                NewCFPB2015s.Add(New CFPBRate("Subordination Recording Fee ", CType(ernstResponse.ErnstResponse.Display.Calculation.Subordination.Fee, Decimal), 0, 0, 0, 0))
                Dim discRls As New DISCITEM
                discRls = discItems.Where(Function(k) k.SECTION = "E" AndAlso k.DESCNAME.StartsWith("Subordination Recording Fee")).FirstOrDefault()
                If discRls Is Nothing Then
                    discRls = DiscItemBLL.GetNewItem
                    discRls.LINENO = GetLineNo("E", discItems)
                    discRls.SECTION = "E"
                    discRls.DESCNAME = "Subordination Recording Fee (Pages:" & txtSubordPags.IntValue & ", Docs:" & txtNoOfSubordination.IntValue & ")"
                    discRls.DESCKEY = "Other"
                    discRls.PAIDATBUY = ernstResponse.ErnstResponse.Display.Calculation.Subordination.Fee
                    discRls.PAIDATSEL = 0
                    discRls.PAIDLENDER = 0
                    discRls.PAIDOTHER = 0
                    discRls.PAIDPOCBUY = 0
                    discRls.PAIDPOCSEL = 0
                    discRls.PAIDTOTAL = discRls.PAIDATBUY
                    SaveDiscItems.Add(discRls)
                Else
                    discRls.DESCNAME = "Subordination Recording Fee (Pages:" & txtSubordPags.IntValue & ", Docs:" & txtNoOfSubordination.IntValue & ")"
                    discRls.PAIDATBUY = ernstResponse.ErnstResponse.Display.Calculation.Subordination.Fee
                    discRls.PAIDTOTAL = discRls.PAIDATBUY
                    SaveDiscItems.Add(discRls)
                End If
            End If

            ' Each tax in the CFPB2015 list names its taxing entities. Every entity adds one rate
            ' and fills one section E row with that entity's buyer, seller and lender shares.
            For Each t In ernstResponse.ErnstResponse.Display.Calculation.CFPB2015
                AggregateTotal += Convert.ToDecimal(t.TotalTaxAmount)
                For Each e In t.TaxingEntities
                    ' The rate text combines the tax type, the entity name and the jurisdiction in
                    ' parentheses, in the form "<type> - <entity>(<jurisdiction>)".
                    NewCFPB2015s.Add(New CFPBRate(GetTaxType(t.TaxType, e.TaxingEntityJurisdiction) & " - " & e.TaxingEntityName & "(" & e.TaxingEntityJurisdiction.ToString & ")", CType(e.BuyerSplit, Decimal), 0, CType(e.SellerSplit, Decimal), 0, CType(e.LenderSplit, Decimal)))
                    Dim taxItem As New DISCITEM
                    ' The row is matched on a description exactly equal to the GetTaxType text for
                    ' this tax type and jurisdiction. Entities that produce the same text
                    ' therefore land on the same row.
                    taxItem = discItems.Where(Function(k) k.SECTION = "E" _
                                       AndAlso k.DESCNAME = GetTaxType(t.TaxType, e.TaxingEntityJurisdiction)).FirstOrDefault()
                    If taxItem Is Nothing Then
                        taxItem = DiscItemBLL.GetNewItem
                        taxItem.SECTION = "E"
                        ' A new tax row takes the next section E line number and uses the tax-type
                        ' text as its description.
                        taxItem.LINENO = GetLineNo("E", discItems)
                        taxItem.DESCKEY = "Other"
                        taxItem.DESCNAME = GetTaxType(t.TaxType, e.TaxingEntityJurisdiction)
                    End If
                    ' The paid columns are replaced, not added to, each time a row is filled.
                    taxItem.PAIDATBUY = e.BuyerSplit
                    taxItem.PAIDATSEL = e.SellerSplit
                    taxItem.PAIDLENDER = e.LenderSplit
                    ' The total is the sum of the three shares. For example, buyer 100, seller 50
                    ' and lender 0 give 150.
                    taxItem.PAIDTOTAL = taxItem.PAIDATBUY + taxItem.PAIDATSEL + taxItem.PAIDLENDER
                    SaveDiscItems.Add(taxItem)
                Next
            Next

            ' The disclosure grid is bound to the section E rows gathered in SaveDiscItems.
            CFPBResultsGrid.DataSource = SaveDiscItems

        Else
            ' When the service reports failure, its error message is shown and no control, grid or
            ' list is changed.
            MsgBox(responseModel.ErrorMessage)
        End If
    End Sub

End Class
