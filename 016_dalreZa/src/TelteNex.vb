' Holds the program's per-user options as one object tree: a root with main-window placement and
' general paths, plus one nested options object per feature area. The tree is read from and
' written to a single XML file, TelteNex.xml, in the folder that Helper.GetSettingsFolder returns.
' GetSettings rebuilds the tree from that file and returns Nothing when the file is absent or
' cannot be read, so callers need their own fallback. SaveSettings serializes a whole tree into
' memory before it writes, then replaces the file. Every constructor seeds its properties, and
' those values are what a property keeps when the file has no element for it.
Imports System.Runtime.Serialization
Imports System.Xml
Imports System.Xml.Serialization

''' <summary>
''' The DataContract and DataMember attributes are read by DataContractSerializer. The XmlSerializer
''' used by GetSettings and SaveSettings ignores them and works on every public read/write property
''' instead, so the element names in the file come from the property names themselves.
''' </summary>
<DataContract()>
Public Class TelteNex

	''' <summary>
	''' XmlSerializer calls this parameterless constructor before it fills in the elements it finds,
	''' so these assignments are the defaults for any root value missing from the file. The
	''' feature-area properties are not created here and stay Nothing on a fresh instance.
	''' XmlSerializer writes no element for a Nothing object, and that object comes back Nothing
	''' after a load unless the file contains its element.
	''' </summary>
	Public Sub New()
        ' Strings start as String.Empty rather than Nothing, so code reading an option that was
        ' never saved gets an empty string.
        _MaximizeMode = String.Empty
        _WindowState = 0
        ' These four Long values are the main-window geometry used until a saved value replaces
        ' them.
        _Top = 500
        _Left = 500
        _Width = 10860
        _Height = 7725
        _MRUCompany = String.Empty
        _DefaultOperator = String.Empty
        _LocalTempPath = String.Empty
        _QueuedDocumentsPath = String.Empty
    End Sub
#Region " MDI Window Properties "
    ''' <summary>
    ''' Values in this region are passed through exactly as the file holds them; nothing here clamps
    ''' a size or validates WindowState.
    ''' </summary>
    <DataMember()> Public Property MaximizeMode As String
    <DataMember()> Public Property WindowState As Integer
    <DataMember()> Public Property Top As Long
    <DataMember()> Public Property Left As Long
    <DataMember()> Public Property Width As Long
    <DataMember()> Public Property Height As Long
#End Region
    <DataMember()> Public Property MRUCompany As String
    <DataMember()> Public Property DefaultOperator As String
    <DataMember()> Public Property LocalTempPath As String
    <DataMember()> Public Property QueuedDocumentsPath As String

    ''' <summary>
    ''' Each feature area is a nested class below with its own constructor defaults. XmlSerializer
    ''' writes each one as a child element named after the property, so renaming a property makes
    ''' values already saved under the old name unreadable, and that object then loads as Nothing.
    ''' </summary>
    <DataMember()> Public Property Printing As PrintingClass
    <DataMember()> Public Property FaxSettings As FaxSettingsClass
    <DataMember()> Public Property MessagingSettings As MessagingSettingsClass
    <DataMember()> Public Property CheckWriting As CheckWritingClass
    <DataMember()> Public Property EscrowAccounting As EscrowAccountingClass
    <DataMember()> Public Property DocumentGenerator As DocumentGeneratorClass
    <DataMember()> Public Property WordProcessing As WordProcessingClass
    <DataMember()> Public Property DocumentSelect As DocumentSelectClass
    <DataMember()> Public Property Paragraphs As ParagraphsClass
    <DataMember()> Public Property DocumentMemos As DocumentMemosClass
    <DataMember()> Public Property Series1100 As Series1100Class
    <DataMember()> Public Property Invoicing As InvoicingClass
    <DataMember()> Public Property AddressBook As AddressBookClass
    <DataMember()> Public Property SearcherSelector As SearcherSelectorClass
    <DataMember()> Public Property CopyFileOptions As CopyFileOptionsClass
    <DataMember()> Public Property FileTransfer As FileTransferClass
    <DataMember()> Public Property Bulletins As BulletinsClass
    <DataMember()> Public Property Reporting As ReportingClass
    <DataMember()> Public Property PremiumCalculator As PremiumCalculatorClass
    <DataMember()> Public Property Packages As PackagesClass
    <DataMember()> Public Property FileArchiving As FileArchivingClass

#Region " Helper Functions "

    ''' <summary>
    ''' Returns the saved tree, or Nothing when the file does not exist or when building the path,
    ''' opening the file or deserializing it throws, because the empty Catch swallows every
    ''' exception. A caller cannot tell a missing file from a damaged one and has to handle Nothing,
    ''' for example by constructing a new TelteNex.
    ''' </summary>
    Public Shared Function GetSettings() As TelteNex
        Dim settings As TelteNex = Nothing
        Try
            ' The folder string is joined directly to the file name with no separator added, so
            ' the folder value must end in a path separator for the file to sit inside that
            ' folder. SaveSettings builds the same path the same way, and the two must stay in
            ' step.
            Dim xmlFile As String = String.Format("{0}TelteNex.xml", Helper.GetSettingsFolder)
            ' A missing file skips deserialization and leaves settings as Nothing.
            If IO.File.Exists(xmlFile) Then
                ' A serializer built for the root type also handles every nested class reachable
                ' through its properties.
                Dim serializer As Serialization.XmlSerializer = New Serialization.XmlSerializer(GetType(TelteNex))
                ' The file is opened read-only, and the Using block closes it even when
                ' Deserialize throws, so a bad file is not left open.
                Using fs As New IO.FileStream(xmlFile, IO.FileMode.Open, IO.FileAccess.Read)
                    ' Deserialize returns Object, which is assigned to the TelteNex variable.
                    ' Elements the file lacks keep their constructor defaults, and elements with
                    ' no matching property are skipped.
                    settings = serializer.Deserialize(fs)
                End Using
            End If

        Catch ex As Exception
        End Try

        ' On every failure path settings is still Nothing at this point.
        Return settings
    End Function

    ''' <summary>
    ''' Writes the whole tree to the same path GetSettings reads, replacing any earlier file. Unlike
    ''' GetSettings, it lets any exception reach the caller.
    ''' </summary>
    Public Shared Sub SaveSettings(personalOptions As TelteNex)
        Try
            Dim xmlFile As String = String.Format("{0}TelteNex.xml", Helper.GetSettingsFolder)
            'Serialize object to a text file.
            Dim serializer As Serialization.XmlSerializer = New Serialization.XmlSerializer(GetType(TelteNex))
            ' Serializing into memory first means that a failure during serialization throws
            ' before the file is touched, so the previous file stays as it was.
            Using ms As New IO.MemoryStream
                serializer.Serialize(ms, personalOptions)
                ' Serialize leaves the stream positioned at its end. Rewinding to 0 lets
                ' XmlDocument.Load read the XML from the start; without it, Load would find no
                ' root element and throw.
                ms.Position = 0

                ' The XmlDocument is saved to the path, creating the file or overwriting it; the
                ' folder itself must already exist for Save to succeed.
                Dim xmlDoc As New XmlDocument()
                xmlDoc.Load(ms)
                xmlDoc.Save(xmlFile)
            End Using
        Catch ex As Exception
            ' Throw with no argument re-raises the same exception with its original stack trace,
            ' so the caller sees where the save failed.
            Throw
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Print options. Like every nested class here, XmlSerializer creates it through its
    ''' parameterless constructor only when the file has its element, and then the defaults below
    ''' apply to each child element the file lacks.
    ''' </summary>
    <DataContract()>
    Public Class PrintingClass

		Public Sub New()
            _AllowRTFHeadersFooters = String.Empty
            _ReportsTableBorders = 7
            _ShadingColor = 223
            _CheckPaperSize = 1
            _CheckPaperBin = 7
        End Sub
		''' <summary>
		''' AllowRTFHeadersFooters is a String that starts empty, while the other four are numbers.
		''' The sections mix String and Integer flags throughout, so check each property's type
		''' before comparing its value.
		''' </summary>
		<DataMember()> Public Property AllowRTFHeadersFooters As String
        <DataMember()> Public Property ReportsTableBorders As Integer
        <DataMember()> Public Property ShadingColor As Long
        <DataMember()> Public Property CheckPaperSize As Integer
        <DataMember()> Public Property CheckPaperBin As Integer
    End Class

    ''' <summary>
    ''' Fax options: UseFTP is an Integer starting at 0, while CoverPage and ServerPath start empty.
    ''' </summary>
    <DataContract()>
    Public Class FaxSettingsClass
		Public Sub New()
            _UseFTP = 0
            _CoverPage = String.Empty
            _ServerPath = String.Empty
        End Sub
		<DataMember()> Public Property UseFTP As Integer
        <DataMember()> Public Property CoverPage As String
        <DataMember()> Public Property ServerPath As String
    End Class

    ''' <summary>
    ''' UseMessaging is an Integer starting at 0, and MessagingComputer is text starting empty.
    ''' </summary>
    <DataContract()>
    Public Class MessagingSettingsClass
		Public Sub New()
            _UseMessaging = 0
            _MessagingComputer = String.Empty
        End Sub
		<DataMember()> Public Property UseMessaging As Integer
        <DataMember()> Public Property MessagingComputer As String
    End Class

    ''' <summary>
    ''' All four check-writing options are strings that start empty, so an option that was never
    ''' saved reads back as an empty string, not Nothing.
    ''' </summary>
    <DataContract()>
    Public Class CheckWritingClass
		Public Sub New()
            _AddressWithNamesBalanceSheet = String.Empty
            _BalanceSheetLegalPaper = String.Empty
            _MergeLikePayeeNames = String.Empty
            _TrackRowActionChanges = String.Empty
        End Sub
		<DataMember()> Public Property AddressWithNamesBalanceSheet As String
        <DataMember()> Public Property BalanceSheetLegalPaper As String
        <DataMember()> Public Property MergeLikePayeeNames As String
        <DataMember()> Public Property TrackRowActionChanges As String
    End Class

    ''' <summary>
    ''' Escrow options plus this section's own Left, Top, Width and Height. These are separate from
    ''' the root's properties of the same names, because XmlSerializer nests them under the
    ''' EscrowAccounting element.
    ''' </summary>
    <DataContract()>
    Public Class EscrowAccountingClass
        Public Sub New()
            _PrePrintedMICRTickets = String.Empty
            _FreeFormatPostedDates = String.Empty
            _ListsShowZeroAmounts = String.Empty
            _MonitorEmailInterval = 10000
            _ReconcileAllowBankChargesCredits = String.Empty
            _PrintAmountNextToNumber = 1
            _PrintDateSeqAmount = 0
            _PrintPayeeFileNo = 1
            _OutstandingCanClearChecks = String.Empty
            _UseSendDialogP = String.Empty
            _ReturnReceipt = String.Empty
            _UseSendDialogEscrow = 0
            _PauseDuringBackup = 0
            _Left = 1000
            _Top = 1000
            _Width = 8160
            _Height = 6150
            _OutstandingCanClearDeposits = String.Empty
            ' DisplayPPLogFont is the only default in this class that is a non-empty string.
            _DisplayPPLogFont = "Courier"
            _AuditLogSortOrder = 0
            _AuditLogPrintLandscape = 0
        End Sub
		<DataMember()> Public Property PrePrintedMICRTickets As String
        <DataMember()> Public Property FreeFormatPostedDates As String
        <DataMember()> Public Property ListsShowZeroAmounts As String
        <DataMember()> Public Property MonitorEmailInterval As Long
        <DataMember()> Public Property ReconcileAllowBankChargesCredits As String
        <DataMember()> Public Property PrintAmountNextToNumber As Integer
        <DataMember()> Public Property PrintDateSeqAmount As Integer
        <DataMember()> Public Property PrintPayeeFileNo As Integer
        <DataMember()> Public Property OutstandingCanClearChecks As String
        <DataMember()> Public Property UseSendDialogP As String
        <DataMember()> Public Property ReturnReceipt As String
        <DataMember()> Public Property UseSendDialogEscrow As Integer
        <DataMember()> Public Property PauseDuringBackup As Integer
        <DataMember()> Public Property Left As Long
        <DataMember()> Public Property Top As Long
        <DataMember()> Public Property Width As Long
        <DataMember()> Public Property Height As Long
        <DataMember()> Public Property OutstandingCanClearDeposits As String
        <DataMember()> Public Property DisplayPPLogFont As String
        <DataMember()> Public Property AuditLogSortOrder As Integer
        <DataMember()> Public Property AuditLogPrintLandscape As Integer
    End Class

    ''' <summary>
    ''' Document generator switches are Integers starting at 0 or 1; this section also keeps its own
    ''' geometry, with Left starting at 0 and Top at 30.
    ''' </summary>
    <DataContract()>
    Public Class DocumentGeneratorClass
		Public Sub New()
            _CloseAfterPrint = 0
            _EmailBlindCopyMe = 0
            _EmailReturnReceipt = 0
            _IncludeEmailsInSavedDocuments = 1
            _OpenToSavedDocuments = 1
            _QueryCloseControlMenu = 1
            _SigLinesOn1099 = 0
            _WarnIfNoDefaultPrinter = 1
            _Height = 8520
            _Left = 0
            _Top = 30
            _Width = 11985

        End Sub
        <DataMember()> Public Property CloseAfterPrint As Integer
        <DataMember()> Public Property EmailBlindCopyMe As Integer
        <DataMember()> Public Property EmailReturnReceipt As Integer
        <DataMember()> Public Property IncludeEmailsInSavedDocuments As Integer
        <DataMember()> Public Property OpenToSavedDocuments As Integer
        <DataMember()> Public Property QueryCloseControlMenu As Integer
        <DataMember()> Public Property SigLinesOn1099 As Integer
        <DataMember()> Public Property WarnIfNoDefaultPrinter As Integer

        <DataMember()> Public Property Height As Long
        <DataMember()> Public Property Left As Long
        <DataMember()> Public Property Top As Long
        <DataMember()> Public Property Width As Long
    End Class


    ''' <summary>
    ''' Word-processing options. Every default is set in the constructor, so a file that lacks this
    ''' element leaves WordProcessing as Nothing rather than filled with these values.
    ''' </summary>
    <DataContract()>
    Public Class WordProcessingClass
		Public Sub New()
            _CloseAfterPublish = 0
            _CaretWidth = 0
            _ToolbarsStyle = 1
            _MaximizeOnUserPrompts = 1
            _FlashingCaptionWithUserPrompts = 1
            _SpellCheckSuggest = String.Empty
            _SpellCheckTypingErrorAction = 3
            _SpellCheckUnderlineStyle = 4
            ' The underline color is stored as the 32-bit ARGB integer of Color.Red, so it goes
            ' through the file as a plain Integer; Color.FromArgb turns it back into a color.
            _SpellCheckUnderlineColor = System.Drawing.Color.Red.ToArgb()
            _ViewRuler = String.Empty
            _ViewStatusBar = String.Empty
            _ZoomFactor = 100
            _CheckAsYouType = 1
        End Sub
		<DataMember()> Public Property CloseAfterPublish As Integer
        <DataMember()> Public Property CaretWidth As Integer
        <DataMember()> Public Property ToolbarsStyle As Integer
        <DataMember()> Public Property MaximizeOnUserPrompts As Integer
        <DataMember()> Public Property FlashingCaptionWithUserPrompts As Integer
        ''' <summary>
        ''' SpellCheckSuggest and SpellCheckTypingErrorAction have no DataMember attribute, which
        ''' matters only to DataContractSerializer. XmlSerializer still writes and reads them like
        ''' every other public property, so they persist through SaveSettings and GetSettings.
        ''' </summary>
        Public Property SpellCheckSuggest As String
        Public Property SpellCheckTypingErrorAction As Integer
        <DataMember()> Public Property SpellCheckUnderlineStyle As Integer
        <DataMember()> Public Property SpellCheckUnderlineColor As Integer
        <DataMember()> Public Property ViewRuler As String
        <DataMember()> Public Property ViewStatusBar As String
        <DataMember()> Public Property ZoomFactor As Integer
        <DataMember()> Public Property CheckAsYouType As Integer

    End Class

    ''' <summary>
    ''' ExpandFolders is text starting empty and DocumentsListView an Integer starting at 3,
    ''' alongside this section's own geometry.
    ''' </summary>
    <DataContract()>
    Public Class DocumentSelectClass
		Public Sub New()
            _ExpandFolders = String.Empty
            _DocumentsListView = 3
            _Height = 4980
            _Left = 0
            _Top = 0
            _Width = 8580
        End Sub
		<DataMember()> Public Property ExpandFolders As String
        <DataMember()> Public Property DocumentsListView As Integer

        <DataMember()> Public Property Height As Long
        <DataMember()> Public Property Left As Long
        <DataMember()> Public Property Top As Long
        <DataMember()> Public Property Width As Long
    End Class


    ''' <summary>
    ''' Geometry for this section plus two Integer switches that both start at 0.
    ''' </summary>
    <DataContract()>
    Public Class ParagraphsClass
		Public Sub New()
            _Height = 6240
            _Left = 615
            _Top = 1995
            _Width = 13365
            _DisplaySelectedViaKeyboard = 0
            _PasteOnReturn = 0
        End Sub
		<DataMember()> Public Property Height As Long
        <DataMember()> Public Property Left As Long
        <DataMember()> Public Property Top As Long
        <DataMember()> Public Property Width As Long

        <DataMember()> Public Property DisplaySelectedViaKeyboard As Integer
        <DataMember()> Public Property PasteOnReturn As Integer
    End Class

    ''' <summary>
    ''' Keeps WindowState, Height and Width but no Top or Left, so only state and size are saved for
    ''' this section.
    ''' </summary>
    <DataContract()>
    Public Class DocumentMemosClass
        Public Sub New()
            _WindowState = 0
            _Height = 7500
            _Width = 10935
        End Sub
        <DataMember()> Public Property WindowState As Integer

        <DataMember()> Public Property Height As Long
        <DataMember()> Public Property Width As Long
    End Class

    ''' <summary>
    ''' Three strings start empty and two Integers, DiscloseReissueCredit and IColOn, start at 0.
    ''' </summary>
    <DataContract()>
    Public Class Series1100Class
        Public Sub New()
            _ListAllPossiblePremiums = String.Empty
            _SupportRebates = String.Empty
            _UseWColumn = String.Empty
            _DiscloseReissueCredit = 0
            _IColOn = 0
        End Sub
        <DataMember()> Public Property ListAllPossiblePremiums As String
        <DataMember()> Public Property SupportRebates As String
        <DataMember()> Public Property UseWColumn As String
        <DataMember()> Public Property DiscloseReissueCredit As Integer
        <DataMember()> Public Property IColOn As Integer
    End Class


    ''' <summary>
    ''' The ViewColumn strings start empty; OperatorID is a Long starting at 0.
    ''' </summary>
    <DataContract()>
    Public Class InvoicingClass
        Public Sub New()
            _PrintPhoneOnInvoice = String.Empty
            _ShowFileNumberFirst = String.Empty
            _ViewColumnBorrowers = String.Empty
            _ViewColumnLoanAmount = String.Empty
            _ViewColumnPropertyState = String.Empty
            _ViewColumnSellers = String.Empty
            _OperatorID = 0
        End Sub
        <DataMember()> Public Property PrintPhoneOnInvoice As String
        <DataMember()> Public Property ShowFileNumberFirst As String
        <DataMember()> Public Property ViewColumnBorrowers As String
        <DataMember()> Public Property ViewColumnLoanAmount As String
        <DataMember()> Public Property ViewColumnPropertyState As String
        <DataMember()> Public Property ViewColumnSellers As String

        <DataMember()> Public Property OperatorID As Long
    End Class

    ''' <summary>
    ''' Two address-book options, both strings starting empty.
    ''' </summary>
    <DataContract()>
    Public Class AddressBookClass
        Public Sub New()
            _ShowMembersNames = String.Empty
            _InformantAccessCodeIsEmail = String.Empty
        End Sub
        <DataMember()> Public Property ShowMembersNames As String
        <DataMember()> Public Property InformantAccessCodeIsEmail As String
    End Class

    ''' <summary>
    ''' All eight column properties are Longs starting at the same value, 1440; ShowAllSearchers
    ''' starts at 1 and ShowInactives at 0.
    ''' </summary>
    <DataContract()>
    Public Class SearcherSelectorClass
        Public Sub New()
            _ShowAllSearchers = 1
            _ShowInactives = 0
            _CityStateZipCol = 1440
            _ContactCol = 1440
            _EmailCol = 1440
            _FaxCol = 1440
            _PhoneCol = 1440
            _QuickCodeCol = 1440
            _SearcherNameCol = 1440
            _StreetCol = 1440
        End Sub
        <DataMember()> Public Property ShowAllSearchers As Integer
        <DataMember()> Public Property ShowInactives As Integer

        <DataMember()> Public Property CityStateZipCol As Long
        <DataMember()> Public Property ContactCol As Long
        <DataMember()> Public Property EmailCol As Long
        <DataMember()> Public Property FaxCol As Long
        <DataMember()> Public Property PhoneCol As Long
        <DataMember()> Public Property QuickCodeCol As Long
        <DataMember()> Public Property SearcherNameCol As Long
        <DataMember()> Public Property StreetCol As Long
    End Class

    ''' <summary>
    ''' The seventeen ChkPasteOptions properties, numbered 0 through 16, are separate properties
    ''' rather than an array, so each becomes its own element in the file. Adding one means a new
    ''' property plus its constructor line. All of them, and OptPasteOptions, start at 0.
    ''' </summary>
    <DataContract()>
    Public Class CopyFileOptionsClass
        Public Sub New()
            _OptPasteOptions = 0
            _ChkPasteOptions_0 = 0
            _ChkPasteOptions_1 = 0
            _ChkPasteOptions_2 = 0
            _ChkPasteOptions_3 = 0
            _ChkPasteOptions_4 = 0
            _ChkPasteOptions_5 = 0
            _ChkPasteOptions_6 = 0
            _ChkPasteOptions_7 = 0
            _ChkPasteOptions_8 = 0
            _ChkPasteOptions_9 = 0
            _ChkPasteOptions_10 = 0
            _ChkPasteOptions_11 = 0
            _ChkPasteOptions_12 = 0
            _ChkPasteOptions_13 = 0
            _ChkPasteOptions_14 = 0
            _ChkPasteOptions_15 = 0
            _ChkPasteOptions_16 = 0
        End Sub
        <DataMember()> Public Property OptPasteOptions As Integer
        <DataMember()> Public Property ChkPasteOptions_0 As Integer
        <DataMember()> Public Property ChkPasteOptions_1 As Integer
        <DataMember()> Public Property ChkPasteOptions_2 As Integer
        <DataMember()> Public Property ChkPasteOptions_3 As Integer
        <DataMember()> Public Property ChkPasteOptions_4 As Integer
        <DataMember()> Public Property ChkPasteOptions_5 As Integer
        <DataMember()> Public Property ChkPasteOptions_6 As Integer
        <DataMember()> Public Property ChkPasteOptions_7 As Integer
        <DataMember()> Public Property ChkPasteOptions_8 As Integer
        <DataMember()> Public Property ChkPasteOptions_9 As Integer
        <DataMember()> Public Property ChkPasteOptions_10 As Integer
        <DataMember()> Public Property ChkPasteOptions_11 As Integer
        <DataMember()> Public Property ChkPasteOptions_12 As Integer
        <DataMember()> Public Property ChkPasteOptions_13 As Integer
        <DataMember()> Public Property ChkPasteOptions_14 As Integer
        <DataMember()> Public Property ChkPasteOptions_15 As Integer
        <DataMember()> Public Property ChkPasteOptions_16 As Integer

    End Class

    ''' <summary>
    ''' Both file-transfer options are strings starting empty.
    ''' </summary>
    <DataContract()>
    Public Class FileTransferClass
        Public Sub New()
            _IncludeFileNumberInSubject = String.Empty
            _UseSendDialog = String.Empty
        End Sub
        <DataMember()> Public Property IncludeFileNumberInSubject As String
        <DataMember()> Public Property UseSendDialog As String
    End Class

    ''' <summary>
    ''' Override and LastViewed are plain strings starting empty, and nothing here parses or checks
    ''' their contents.
    ''' </summary>
    <DataContract()>
    Public Class BulletinsClass
        Public Sub New()
            _Override = String.Empty
            _LastViewed = String.Empty
        End Sub
        <DataMember()> Public Property Override As String
        <DataMember()> Public Property LastViewed As String

    End Class

    ''' <summary>
    ''' CloseAfterPrint here is a String, unlike the Integer CloseAfterPrint in
    ''' DocumentGeneratorClass, so values from the two cannot be compared directly.
    ''' </summary>
    <DataContract()>
    Public Class ReportingClass
        Public Sub New()
            _Top = 4800
            _Left = 390
            _Width = 8490
            _Height = 6390
            _CloseAfterPrint = String.Empty
            _WindowState = 0
        End Sub
        <DataMember()> Public Property Top As Long
        <DataMember()> Public Property Left As Long
        <DataMember()> Public Property Width As Long
        <DataMember()> Public Property Height As Long
        <DataMember()> Public Property CloseAfterPrint As String
        <DataMember()> Public Property WindowState As Integer
    End Class

    ''' <summary>
    ''' Only position is saved here, Left and Top both starting at 720, with no size; UseSplitRate
    ''' starts empty.
    ''' </summary>
    <DataContract()>
    Public Class PremiumCalculatorClass
        Public Sub New()
            _Left = 720
            _Top = 720
            _UseSplitRate = String.Empty
        End Sub
		<DataMember()> Public Property Left As Long
        <DataMember()> Public Property Top As Long
        <DataMember()> Public Property UseSplitRate As String
    End Class

    ''' <summary>
    ''' Window state and full geometry, with WindowState starting at 0 and Top at 15.
    ''' </summary>
    <DataContract()>
    Public Class PackagesClass
        Public Sub New()
            _WindowState = 0
            _Top = 15
            _Left = 480
            _Width = 11160
            _Height = 7740
        End Sub
        <DataMember()> Public Property WindowState As Integer
        <DataMember()> Public Property Top As Long
        <DataMember()> Public Property Left As Long
        <DataMember()> Public Property Width As Long
        <DataMember()> Public Property Height As Long
    End Class

    ''' <summary>
    ''' Archive and restore paths start empty; ArchiveToIndFolders and DocsOnly are Integers
    ''' starting at 0, kept alongside this section's own geometry.
    ''' </summary>
    <DataContract()>
    Public Class FileArchivingClass
        Public Sub New()
            _Top = 285
            _Left = 330
            _Width = 8700
            _Height = 8655
            _ArchivePath = String.Empty
            _ArchiveToIndFolders = 0
            _DocsOnly = 0
            _RestorePath = String.Empty
        End Sub
        <DataMember()> Public Property Top As Long
        <DataMember()> Public Property Left As Long
        <DataMember()> Public Property Width As Long
        <DataMember()> Public Property Height As Long
        <DataMember()> Public Property ArchivePath As String
        <DataMember()> Public Property ArchiveToIndFolders As Integer
        <DataMember()> Public Property DocsOnly As Integer
        <DataMember()> Public Property RestorePath As String
    End Class

End Class
