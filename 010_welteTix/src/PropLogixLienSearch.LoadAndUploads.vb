' Sets up the partner order form when it loads, and handles the attachment list and order updates.
' The load handler titles the form from PropLogixSelection and args(1). It fills the user and
' partner-login status items and reads two critical-date offsets from Options.xml in a folder
' derived from args(2). It then looks up the CCMASTER record for args(1) to seed the need-by date,
' refinance flag, parties, agents and underwriter, and finishes with SetupPartnerScreen. Files
' picked in OpenFileDialog1 go into _docs, which backs the attachment grid, and UpateOrder posts
' the form's values for a given grid row as JSON.
Imports System.ComponentModel
Imports System.Web.Script.Serialization
Imports Newtonsoft.Json
Imports Telerik.WinControls.UI
Imports System.IO
Imports Telerik.WinControls.Data
Imports welteTix.ccLink
Imports Telerik.WinControls.Layouts
Imports System.Xml
Imports welteTix.Models.Credentials

Partial Public Class PropLogixLienSearch
    Inherits Telerik.WinControls.UI.RadForm


    ''' <summary>
    ''' Everything runs under a WaitCursor inside one Try, so an exception in an early step skips
    ''' every later step, including SetupPartnerScreen. Examples are a missing Options.xml or a
    ''' non-numeric option value.
    ''' </summary>
    Private Sub PropLogixLienSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Using New WaitCursor
            Try
                PictureBox1.SizeMode = PictureBoxSizeMode.Normal
                PictureBox1.Image = logo

                ' Only selection 0 shows the product type list; a value outside 0 to 4 leaves the
                ' title and the list as designed.
                Select Case PropLogixSelection
                    Case 0
                        Me.Text = "Services Gateway - Lien Search (" & partner & ") - " & args(1).Trim()
                        uxProductTypeLabel.Visible = True
                        uxProductTypesListBox.Visible = True
                    Case 1
                        Me.Text = "Services Gateway - HOA ID (" & partner & ") - " & args(1).Trim()
                        uxProductTypeLabel.Visible = False
                        uxProductTypesListBox.Visible = False
                    Case 2
                        Me.Text = "Services Gateway - Tax Certificate (" & partner & ") - " & args(1).Trim()
                        uxProductTypeLabel.Visible = False
                        uxProductTypesListBox.Visible = False
                    Case 3
                        Me.Text = "Services Gateway - Payoff Tracking (" & partner & ") - " & args(1).Trim()
                        uxProductTypeLabel.Visible = False
                        uxProductTypesListBox.Visible = False
                    Case 4
                        Me.Text = "Services Gateway - Title Curative (" & partner & ") - " & args(1).Trim()
                        uxProductTypeLabel.Visible = False
                        uxProductTypesListBox.Visible = False
                End Select

                ' The credentials button exists only when partner credentials were supplied. The
                ' partner-login status items below follow the same test.
                btnCredentials.Visible = (credsCollab IsNot Nothing)

                ToolTip1.SetToolTip(btnCredentials, "View/Update Credentials")

                uxUserLabel.Text = "Closers' Link User:"
                uxUser.Text = creds.userName

                uxDocsInCloud.Text = docsInCloud.ToString

                ' The docs-in-cloud count is filled in, but its status items are collapsed here.
                uxDocsInCloudLabel.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                CommandBarSeparator1.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                uxDocsInCloud.Visibility = Telerik.WinControls.ElementVisibility.Collapsed

                If credsCollab Is Nothing Then
                    uxPartnerLoginSep.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    uxPartnerLoginLabel.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    uxPartnerLogin.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                Else
                    uxPartnerLogin.Text = credsCollab.Credential.CollabUserName
                End If

                ' These defaults stay in effect when an option node is missing, empty or "0".
                Dim criticalDateDays As Integer = 3
                Dim criticalDateDaysAfterOrderDate As Integer = 5

                'Check the options file for the Critical Date Offset Days and Critical Date Offset Days After Order Date
                Dim optionsFile As String = args(2).ToUpper.Substring(0, args(2).Length - 6) & "\Options.xml"
                Dim doc As XmlDocument = New XmlDocument
                doc.Load(optionsFile)

                Dim xmlRoot As XmlNode = doc.DocumentElement
                Dim xmlOptionNode As XmlNode = Nothing

                xmlOptionNode = xmlRoot.SelectSingleNode("/CompanyOptions/CriticalDateDays")

                ' "0" is treated like a missing value so the default stays, which means an offset
                ' of zero cannot be configured; other non-numeric text makes CInt throw.
                If xmlOptionNode IsNot Nothing AndAlso xmlOptionNode.InnerText <> "0" AndAlso xmlOptionNode.InnerText <> String.Empty Then
                    criticalDateDays = CInt(xmlOptionNode.InnerText)
                End If

                xmlOptionNode = Nothing

                xmlOptionNode = xmlRoot.SelectSingleNode("/CompanyOptions/CriticalDateDaysAfterOrderDate")

                If xmlOptionNode IsNot Nothing AndAlso xmlOptionNode.InnerText <> "0" AndAlso xmlOptionNode.InnerText <> String.Empty Then
                    criticalDateDaysAfterOrderDate = CInt(xmlOptionNode.InnerText)
                End If


                Dim ccMasterDal As CcMasterDAL = New CcMasterDAL(args(2), dbEngine)

                Dim record As CCMASTER = ccMasterDal.GetRecord(args(1).Trim())

                ' With CriticalDateDays at its default of 3, a close date ten days away gives a
                ' need-by date seven days away. Without a close date, or without a record, the
                ' date is today plus CriticalDateDaysAfterOrderDate, five days by default, keeping
                ' the current time of day.
                If record IsNot Nothing Then
                    If record.CLOSEDATE IsNot Nothing Then
                        uxNeedByDatePicker.Value = CDate(record.CLOSEDATE).AddDays(-criticalDateDays)
                    Else
                        uxNeedByDatePicker.Value = Now().AddDays(criticalDateDaysAfterOrderDate)
                    End If

                    ' A null REFINANCE leaves the checkbox as designed.
                    If record.REFINANCE IsNot Nothing Then
                        uxIsRefinance.Checked = CBool(record.REFINANCE)
                    End If
                Else
                    uxNeedByDatePicker.Value = Now().AddDays(criticalDateDaysAfterOrderDate)
                End If

                ' The two workers start before the record fields are filled and run alongside the
                ' rest of the load; this inner Try keeps a failure here from skipping
                ' SetupPartnerScreen.
                Try
                    _bsThread.RunWorkerAsync()
                    _propertyThread.RunWorkerAsync()
                    If record IsNot Nothing Then
                    uxBuyerInfoTextBox.Text = record.BNAMES
                    uxSellerInfoTextBox.Text = record.SNAMES
                    uxLenderNameTextBox.Text = record.LENDNAME
                    ' Contact, phone and email are joined with a newline only between non-empty
                    ' parts, so contact "A", no phone and email "B" gives "A", newline, "B". A
                    ' Nothing string equals String.Empty in VB, so null fields are skipped too,
                    ' and existing box text is appended to.
                    If record.RLT1CONTCT <> String.Empty Then
                        If uxListingAgent.Text <> String.Empty Then
                            uxListingAgent.Text = uxListingAgent.Text & vbNewLine
                        End If
                        uxListingAgent.Text = uxListingAgent.Text & record.RLT1CONTCT
                    End If

                    If record.RLT1PHONE1 <> String.Empty Then
                        If uxListingAgent.Text <> String.Empty Then
                            uxListingAgent.Text = uxListingAgent.Text & vbNewLine
                        End If
                        uxListingAgent.Text = uxListingAgent.Text & record.RLT1PHONE1
                    End If
                    If record.RLT1AGTEML <> String.Empty Then
                        If uxListingAgent.Text <> String.Empty Then
                            uxListingAgent.Text = uxListingAgent.Text & vbNewLine
                        End If
                        uxListingAgent.Text = uxListingAgent.Text & record.RLT1AGTEML
                    End If

                    ' Selling Agent
                    If record.RLT2CONTCT <> String.Empty Then
                        If uxSellingAgent.Text <> String.Empty Then
                            uxSellingAgent.Text = uxSellingAgent.Text & vbNewLine
                        End If
                        uxSellingAgent.Text = uxSellingAgent.Text & record.RLT2CONTCT
                    End If

                    If record.RLT2PHONE1 <> String.Empty Then
                        If uxSellingAgent.Text <> String.Empty Then
                            uxSellingAgent.Text = uxSellingAgent.Text & vbNewLine
                        End If
                        uxSellingAgent.Text = uxSellingAgent.Text & record.RLT2PHONE1
                    End If
                    If record.RLT2AGTEML <> String.Empty Then
                        If uxSellingAgent.Text <> String.Empty Then
                            uxSellingAgent.Text = uxSellingAgent.Text & vbNewLine
                        End If
                        uxSellingAgent.Text = uxSellingAgent.Text & record.RLT2AGTEML
                    End If

                    ' Underwriter codes come from an UNDERWRITERS folder beside Options.xml,
                    ' derived from args(2) the same way.
                    Dim uwFilePath As String = String.Empty
                    uwFilePath = args(2).ToUpper.Substring(0, args(2).Length - 6) & "\UNDERWRITERS\"
                    Dim UwDAL As UwCodesDAL = New UwCodesDAL(uwFilePath, dbEngine)

                    uxUnderwriterNameTextBox.Text = UwDAL.GetUwName(record.UWCODE)
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try

                SetupPartnerScreen()

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Using
    End Sub

    Private Sub uxUploadDocumentsButton_Click(sender As Object, e As EventArgs) Handles uxUploadDocumentsButton.Click
        ' Browsing starts in the order's archive folder, which is args(2) followed by Archive
        ' Documents and args(1) passed through ValidFileName.
        HelperFunctions.DocumentsBrowse(Me.OpenFileDialog1, args(2) & "Archive Documents\" & HelperFunctions.ValidFileName(args(1).Trim))
    End Sub

    Private Sub OpenFileDialog1_FileOk(sender As Object, e As CancelEventArgs) Handles OpenFileDialog1.FileOk
        ' DocumentsSelected receives the current _docs and its return value replaces it, so the
        ' grid shows whatever list it returns.
        _docs = HelperFunctions.DocumentsSelected(Me.OpenFileDialog1, _docs)

        uxAttachDocumentsGridView.AutoGenerateColumns = False

        ' Clearing DataSource first makes the grid bind afresh to _docs.
        uxAttachDocumentsGridView.DataSource = Nothing
        uxAttachDocumentsGridView.DataSource = _docs

        ' The count check keeps ChildRows(0) from being read on an empty list.
        If _docs.Count > 0 Then
            uxAttachDocumentsGridView.ChildRows(0).IsCurrent = True
        End If

        HelperFunctions.ResizeGridColumns(uxAttachDocumentsGridView)
    End Sub

    Private Sub uxAttachDocumentsGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxAttachDocumentsGridView.CommandCellClick
        ' A click on a command cell removes its whole row from the grid.
        uxAttachDocumentsGridView.Rows(e.RowIndex).Delete()
    End Sub


    ''' <summary>
    ''' CCMasterID and OrderID come from the row's bound tblLienSearch, and a row bound to any other
    ''' type makes the cast throw; every other value is read from the form's current controls.
    ''' </summary>
    Private Sub UpateOrder(e As GridViewCellEventArgs)
        Dim primaryKey As Long
        Dim orderId As String

        primaryKey = CType(e.Row.DataBoundItem, welteTix.ccLink.tblLienSearch).CCMasterID
        orderId = CType(e.Row.DataBoundItem, welteTix.ccLink.tblLienSearch).OrderID


        Dim products As List(Of String)
        products = New List(Of String)()
        ' Only checked product items are sent, and the list is read even when it is hidden for the
        ' current selection.
        For Each item As ListViewDataItem In uxProductTypesListBox.Items
            If item.CheckState = Telerik.WinControls.Enumerations.ToggleState.On Then
                products.Add(CStr(item.Value))
            End If
        Next

        ' Short sale goes out as the text Yes or No, while the rush flag is sent as a Boolean.
        Dim shortSale As String = "No"

        If uxShortSale.CheckState = CheckState.Checked Then
            shortSale = "Yes"
        End If


        ' Buyer, owner and additional owner names are sent empty, and ClientFileNumber uses
        ' args(1) untrimmed, unlike the title and the record lookup.
        Dim lienSearchRequest = New With {.orderID = orderId, .emailID = creds.userName, .clientID = clientId, .ccMasterID = primaryKey, .UserNote = Me.uxInstructionsTextBox.Text, .BuyerName = String.Empty, .OwnerName = String.Empty, .AdditionalOwners = String.Empty, .NeedByDate = Me.uxNeedByDatePicker.Value, .ClientFileNumber = args(1), .IsShortSale = shortSale, .IsRushOrder = Me.uxRushCheckBox.Checked, .AdditionalContactEmails = Me.uxAdditionContactTextBox.Text, .iCollectionProductOptions = products}

        Dim result As Response

        ' The anonymous object is serialized to JSON and posted through CallBrariZaAPI, and the
        ' reply is deserialized into Response.
        result = JsonConvert.DeserializeObject(Of Response)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "User/LienSearch/PropLogix/UpdatePropLogixOrder", JsonConvert.SerializeObject(lienSearchRequest)))

        ' ErrorMessage is shown either way, with an information icon on success and a critical
        ' icon otherwise.
        If result.success = True Then
            MsgBox(result.ErrorMessage, MsgBoxStyle.Information, "Update")
        Else
            MsgBox(result.ErrorMessage, MsgBoxStyle.Critical, "Update")
        End If
    End Sub
End Class
