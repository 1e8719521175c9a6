' Sets up a Telerik form for ordering lien, survey, title or title-curative work from an outside
' partner, depending on the public section and partner fields the caller fills in before showing
' it. On load it checks partner credentials where needed and closes the form if they fail. It then
' sets the window caption and grid columns, and starts the saved-documents worker. It asks a web
' API whether to show the long legal description, and reads day offsets from the company
' Options.xml. It fills closing and need-by dates from the ccMaster record, then shows the panels
' and dropdown lists for the section and partner.
Imports Microsoft.WindowsAzure.Storage
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Export
Imports Telerik.WinControls
Imports ccWebDAL
Imports System.IO
Imports System.Web.Script.Serialization
Imports ccWebBLL
Imports ccFileRepository
Imports TXTextControl
Imports System.ComponentModel
Imports Telerik.WinControls.Data
Imports System.Xml
Imports EASendMail

Partial Public Class PartnerEmailForm
    Inherits RadForm

#Region "Declarations"
    ''' <summary>
    ''' The caller must set this before the form loads; both Select blocks in Load branch on it.
    ''' Title is shown for lien, survey, title and title-curative, and any other value gets the
    ''' survey layout.
    ''' </summary>
    Public section As String = String.Empty
    ''' <summary>
    ''' Partner name, matched exactly against the strings in Load to decide credential checks,
    ''' button text and which panels to show.
    ''' </summary>
    Public partner As String = String.Empty
    ''' <summary>
    ''' Starts as the success marker, so a caller reading it back sees success unless something
    ''' replaces it.
    ''' </summary>
    Public errorDesc As String = "**SUCCESS**"
    ''' <summary>
    ''' Sent to the collaboration credential check and to the long-legal-description API call; a
    ''' value of 424 also shows the notify email panel for lien orders.
    ''' </summary>
    Public clientId As Integer = 0
    Public ccMasterId As Int64 = 0
    Public docsInCloud As Boolean = False
    Private _docs As New List(Of AttachDocuments)
    ''' <summary>
    ''' Default days subtracted from the closing date to get the need-by date. Options.xml
    ''' CriticalDateDays replaces it unless that value is empty or "0".
    ''' </summary>
    Private daysBeforeClosing As Integer = 3
    ''' <summary>
    ''' Default days added to today for the need-by date when there is no closing date. It is
    ''' replaced by CriticalDateDaysAfterOrderDate under the same rule.
    ''' </summary>
    Private daysAfterOrder As Integer = 5
    Private propId As Int64 = 0
    Private bEmail As String = String.Empty
    Private sEmail As String = String.Empty
    ''' <summary>
    ''' Declared WithEvents so their DoWork and completion handlers can be wired with Handles
    ''' clauses. Only the saved-documents worker is started in this code.
    ''' </summary>
    Private WithEvents _propertyThread As New BackgroundWorker()
    Private WithEvents _parcelThread As New BackgroundWorker()
    Private WithEvents _bsThread As New BackgroundWorker()
    Private WithEvents _titleSearchDocsThread As New BackgroundWorker()
    Private WithEvents _lienSearchDocuments As New BackgroundWorker()
    Private WithEvents _surveyDocuments As New BackgroundWorker()
    Private WithEvents _savedDocumentsThread As New BackgroundWorker()

#End Region

#Region "Constructors"

    Public Sub New()
        InitializeComponent()

        uxStreetTextBox.ControlDefinesThemeForElement(uxStreetTextBox.TextBoxElement)
        uxCityTextBox.ControlDefinesThemeForElement(uxCityTextBox.TextBoxElement)

    End Sub

#End Region

#Region "Form Events"

    Private Sub PartnerEmailForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Collapsing the borders makes the stacked option panels look like one area. MinSize with
        ' width 0 keeps the panel from shrinking below its designed height.
        uxAllOptionsPanel.PanelElement.PanelBorder.Visibility = ElementVisibility.Collapsed
        uxSurveyPanel.PanelElement.PanelBorder.Visibility = ElementVisibility.Collapsed
        uxLienSearchPanel.PanelElement.PanelBorder.Visibility = ElementVisibility.Collapsed
        uxOrderTypePanel.PanelElement.PanelBorder.Visibility = ElementVisibility.Collapsed
        uxBoundarySurveyPanel.PanelElement.PanelBorder.Visibility = ElementVisibility.Collapsed
        uxEliteSurveyPanel.PanelElement.PanelBorder.Visibility = ElementVisibility.Collapsed
        uxLakeRidgePanel.PanelElement.PanelBorder.Visibility = ElementVisibility.Collapsed
        uxNotifyEmailPanel.PanelElement.PanelBorder.Visibility = ElementVisibility.Collapsed
        uxAllOptionsPanel.PanelElement.MinSize = New Size(0, uxAllOptionsPanel.Height)
        btnCredentials.Visible = False

        'check whether the user has collaboration credentials
        Select Case partner
            Case "Exacta Lien Search"
                btnCredentials.Visible = True
            Case "TargetSurvey"
                btnCredentials.Visible = True
                ' TargetSurvey and ME Land must connect with collaboration credentials before the
                ' form is usable. Exacta Lien Search only shows the button and does no check here.
                Me.credsCollab = HelperFunctions.AuthenticateCollaborationCredentials(clientId, creds, partner)
                If credsCollab Is Nothing OrElse credsCollab.Result <> Models.Credentials.AgentConnectionsResult.Connected Then
                    ' Exit Sub after Close is needed so none of the setup below runs against a
                    ' form that is already closing.
                    Me.Close()
                    Exit Sub
                End If
            Case "ME Land"
                uxSubmitLienSearchButton.Text = "Email Order"
                btnCredentials.Visible = True
                Me.credsCollab = HelperFunctions.AuthenticateCollaborationCredentials(clientId, creds, partner)
                If credsCollab Is Nothing OrElse credsCollab.Result <> Models.Credentials.AgentConnectionsResult.Connected Then
                    Me.Close()
                    Exit Sub
                End If
            ' These partners take an order type only for the Title section, so the panel and its
            ' list load only then.
            Case "IndusAbstract", "VisioNet", "FinancialDimensions", "SriVen"
                If section = "Title" Then
                    uxOrderTypePanel.Visible = True
                    GetXchangeOrderTypes()
                End If
            Case "Forseti Real Estate Services"
                uxAssociationEstoppelRequest.Visible = False
        End Select
        'Show current user and partner login
        uxUser.Text = creds.userName
        uxUserLabel.Text = "Closers' Link User:"
        uxDocsInCloud.Text = docsInCloud.ToString
        uxDocsInCloudLabel.Visibility = ElementVisibility.Collapsed
        CommandBarSeparator1.Visibility = ElementVisibility.Collapsed
        uxDocsInCloud.Visibility = ElementVisibility.Collapsed

        ' The partner login part of the command bar is shown only for the three partners that
        ' turned the credentials button on above.
        If Me.btnCredentials.Visible = False Then
            uxPartnerLoginSep.Visibility = ElementVisibility.Collapsed
            uxPartnerLoginSep.Visibility = ElementVisibility.Collapsed
            uxPartnerLoginLabel.Visibility = ElementVisibility.Collapsed
            uxPartnerLogin.Visibility = ElementVisibility.Collapsed
        Else
            uxPartnerLogin.Text = credsCollab.Credential.CollabUserName
        End If

        ' Update and Refresh are hidden by default. Survey with TargetSurvey turns Cancel and
        ' Refresh back on, and Title and TitleCurative hide Cancel.
        uxLienSearchDocumentsGridView.Columns("Update").IsVisible = False
        uxLienSearchDocumentsGridView.Columns("Refresh").IsVisible = False

        Select Case section
            Case "Lien"
                ' Caption example: partner "X" with args(1) "  123 " gives "Services Gateway -
                ' Lien Search (X) - 123".
                Me.Text = "Services Gateway - Lien Search" & " (" & partner & ")" & " - " & args(1).Trim
                If clientId = 424 Then
                    uxNotifyEmailPanel.Visible = True
                End If
            Case "Survey"
                Me.Text = "Services Gateway - Survey" & " (" & partner & ")" & " - " & args(1).Trim
                If partner = "TargetSurvey" Then
                    uxLienSearchDocumentsGridView.Columns("Update").IsVisible = False
                    uxLienSearchDocumentsGridView.Columns("Cancel").IsVisible = True
                    uxLienSearchDocumentsGridView.Columns("Refresh").IsVisible = True
                End If
            Case "Title"
                Me.Text = "Services Gateway - Title Search" & " (" & partner & ")" & " - " & args(1).Trim
                uxLienSearchDocumentsGridView.Columns("Cancel").IsVisible = False
            Case "TitleCurative"
                Me.Text = "Services Gateway - Title Curative" & " (" & partner & ")" & " - " & args(1).Trim
                uxLienSearchDocumentsGridView.Columns("Cancel").IsVisible = False
        End Select

        ' Repaints the form now, so the caption and panels set above appear before the blocking
        ' web and file calls below.
        Me.Refresh()

        If Not _savedDocumentsThread.IsBusy Then
            ' The worker runs alongside the synchronous setup below. The IsBusy check avoids the
            ' exception RunWorkerAsync throws when the worker is already running.
            _savedDocumentsThread.RunWorkerAsync()
        End If

        ' Using restores the cursor when the block ends, even when the Catch below handles an
        ' exception.
        Using New WaitCursor()
            Try
                'Check whether client wants to see legal description
                Dim request__1 As System.Net.WebRequest = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("user/doesClientWantsToSeeLongLegalDescription?clientid=" & clientId.ToString))
                request__1.Method = "GET"
                ' The timeout is 60000 ms, so a stalled API call blocks the load for up to one
                ' minute.
                request__1.Timeout = 60000
                request__1.ContentType = "application/json"

                Dim serializer As New JavaScriptSerializer()
                serializer.MaxJsonLength = Int32.MaxValue

                Dim optionNode As XmlNode
                Dim result As String
                Using sr As New StreamReader(request__1.GetResponse.GetResponseStream)
                    result = sr.ReadToEnd()
                    ' The response text is converted to Boolean for Visible, so it must read as
                    ' True or False. Any other text throws and goes to the Catch.
                    uxLongLegalGroupBox.Visible = result
                End Using


                PictureBox1.SizeMode = PictureBoxSizeMode.Normal
                PictureBox1.Image = logo

                Dim optionsDoc As New System.Xml.XmlDocument
                ' Upper-cases args(2), drops its last six characters and appends "\Options.xml" to
                ' find the company options file.
                optionsDoc.Load(args(2).ToUpper.Substring(0, args(2).Length - 6) & "\Options.xml")
                optionNode = optionsDoc.DocumentElement.SelectSingleNode("/CompanyOptions/CriticalDateDays")
                If optionNode Is Nothing = False Then
                    If optionNode.InnerText <> "0" AndAlso optionNode.InnerText <> String.Empty Then
                        ' Implicit conversion from text to Integer. A value that is not a number
                        ' throws, and the Catch then skips all the remaining setup.
                        daysBeforeClosing = optionNode.InnerText
                    End If
                End If
                optionNode = Nothing

                optionNode = optionsDoc.DocumentElement.SelectSingleNode("/CompanyOptions/CriticalDateDaysAfterOrderDate")
                If optionNode Is Nothing = False Then
                    If optionNode.InnerText <> "0" AndAlso optionNode.InnerText <> String.Empty Then
                        daysAfterOrder = optionNode.InnerText
                    End If
                End If

                uxClosingDateDatePicker.NullText = String.Empty
                Dim ccMasterDal As New CcMasterDAL(args(2), dbEngine)
                ' If no record matches the trimmed args(1), both date pickers keep their designer
                ' values.
                entCcMaster = ccMasterDal.GetRecord(args(1).Trim)
                If Not entCcMaster Is Nothing Then
                    If entCcMaster.CLOSEDATE.HasValue Then
                        uxClosingDateDatePicker.Value = entCcMaster.CLOSEDATE.Value
                        ' Example: closing on the 10th with daysBeforeClosing 3 gives a need-by
                        ' date of the 7th.
                        uxNeedByDatePicker.Value = entCcMaster.CLOSEDATE.Value.AddDays(-daysBeforeClosing)
                    Else
                        ' With no closing date, need-by is today plus daysAfterOrder, for example
                        ' today + 5. The closing picker gets a value and is then cleared.
                        uxClosingDateDatePicker.Value = Now
                        uxNeedByDatePicker.Value = Now.AddDays(daysAfterOrder)
                        ' Clearing after setting Value leaves the closing date blank, using the
                        ' empty NullText set above. The need-by date keeps its computed value.
                        uxClosingDateDatePicker.NullableValue = Nothing
                    End If
                End If

                Select Case section
                    Case "Lien"
                        uxLienSearchPanel.Visible = True
                        uxDogs.Visible = False
                        uxGate.Visible = False
                        uxQuoteOnly.Visible = False
                        ux48HourRush.Visible = False
                        ux24HourRush.Text = "Rush Order"
                    Case "Title"
                        uxDogs.Visible = False
                        uxGate.Visible = False
                        uxQuoteOnly.Visible = False
                        uxSalesPriceLabel.Visible = True
                        uxSalesPrice.Visible = True
                        uxLoanAmountLabel.Visible = True
                        uxLoanAmount.Visible = True
                    ' Covers Survey, TitleCurative and any other section, so TitleCurative also
                    ' gets the survey panels and mortgage list.
                    Case Else
                        uxSurveyPanel.Visible = True
                        uxBoundarySurveyPanel.Visible = True
                        uxDogs.Visible = True
                        uxGate.Visible = True
                        uxQuoteOnly.Visible = True

                        ' Items are listed alphabetically but their Values are not in sequence,
                        ' and "None" is -1. Code reading the choice must use Value, not the item
                        ' index.
                        Dim item As New RadListDataItem()
                        item.Text = "Cash / Purchase Money Mtg"
                        item.Value = 3
                        uxMortgageTypeDropDown.Items.Add(item)

                        item = New RadListDataItem()
                        item.Text = "Conventional"
                        item.Value = 2
                        uxMortgageTypeDropDown.Items.Add(item)

                        item = New RadListDataItem()
                        item.Text = "FHA"
                        item.Value = 0
                        uxMortgageTypeDropDown.Items.Add(item)

                        item = New RadListDataItem()
                        item.Text = "Local Agency"
                        item.Value = 6
                        uxMortgageTypeDropDown.Items.Add(item)

                        item = New RadListDataItem()
                        item.Text = "None"
                        item.Value = -1
                        uxMortgageTypeDropDown.Items.Add(item)

                        item = New RadListDataItem()
                        item.Text = "Other / Commercial"
                        item.Value = 5
                        uxMortgageTypeDropDown.Items.Add(item)

                        item = New RadListDataItem()
                        item.Text = "Public and Indian Housing"
                        item.Value = 7
                        uxMortgageTypeDropDown.Items.Add(item)

                        item = New RadListDataItem()
                        item.Text = "RHS"
                        item.Value = 4
                        uxMortgageTypeDropDown.Items.Add(item)

                        item = New RadListDataItem()
                        item.Text = "State Agency"
                        item.Value = 8
                        uxMortgageTypeDropDown.Items.Add(item)

                        item = New RadListDataItem()
                        item.Text = "USDA Rural Development"
                        item.Value = 9
                        uxMortgageTypeDropDown.Items.Add(item)

                        item = New RadListDataItem()
                        item.Text = "VA"
                        item.Value = 1
                        uxMortgageTypeDropDown.Items.Add(item)

                        Select Case partner
                            Case "LakeRidge Surveying"
                                uxLakeRidgePanel.Visible = True
                                uxSurveyTypeLakeRidgeDropDown.Items.Add("ALTA Survey")
                                uxSurveyTypeLakeRidgeDropDown.Items.Add("Elevation Certificate Only")
                                uxSurveyTypeLakeRidgeDropDown.Items.Add("Lot & Block Survey")
                                uxSurveyTypeLakeRidgeDropDown.Items.Add("Lot & Block w/ Elevation Certificate")
                                uxSurveyTypeLakeRidgeDropDown.Items.Add("New Construction Survey")
                                uxSurveyTypeLakeRidgeDropDown.Items.Add("Other")
                                uxSurveyTypeLakeRidgeDropDown.Text = "Lot & Block Survey"
                                uxStartSurveyLabel.Visible = True
                                uxStartSurveyDatePicker.Visible = True
                                ' Assigning the short date string sets the start date to today
                                ' with no time part.
                                uxStartSurveyDatePicker.Value = Now.ToShortDateString
                            Case "EliteSurvey"
                                uxEliteSurveyPanel.Visible = True
                                uxOtherSurveyCheckBox.Visible = False
                            Case "SwerdloffPerrySurvey"
                                uxLienCodeSearchCheckBox.Visible = True
                            Case Else
                                uxLienCodeSearchCheckBox.Visible = True
                        End Select
                End Select
            Catch ex As Exception
                ' Any failure in the request, options file, date conversion or record lookup shows
                ' only the message. The steps after the failing one are skipped and the form stays
                ' open.
                MessageBox.Show(ex.Message)
            End Try
        End Using


    End Sub

#End Region

End Class
