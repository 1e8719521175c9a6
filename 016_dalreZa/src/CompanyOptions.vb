' Loads and saves a company's settings as one XML file named Options.xml, whose path is built by
' appending that name directly to a path prefix the caller supplies. GetSettings deserializes the
' file into a CompanyOptions graph with XmlSerializer, and yields Nothing when the file is absent
' or unreadable. SaveSettings serializes an instance into memory, reparses it as an XmlDocument,
' writes it out, and lets any failure reach the caller. The settings are mostly String flags,
' numbers and six nested groups, and their initializers act as defaults for any element a loaded
' file omits.
Imports System.IO
Imports System.Xml.Serialization
Imports System.Runtime.Serialization

''' <summary>
''' XmlSerializer, used by both load and save, ignores the DataContract and DataMember attributes
''' and writes every public read/write property, so a new public property enters the file whether or
''' not it is marked.
''' </summary>
<DataContract()>
Public Class CompanyOptions

    ''' <summary>
    ''' XmlSerializer needs a public parameterless constructor to create the instance before it
    ''' fills in properties; property initializers run at construction, which is why elements
    ''' missing from the file keep their defaults.
    ''' </summary>
    Public Sub New()


    End Sub

    ''' <summary>
    ''' Returns Nothing, not a default instance, both when the file does not exist and when reading
    ''' or parsing it throws, so callers must test for Nothing before use.
    ''' </summary>
    Public Shared Function GetSettings(ByVal companyPath As String) As CompanyOptions
        Dim companyOptions As CompanyOptions = Nothing
        Try
            Dim filePath As String
            ' No separator is added, so companyPath must end with one: "Data\Co1\" gives
            ' "Data\Co1\Options.xml", but "Data\Co1" gives "Data\Co1Options.xml".
            filePath = String.Format("{0}Options.xml", companyPath)
            If File.Exists(filePath) Then
                Dim serializer As New XmlSerializer(GetType(CompanyOptions))
                ' The file is opened for reading only and shares write access, so a read-only
                ' options file, or one another process holds for writing, can still be read.
                Using fs As New FileStream(filePath, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                    ' The XML root must be a CompanyOptions element; a file with another root or
                    ' malformed content throws here, and the empty Catch turns that into a Nothing
                    ' result.
                    companyOptions = CType(serializer.Deserialize(fs), CompanyOptions)
                End Using
            End If

        Catch ex As Exception

        End Try

        Return companyOptions
    End Function

    ''' <summary>
    ''' Errors are passed on to the caller, so a file that could not be written is reported.
    ''' </summary>
    Public Shared Sub SaveSettings(ByVal companyOptions As CompanyOptions, ByVal companyPath As String)
        Try
            Dim filePath As String
            filePath = String.Format("{0}Options.xml", companyPath)

            ' Serializing into memory first means a failure in Serialize leaves the existing
            ' Options.xml untouched, since the file is opened only afterwards by XmlDocument.Save.
            Dim serializer As New XmlSerializer(GetType(CompanyOptions))
            Using memoryStream As New MemoryStream()
                serializer.Serialize(memoryStream, companyOptions)
                ' Rewinding is required because Serialize leaves the position at the end; loading
                ' from there would find no root element and throw.
                memoryStream.Position = 0

                Dim xmlDocument As New Xml.XmlDocument()
                xmlDocument.Load(memoryStream)

                ' Save creates the file or overwrites an existing one in full; the folder part of
                ' the path must already exist.
                xmlDocument.Save(filePath)
            End Using
        Catch ex As Exception
            ' A bare Throw rethrows with the original stack trace intact, unlike Throw ex.
            Throw
        End Try

    End Sub


    ''' <summary>
    ''' Unlike most String settings this one has no initializer, so it is Nothing on a new instance,
    ''' and XmlSerializer omits its element when saving.
    ''' </summary>
    <DataMember()>
    Public Property ArchiveEmails As String

    <DataMember()>
    Public Property UnlockClosingDate As String = String.Empty
    <DataMember()>
    Public Property DoNotDeleteArchiveFolder As String = String.Empty
    <DataMember()>
    Public Property ClosingsOwnersPolicyAutomatically As String = String.Empty
    <DataMember()>
    Public Property ClosingsHUDPrintJoinedNames As String = String.Empty
    <DataMember()>
    Public Property UWCommitmentHUDPrint As String = String.Empty
    <DataMember()>
    Public Property LedgersPaperLegal As String = String.Empty
    <DataMember()>
    Public Property ReportsPaperLegal As String = String.Empty

    <DataMember()>
    Public Property ShowQuickNameFirst As String = String.Empty
    ''' <summary>
    ''' Numeric settings default to zero and come back as zero whenever the file lacks their
    ''' element.
    ''' </summary>
    <DataMember()>
    Public Property SIAmount As Double = 0
    <DataMember()>
    Public Property ClosingAmount As Double = 0
    <DataMember()>
    Public Property SearchAmount As Double = 0

    <DataMember()>
    Public Property ExaminingFee As Double = 0

    <DataMember()>
    Public Property AddSearchToClosing As String = String.Empty
    <DataMember()>
    Public Property CriticalDateDays As Integer = 0
    <DataMember()>
    Public Property DefaultPage1SettlementStmt As String = String.Empty
    <DataMember()>
    Public Property SignaturesOnSettlementStmt As String = String.Empty 'Closing Settlement Statement Page 1 Signatures
    <DataMember()>
    Public Property SignaturesOnInitialEscrow As String = String.Empty
    <DataMember()>
    Public Property CriticalDateDaysAfterOrderDate As Integer = 0
    <DataMember()>
    Public Property DocumentNameSearchOrderedDateTime As String = String.Empty
    <DataMember()>
    Public Property MailBoxNameSearchOrderedDateTime As String = String.Empty
    <DataMember()>
    Public Property SuppressInitials As String = String.Empty
    <DataMember()>
    Public Property TitleInputDeeds As String = String.Empty
    <DataMember()>
    Public Property TitleInputPropertyTaxes As String = String.Empty
    <DataMember()>
    Public Property TitleInputFileNotes As String = String.Empty
    <DataMember()>
    Public Property TitleInputOutsales As String = String.Empty

    <DataMember()>
    Public Property CommitmentEffectiveTime As Long = 0
    <DataMember()>
    Public Property DefaultUWCode As String = String.Empty
    <DataMember()>
    Public Property DefaultUWState As String = String.Empty
    <DataMember()>
    Public Property DefaultUWArea As String = String.Empty
    <DataMember()>
    Public Property DefaultOperator As String = String.Empty

    <DataMember()>
    Public Property RefreshPayeeList As String = String.Empty
    <DataMember()>
    Public Property DefaultBankIDCode As String = String.Empty

    <DataMember()>
    Public Property PrintRiskPremium As Integer = 0
    <DataMember()>
    Public Property ShowHUD1AOnRefi As String = String.Empty
    <DataMember()>
    Public Property DocumentsInactive As String = String.Empty
    <DataMember()>
    Public Property AllowUserGroups As String = String.Empty
    <DataMember()>
    Public Property AutoCheckPublishDocs As String = String.Empty
    <DataMember()>
    Public Property PayoffDocName As String = String.Empty
    <DataMember()>
    Public Property PrintPolicyNumber As Integer = 0

    <DataMember()>
    Public Property DayBelongsToSeller As String = String.Empty
    <DataMember()>
    Public Property PrintReissueCredit As Integer = 0
    <DataMember()>
    Public Property PrintHUDSignaturesLastPage As Integer = 0

    <DataMember()>
    Public Property PrintHUDSignatureAddressLines As Integer = 0

    ''' <summary>
    ''' One of the few non-zero defaults; a file that has no DefaultNewHUD element loads with 1
    ''' here.
    ''' </summary>
    <DataMember()>
    Public Property DefaultNewHUD As Integer = 1

    <DataMember()>
    Public Property SaveNotesAsFile As Integer = 0

    <DataMember()>
    Public Property SecureNotesPassword As String = String.Empty

    <DataMember()>
    Public Property LegalDescFields As Integer = 0

    <DataMember()>
    Public Property LockPlayerDropdown As Integer = 0
    ''' <summary>
    ''' The six group properties have no initializer, so they are Nothing on a new instance and stay
    ''' Nothing after loading a file that lacks their element; code reading a nested value must
    ''' check the group first.
    ''' </summary>
    <DataMember()>
    Public Property EscrowAccounting As EscrowAccountingClass
    <DataMember()>
    Public Property CheckWriting As CheckWritingClass
    <DataMember()>
    Public Property CompanyInfo As CompanyInfoClass
    <DataMember()>
    Public Property DatabaseSettings As DatabaseSettingsClass
    <DataMember()>
    Public Property FontsMargins As FontsMarginsClass
    <DataMember()>
    Public Property Invoicing As InvoicingClass

    <DataMember()>
    Public Property WordProcessing As WordProcessingClass

    <DataMember()>
    Public Property PrintMarketingRepOnInvoice As String = String.Empty

    ''' <summary>
    ''' Each nested class is written as a child element named after its owning property, for example
    ''' an EscrowAccounting element holding BankClosedOnExit.
    ''' </summary>
    <DataContract()>
    Public Class EscrowAccountingClass
        <DataMember()>
        Public Property BankClosedOnExit As String = String.Empty
        <DataMember()>
        Public Property NoFileNumberWarningMessages As String = String.Empty


        <DataMember()>
        Public Property SuppressDatesIfSameAsPrior As String = String.Empty


    End Class

    <DataContract()>
    Public Class CheckWritingClass
        <DataMember()>
        Public Property AggregateCreditAtDefault As String = String.Empty

        <DataMember()>
        Public Property AutoGenerateBalanceSheet As String = String.Empty

        <DataMember()>
        Public Property BrokerHoldingDeposit As String = String.Empty

        <DataMember()>
        Public Property DeleteWorkupAfterPost As String = String.Empty

        <DataMember()>
        Public Property GroupPayeesAtDefault As String = String.Empty

        <DataMember()>
        Public Property LockFileToBank As String = String.Empty

        <DataMember()>
        Public Property PrintBranchNameOnChecks As String = String.Empty

        <DataMember()>
        Public Property PrintSpecialIcon As String = String.Empty

        <DataMember()>
        Public Property UnderwriterRemittance As String = String.Empty

        <DataMember()>
        Public Property VouchersHeldInEscrow As String = String.Empty

        <DataMember()>
        Public Property WithholdLendersAtDefault As String = String.Empty

        <DataMember()>
        Public Property PrintCheckSecurityLine As Integer = 0
        ''' <summary>
        ''' Defaults to the literal "ADDRESS" rather than the empty string used by the other String
        ''' settings in this group.
        ''' </summary>
        <DataMember()>
        Public Property PrintPropReference As String = "ADDRESS"
        <DataMember()>
        Public Property PrintSpecialIconFileName As String = String.Empty

    End Class

    <DataContract()>
    Public Class CompanyInfoClass
        <DataMember()>
        Public Property CompanyOfficeNumber As String = String.Empty

        <DataMember()>
        Public Property CompanyStreet1 As String = String.Empty

        <DataMember()>
        Public Property CompanyStreet2 As String = String.Empty

        <DataMember()>
        Public Property CompanyCityStateZip As String = String.Empty

        <DataMember()>
        Public Property CompanyPhone1 As String = String.Empty

        <DataMember()>
        Public Property CompanyAgent As String = String.Empty

        <DataMember()>
        Public Property CompanyCounty As String = String.Empty

        <DataMember()>
        Public Property CompanyName As String = String.Empty


    End Class

    <DataContract()>
    Public Class DatabaseSettingsClass
        <DataMember()>
        Public Property FlushDatabaseBuffers As String = String.Empty

        <DataMember()>
        Public Property UseLargeFileSupport As String = String.Empty

        ''' <summary>
        ''' Defaults to 5, not 0, when the element is absent.
        ''' </summary>
        <DataMember()>
        Public Property DatabaseAddRetries As Integer = 5

        <DataMember()>
        Public Property VerifyMemosBeforeRead As String = String.Empty

    End Class

    <DataContract()>
    Public Class FontsMarginsClass
        <DataMember()>
        Public Property PreferredFontSize As Integer = 10

        <DataMember()>
        Public Property ReportsDetailFontName As String = "Times New Roman"

        <DataMember()>
        Public Property ReportsDetailFontSize As Integer = 9

        ''' <summary>
        ''' The Bold, Italic, Strikethru and Underline flags have no initializer and start as
        ''' Nothing, while the name and size settings have defaults.
        ''' </summary>
        <DataMember()>
        Public Property ReportsDetailFontBold As String

        <DataMember()>
        Public Property ReportsDetailFontItalic As String

        <DataMember()>
        Public Property ReportsHeadingFontName As String = "Times New Roman"

        <DataMember()>
        Public Property ReportsHeadingFontSize As Integer = 14

        <DataMember()>
        Public Property ReportsHeadingFontBold As String

        <DataMember()>
        Public Property ReportsHeadingFontItalic As String

        <DataMember()>
        Public Property TextFontName As String = "Times New Roman"

        <DataMember()>
        Public Property TextFontSize As Integer = 10

        <DataMember()>
        Public Property TextFontBold As String

        <DataMember()>
        Public Property TextFontItalic As String

        Private _fontStrikethru As String

        <DataMember()>
        Public Property TextFontStrikethru As String

        <DataMember()>
        Public Property TextFontUnderline As String

        ''' <summary>
        ''' Color.Black's ARGB value is FF000000, which ToArgb returns as the Int32 -16777216;
        ''' widening to Long keeps the negative sign, so the stored number is -16777216 rather than
        ''' 4278190080.
        ''' </summary>
        <DataMember()>
        Public Property TextForeColor As Long = System.Drawing.Color.Black.ToArgb

        <DataMember()>
        Public Property TextMarginBottom As Double = 0.5

        <DataMember()>
        Public Property TextMarginLeft As Double = 0.5

        <DataMember()>
        Public Property TextMarginRight As Double = 0.5

        <DataMember()>
        Public Property TextMarginTop As Double = 0.5

        <DataMember()>
        Public Property TextTabStops As Double = 0.5

    End Class

    <DataContract()>
    Public Class InvoicingClass
        <DataMember()>
        Public Property AutoRefreshInvoiceRemitAdvice As String = String.Empty
        <DataMember()>
        Public Property ShowInvoiceDetailWhenPostingCash As String = String.Empty
        <DataMember()>
        Public Property SupportMultiInvoicesPerFile As String = String.Empty
        <DataMember()>
        Public Property ShowUpgradeColumnOnServices As String = String.Empty

    End Class

    <DataContract()>
    Public Class WordProcessingClass
        <DataMember()>
        Public Property KeepTablesTogether As String = String.Empty
        <DataMember()>
        Public Property LoadDocumentTimerInterval As Integer = 0

    End Class

End Class
