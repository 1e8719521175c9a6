<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PropLogixSurvey
    Inherits Telerik.WinControls.UI.RadForm

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnCredentials As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxisRefinance As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxRushCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxUploadDocumentsButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAttachDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxSurveyType As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxInstructionsLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxParcelIdTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxZipTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxCountyTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxStateTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel12 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents uxPartnerLogin As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents RadStatusStrip1 As Telerik.WinControls.UI.RadStatusStrip
    Friend WithEvents uxUserLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxUser As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents CommandBarSeparator1 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDocsInCloudLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxDocsInCloud As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxPartnerLoginSep As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxPartnerLoginLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents DotsRingWaitingBarIndicatorElement3 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement

    Friend WithEvents uxFilesWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents uxOrderTypesLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents radlabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSurveyOrders As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxLienSearchDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxCityTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxControlPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxGetSurvey As Telerik.WinControls.UI.RadButton
    Friend WithEvents txtSurveyNotes As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadGroupBox2 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxStreetTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel10 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents RadLabel13 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSurveyHardCopies As Telerik.WinControls.UI.RadToggleSwitch
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxTitleComitReview As Telerik.WinControls.UI.RadToggleSwitch
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtAddtlEmail As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxOtherComments As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel17 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel16 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxNeedBy As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents RadLabel15 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxClosingDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents RadLabel11 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadGroupBox4 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadGroupBox3 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxCertifications As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxElevCert As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxSurveyPurpose As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents txtOtherSurveyType As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadGroupBox5 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadLabel20 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxTableAfilename As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel19 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSchedBFileName As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents lblTitleComitFilename As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxTitleCommitFileName As Telerik.WinControls.UI.RadDropDownList

    'Every control declared for the form is made here and placed where its handlers work with it.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.btnCredentials = New Telerik.WinControls.UI.RadButton() With {.Name = "btnCredentials"}
        Me.uxisRefinance = New Telerik.WinControls.UI.RadCheckBox() With {.Name = "uxisRefinance"}
        Me.uxRushCheckBox = New Telerik.WinControls.UI.RadCheckBox() With {.Name = "uxRushCheckBox"}
        Me.uxUploadDocumentsButton = New Telerik.WinControls.UI.RadButton() With {.Name = "uxUploadDocumentsButton"}
        Me.uxAttachDocumentsGridView = New Telerik.WinControls.UI.RadGridView() With {.Name = "uxAttachDocumentsGridView"}
        Me.uxSurveyType = New Telerik.WinControls.UI.RadDropDownList() With {.Name = "uxSurveyType", .DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList}
        Me.uxInstructionsLabel = New Telerik.WinControls.UI.RadLabel() With {.Name = "uxInstructionsLabel"}
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel7"}
        Me.uxParcelIdTextBox = New Telerik.WinControls.UI.RadTextBox() With {.Name = "uxParcelIdTextBox"}
        Me.uxZipTextBox = New Telerik.WinControls.UI.RadTextBox() With {.Name = "uxZipTextBox"}
        Me.uxCountyTextBox = New Telerik.WinControls.UI.RadTextBox() With {.Name = "uxCountyTextBox"}
        Me.uxStateTextBox = New Telerik.WinControls.UI.RadTextBox() With {.Name = "uxStateTextBox"}
        Me.RadLabel12 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel12"}
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components) With {.ColorDepth = ColorDepth.Depth32Bit, .ImageSize = New System.Drawing.Size(16, 16)}
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog() With {.Multiselect = True}
        Me.RadStatusStrip1 = New Telerik.WinControls.UI.RadStatusStrip() With {.Name = "RadStatusStrip1"}
        Me.uxUserLabel = New Telerik.WinControls.UI.RadLabelElement() With {.Name = "uxUserLabel"}
        Me.uxUser = New Telerik.WinControls.UI.RadLabelElement() With {.Name = "uxUser"}
        Me.CommandBarSeparator1 = New Telerik.WinControls.UI.CommandBarSeparator() With {.Name = "CommandBarSeparator1"}
        Me.uxDocsInCloudLabel = New Telerik.WinControls.UI.RadLabelElement() With {.Name = "uxDocsInCloudLabel"}
        Me.uxDocsInCloud = New Telerik.WinControls.UI.RadLabelElement() With {.Name = "uxDocsInCloud"}
        Me.uxPartnerLoginSep = New Telerik.WinControls.UI.CommandBarSeparator() With {.Name = "uxPartnerLoginSep"}
        Me.uxPartnerLoginLabel = New Telerik.WinControls.UI.RadLabelElement() With {.Name = "uxPartnerLoginLabel"}
        Me.uxPartnerLogin = New Telerik.WinControls.UI.RadLabelElement() With {.Name = "uxPartnerLogin"}
        Me.DotsRingWaitingBarIndicatorElement3 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.uxFilesWaitingBar = New Telerik.WinControls.UI.RadWaitingBar() With {.Name = "uxFilesWaitingBar"}
        Me.uxOrderTypesLabel = New Telerik.WinControls.UI.RadLabel() With {.Name = "uxOrderTypesLabel"}
        Me.PictureBox1 = New System.Windows.Forms.PictureBox() With {.Name = "PictureBox1"}
        Me.radlabel2 = New Telerik.WinControls.UI.RadLabel() With {.Name = "radlabel2"}
        Me.uxSurveyOrders = New Telerik.WinControls.UI.RadGroupBox() With {.Name = "uxSurveyOrders"}
        Me.uxLienSearchDocumentsGridView = New Telerik.WinControls.UI.RadGridView() With {.Name = "uxLienSearchDocumentsGridView"}
        Me.uxCityTextBox = New Telerik.WinControls.UI.RadTextBox() With {.Name = "uxCityTextBox"}
        Me.uxControlPanel = New Telerik.WinControls.UI.RadPanel() With {.Name = "uxControlPanel"}
        Me.uxGetSurvey = New Telerik.WinControls.UI.RadButton() With {.Name = "uxGetSurvey"}
        Me.txtSurveyNotes = New Telerik.WinControls.UI.RadTextBox() With {.Name = "txtSurveyNotes", .Multiline = True}
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox() With {.Name = "RadGroupBox2"}
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel6"}
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel8"}
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel9"}
        Me.uxStreetTextBox = New Telerik.WinControls.UI.RadTextBox() With {.Name = "uxStreetTextBox"}
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel10"}
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.RadLabel13 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel13"}
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel5"}
        Me.uxSurveyHardCopies = New Telerik.WinControls.UI.RadToggleSwitch() With {.Name = "uxSurveyHardCopies"}
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel4"}
        Me.uxTitleComitReview = New Telerik.WinControls.UI.RadToggleSwitch() With {.Name = "uxTitleComitReview"}
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel3"}
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel1"}
        Me.txtAddtlEmail = New Telerik.WinControls.UI.RadTextBox() With {.Name = "txtAddtlEmail"}
        Me.uxOtherComments = New Telerik.WinControls.UI.RadTextBox() With {.Name = "uxOtherComments", .Multiline = True}
        Me.RadLabel17 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel17"}
        Me.RadLabel16 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel16"}
        Me.uxNeedBy = New Telerik.WinControls.UI.RadDateTimePicker() With {.Name = "uxNeedBy"}
        Me.RadLabel15 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel15"}
        Me.uxClosingDate = New Telerik.WinControls.UI.RadDateTimePicker() With {.Name = "uxClosingDate"}
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel11"}
        Me.RadGroupBox4 = New Telerik.WinControls.UI.RadGroupBox() With {.Name = "RadGroupBox4"}
        Me.RadGroupBox3 = New Telerik.WinControls.UI.RadGroupBox() With {.Name = "RadGroupBox3"}
        Me.uxCertifications = New Telerik.WinControls.UI.RadGridView() With {.Name = "uxCertifications"}
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox() With {.Name = "RadGroupBox1"}
        Me.uxElevCert = New Telerik.WinControls.UI.RadDropDownList() With {.Name = "uxElevCert", .DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList}
        Me.uxSurveyPurpose = New Telerik.WinControls.UI.RadDropDownList() With {.Name = "uxSurveyPurpose", .DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList}
        Me.txtOtherSurveyType = New Telerik.WinControls.UI.RadTextBox() With {.Name = "txtOtherSurveyType", .Enabled = False}
        Me.RadGroupBox5 = New Telerik.WinControls.UI.RadGroupBox() With {.Name = "RadGroupBox5"}
        Me.RadLabel20 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel20"}
        Me.uxTableAfilename = New Telerik.WinControls.UI.RadDropDownList() With {.Name = "uxTableAfilename", .DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList}
        Me.RadLabel19 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel19"}
        Me.uxSchedBFileName = New Telerik.WinControls.UI.RadDropDownList() With {.Name = "uxSchedBFileName", .DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList}
        Me.lblTitleComitFilename = New Telerik.WinControls.UI.RadLabel() With {.Name = "lblTitleComitFilename"}
        Me.uxTitleCommitFileName = New Telerik.WinControls.UI.RadDropDownList() With {.Name = "uxTitleCommitFileName", .DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList}
        Me.SuspendLayout()

        'Status strip
        Me.uxUserLabel.Text = "User:"
        Me.uxDocsInCloudLabel.Text = "Docs In Cloud:"
        Me.uxPartnerLoginLabel.Text = "Partner Login:"
        Me.RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uxUserLabel, Me.uxUser, Me.CommandBarSeparator1, Me.uxDocsInCloudLabel, Me.uxDocsInCloud, Me.uxPartnerLoginSep, Me.uxPartnerLoginLabel, Me.uxPartnerLogin})
        Me.RadStatusStrip1.Dock = DockStyle.Bottom

        'Top: the partner's logo, the credentials button and the form's heading
        Place(Me, Me.PictureBox1, 10, 10, 250, 60)
        Place(Me, Me.btnCredentials, 270, 10, 150, 26, "Credentials")
        Place(Me, Me.radlabel2, 430, 14, 300, 20, "Survey Order")

        'Property: filled from the file's first property record
        Place(Me, Me.RadGroupBox2, 10, 80, 420, 170, "Property")
        Place(Me.RadGroupBox2, Me.RadLabel6, 10, 24, 90, 20, "Street:")
        Place(Me.RadGroupBox2, Me.uxStreetTextBox, 105, 24, 300, 20)
        Place(Me.RadGroupBox2, Me.RadLabel8, 10, 48, 90, 20, "City:")
        Place(Me.RadGroupBox2, Me.uxCityTextBox, 105, 48, 300, 20)
        Place(Me.RadGroupBox2, Me.RadLabel9, 10, 72, 90, 20, "State:")
        Place(Me.RadGroupBox2, Me.uxStateTextBox, 105, 72, 100, 20)
        Place(Me.RadGroupBox2, Me.RadLabel10, 215, 72, 40, 20, "Zip:")
        Place(Me.RadGroupBox2, Me.uxZipTextBox, 260, 72, 145, 20)
        Place(Me.RadGroupBox2, Me.RadLabel12, 10, 96, 90, 20, "County:")
        Place(Me.RadGroupBox2, Me.uxCountyTextBox, 105, 96, 300, 20)
        Place(Me.RadGroupBox2, Me.RadLabel7, 10, 120, 90, 20, "Parcel ID:")
        Place(Me.RadGroupBox2, Me.uxParcelIdTextBox, 105, 120, 300, 20)
        Place(Me.RadGroupBox2, Me.uxisRefinance, 105, 144, 150, 20, "Refinance")

        'Survey: the choices the partner's survey data offers, dates and notes
        Place(Me, Me.RadGroupBox1, 440, 80, 460, 330, "Survey")
        Place(Me.RadGroupBox1, Me.uxOrderTypesLabel, 10, 24, 150, 20, "Survey Type:")
        Place(Me.RadGroupBox1, Me.uxSurveyType, 165, 24, 280, 20)
        Place(Me.RadGroupBox1, Me.RadLabel3, 10, 48, 150, 20, "Other Survey Type:")
        Place(Me.RadGroupBox1, Me.txtOtherSurveyType, 165, 48, 280, 20)
        Place(Me.RadGroupBox1, Me.RadLabel13, 10, 72, 150, 20, "Survey Purpose:")
        Place(Me.RadGroupBox1, Me.uxSurveyPurpose, 165, 72, 280, 20)
        Place(Me.RadGroupBox1, Me.RadLabel11, 10, 96, 150, 20, "Elevation Certificate:")
        Place(Me.RadGroupBox1, Me.uxElevCert, 165, 96, 280, 20)
        Place(Me.RadGroupBox1, Me.RadLabel15, 10, 120, 150, 20, "Closing Date:")
        Place(Me.RadGroupBox1, Me.uxClosingDate, 165, 120, 130, 20)
        Place(Me.RadGroupBox1, Me.RadLabel16, 10, 144, 150, 20, "Need By:")
        Place(Me.RadGroupBox1, Me.uxNeedBy, 165, 144, 130, 20)
        Place(Me.RadGroupBox1, Me.uxRushCheckBox, 305, 144, 140, 20, "Rush Order")
        Place(Me.RadGroupBox1, Me.RadLabel4, 10, 168, 150, 20, "Title Commitment Review:")
        Place(Me.RadGroupBox1, Me.uxTitleComitReview, 165, 168, 60, 20)
        Place(Me.RadGroupBox1, Me.RadLabel5, 235, 168, 140, 20, "Survey Hard Copies:")
        Place(Me.RadGroupBox1, Me.uxSurveyHardCopies, 380, 168, 60, 20)
        Place(Me.RadGroupBox1, Me.RadLabel1, 10, 192, 150, 20, "Additional Email:")
        Place(Me.RadGroupBox1, Me.txtAddtlEmail, 165, 192, 280, 20)
        Place(Me.RadGroupBox1, Me.uxInstructionsLabel, 10, 216, 150, 20, "Access Information:")
        Place(Me.RadGroupBox1, Me.txtSurveyNotes, 165, 216, 280, 48)
        Place(Me.RadGroupBox1, Me.RadLabel17, 10, 270, 150, 20, "Other Comments:")
        Place(Me.RadGroupBox1, Me.uxOtherComments, 165, 270, 280, 48)

        'Certified parties: column 0 the party type (its value), column 1 the name
        Place(Me, Me.RadGroupBox3, 10, 255, 420, 155, "Certified Parties")
        Place(Me.RadGroupBox3, Me.uxCertifications, 10, 22, 400, 122)
        Me.uxCertifications.AutoGenerateColumns = False
        Me.uxCertifications.MasterTemplate.AllowAddNewRow = True
        Me.uxCertifications.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {
            New Telerik.WinControls.UI.GridViewComboBoxColumn() With {.Name = "CertifiedPartyType", .HeaderText = "Party", .Width = 150},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "CertifiedParty", .HeaderText = "Name", .Width = 230}})

        'Documents: column 0 marks a document to send, 1 its name, 2 its path, 3 its stored id
        Place(Me, Me.RadGroupBox4, 10, 415, 420, 190, "Documents")
        Place(Me.RadGroupBox4, Me.uxAttachDocumentsGridView, 10, 22, 400, 125)
        Me.uxAttachDocumentsGridView.AutoGenerateColumns = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxAttachDocumentsGridView.MasterTemplate.ShowColumnHeaders = False
        Me.uxAttachDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {
            New Telerik.WinControls.UI.GridViewCheckBoxColumn() With {.FieldName = "Selected", .Name = "Selected", .HeaderText = "", .Width = 30},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.FieldName = "DocName", .Name = "DocName", .HeaderText = "Document Name", .ReadOnly = True, .Width = 340},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.FieldName = "Path", .Name = "Path", .HeaderText = "Path", .IsVisible = False},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.FieldName = "DocumentId", .Name = "DocumentId", .HeaderText = "Document ID", .IsVisible = False}})
        Place(Me.RadGroupBox4, Me.uxUploadDocumentsButton, 10, 154, 150, 26, "Upload Documents")

        'Which of the marked documents is the title commitment, schedule B and table A
        Place(Me, Me.RadGroupBox5, 440, 415, 460, 130, "Document Names")
        Place(Me.RadGroupBox5, Me.lblTitleComitFilename, 10, 24, 210, 20, "<html>Title Commitment FileName</html>")
        Place(Me.RadGroupBox5, Me.uxTitleCommitFileName, 225, 24, 220, 20)
        Place(Me.RadGroupBox5, Me.RadLabel19, 10, 56, 210, 20, "Schedule B Exceptions FileName")
        Place(Me.RadGroupBox5, Me.uxSchedBFileName, 225, 56, 220, 20)
        Place(Me.RadGroupBox5, Me.RadLabel20, 10, 88, 210, 20, "Table A FileName")
        Place(Me.RadGroupBox5, Me.uxTableAfilename, 225, 88, 220, 20)

        Place(Me, Me.uxControlPanel, 440, 555, 460, 50)
        Place(Me.uxControlPanel, Me.uxGetSurvey, 300, 10, 150, 30, "Submit Order")

        'The partner's survey orders for the file
        Place(Me, Me.uxSurveyOrders, 10, 610, 890, 150, "Survey Orders")
        Place(Me.uxSurveyOrders, Me.uxLienSearchDocumentsGridView, 10, 22, 870, 118)
        Me.uxLienSearchDocumentsGridView.AutoGenerateColumns = False
        Me.uxLienSearchDocumentsGridView.ReadOnly = True
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.FieldName = "OrderID", .Name = "OrderId", .HeaderText = "Order ID"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.FieldName = "PartnerOrderID", .Name = "PartnerOrderId", .HeaderText = "PropLogix Order Number"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.FieldName = "DocumentType", .Name = "DocumentType", .HeaderText = "Document Type"},
            New Telerik.WinControls.UI.GridViewDateTimeColumn() With {.FieldName = "CreateDatetime", .Name = "CreateDatetime", .HeaderText = "Created Date"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.FieldName = "OrderStatus", .Name = "OrderStatus", .HeaderText = "Package Status"},
            New Telerik.WinControls.UI.GridViewCommandColumn() With {.Name = "View", .HeaderText = "", .DefaultText = "View", .UseDefaultText = True},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.FieldName = "Documentname", .Name = "Documentname", .HeaderText = "Document Name"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.FieldName = "CloudStorageId", .Name = "DocumentId", .HeaderText = "Document Id", .IsVisible = False},
            New Telerik.WinControls.UI.GridViewCommandColumn() With {.Name = "Hold", .HeaderText = "", .DefaultText = "Hold", .UseDefaultText = True},
            New Telerik.WinControls.UI.GridViewCommandColumn() With {.Name = "Cancel", .HeaderText = "", .DefaultText = "Cancel", .UseDefaultText = True}})
        Me.uxFilesWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement3)
        Me.uxFilesWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        Me.uxFilesWaitingBar.Visible = False
        Place(Me.uxLienSearchDocumentsGridView, Me.uxFilesWaitingBar, 410, 30, 51, 51)

        'PropLogixSurvey
        Me.ClientSize = New System.Drawing.Size(910, 800)
        Me.Controls.Add(Me.RadStatusStrip1)
        Me.Name = "PropLogixSurvey"
        Me.Text = "Services Gateway - Survey"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Private Shared Sub Place(parent As Control, c As Control, x As Integer, y As Integer, w As Integer, h As Integer, Optional text As String = Nothing)
        c.SetBounds(x, y, w, h)
        If text IsNot Nothing Then c.Text = text
        parent.Controls.Add(c)
    End Sub
End Class
