''' <summary>
''' Holds the program-wide state that the routines module reads and writes directly: the current
''' company, branch, launcher, data paths, database names and a set of Boolean flags. A VB module's
''' members are shared and reachable without qualification, so each field here is a single global
''' instance, and a later assignment overwrites what an earlier one set. Several object fields start
''' as Nothing and can only be used once something assigns them. For example, the routines module
''' reads dbNames for clause file paths, dataPath for the archive path and ccBranch when writing log
''' entries. It also defines the structures, enums and menu-name tables that describe menu layouts
''' and the module in operation.
''' </summary>
Module Closers_Choice_Public_Variables
    Public Initialized As Boolean = False
    Public ccApp As dalreZa.CompanyOptions = Nothing
    Public bCancelPrintDialog As Boolean
    Public companySerial As String = String.Empty
    Public BrariZaAPI As String
    Public personalOptions As dalreZa.TelteNex = Nothing
    Public branchesAll As dalreZa.Branches = Nothing
    ''' <summary>
    ''' UpdateLogFile reads EmailFriendlyName from this branch for each log entry's user, so it must
    ''' be assigned before that routine can record a user name.
    ''' </summary>
    Public ccBranch As dalreZa.Branches.Branch = Nothing
    Public mybranch As Branch = Nothing
    Public launcherAll As dalreZa.Launcher = Nothing
    Public ccLauncher As LauncherAppName = Nothing
    Public bMenuFromClick As Boolean
    Public iDisclosureLineNo As Short
    Public iWhichWay As Short
    Public bCalledFromLoan As Boolean
    Public sDataFileNumber As String
    Public bGoToPrintChecks As Boolean
    Public bGoToWorkUp As Boolean
    Public bGoToPostEscrow As Boolean
    Public bGotoPostClose As Boolean
    Public bEscrowAcctSystemOnly As Boolean
    Public bErrorConditionRaised As Boolean
    Public sErrorConditionDescription As String
    Public currentPrinter As String = String.Empty
    Public companyPersonalities As Integer = 0
    Public autoUpdateNotes As Integer = 0
    ''' <summary>
    ''' Unlike most object fields here, this one and companyInfo are created at declaration, so they
    ''' are not Nothing unless something reassigns them.
    ''' </summary>
    Public windowPosition As New WindowPositions
    ''' <summary>
    ''' Starts as Nothing. GetArchivedDocumentsPath reads its DatabasesPath when no database path is
    ''' passed, so it must be set before that call.
    ''' </summary>
    Public dataPath As DataPaths = Nothing
    Public companyInfo As New CompanyInformation
    Public dbEngine As CALMENO.DAL.DBF.DbRoutines = Nothing
    ''' <summary>
    ''' Supplies the file paths the GetStdLanguage functions check for custom clause text. It starts
    ''' as Nothing and must be set before those functions are called with bDefaults False.
    ''' </summary>
    Public dbNames As DatabaseNames = Nothing
    Public moduleInOperation As Integer
    Public settlementChargesPresent As Boolean = False
    Public currentPropertyIndex As Integer = 0
    Public postingDate As String = String.Empty
    Public postingSequence As Integer = 0
    Public recipientId As Int64 = 0
    Public ReportOptions As ReportOptionsStructure
    Public securityLogin As String = String.Empty
    Public securityRestrictions As String = String.Empty
    ''' <summary>
    ''' The five arrays start as Nothing and must be sized before use. Because this is a structure,
    ''' assigning ReportOptions to another variable copies only the array references, so both copies
    ''' still share the same elements.
    ''' </summary>
    Public Structure ReportOptionsStructure
        Dim sColName() As String
        Dim nColWidth() As Integer
        Dim sControlValues() As String
        Dim sControlNames() As String
        Dim bControlEnabled() As Boolean
    End Structure

    ' This is used when buyer/seller names are changed in closing.
    Public PayeeNameAddr As payeeNameAddressStructure
    ''' <summary>
    ''' Each value sits beside its Previous counterpart. Inside a structure, members declared with
    ''' Dim are Public, just like type.
    ''' </summary>
    Public Structure payeeNameAddressStructure
        Public type As Short
        Dim typePrevious As Short
        Dim cardCode As String
        Dim cardCodePrevious As String
        Dim name As String
        Dim namePrevious As String
        Dim address As String
        Dim addressPrevious As String
        Dim chgDescription As String
        Dim initEditKeyAscii As Short
    End Structure

    ''' <summary>
    ''' Uses the same "T" flag text that GetBool treats as True.
    ''' </summary>
    Public Const sAllowDeleteSettlementItem As String = "T"

    ' utilized in the file searching process for all modules
    Public FileSearcher As FileSearcherStructure
    Public Structure FileSearcherStructure
        Public fileNumber As String
    End Structure

    Public Const sButlerRebateDescription As String = "Butler Rebate"

    ' Type of files stored in CHOICE.DATA folder
    Enum ListsFlatFiles
        ''' <summary>
        ''' Numbering starts at 1, so eMailContacts is 2 and titleInsuranceRebates is 3; no member
        ''' has the value 0.
        ''' </summary>
        intermediaries = 1
        eMailContacts
        titleInsuranceRebates
    End Enum ' lists stored in CHOICE.DATA folder.

    Public Const GFEColumnTooltip As String = "If checked, will show on comparison page for GFE"
    Public Const IncludeColumnTooltip As String = "Must be checked to be included in 10% tolerance"

    Public titleMenus As New List(Of String)

    Public Enum StdLanguageItem
        ''' <summary>
        ''' Starts at 1, giving VALoanClause 2, AssignmentExistingMtg 3 and StandardLoanClause 4.
        ''' Each item has a matching GetStdLanguage function in the routines module.
        ''' </summary>
        FHALoanClause = 1
        VALoanClause
        AssignmentExistingMtg
        StandardLoanClause
    End Enum ' standard verbiage items

    ' Each XX_MENU_NAMES structure has a Name and Index value.

    ' These structures are built just before the menu is built.

    ' This is so that any changes to names or order of menus will be automatically 

    ' reflected in the menu choices and their index locations.

    Public Structure TitleMenuNames
        ''' <summary>
        ''' Every member is Shared, so these names and indexes exist once for the whole program and
        ''' are read through the type name. No instance is needed, and an instance would carry no
        ''' state of its own.
        ''' </summary>
        Public Shared sUWLender As String = "UW and Lender"
        Public Shared sBuyerSeller As String = "Buyer / Seller"
        Public Shared sPropertyInfo As String = "Property"

        Public Shared sExistingMortgages As String = "Existing Mortgages"
        Public Shared sDeeds As String = "Deeds"
        Public Shared sPropertyTaxes As String = "Property Taxes"

        Public Shared sJudgmentsLiens As String = "Judgments and Liens"

        Public Shared sIssuedEffective As String = "Issued / Effective"

        Public Shared sLegalDescription As String = "Legal Description"

        Public Shared sCommitment As String = "Commitment"
        Public Shared sLoanPolicy As String = "Loan Policy"
        Public Shared sOwnersPolicy As String = "Owner Policy"
        ''' <summary>
        ''' The only name here that starts as empty text.
        ''' </summary>
        Public Shared sNotes As String = String.Empty
        Public Shared sOutsales As String = "Outsales"
        Public Shared sUserVariables As String = "User Variables"

        Public Shared sSeparator As String = "-"
        ' Title Menu Names Index values
        Public Shared nUWLenderIndex As Short = -1
        ''' <summary>
        ''' Each index starts at -1, which is no valid list position, so -1 shows that the index has
        ''' not been assigned yet.
        ''' </summary>
        Public Shared nBuyerSellerIndex As Short = -1
        Public Shared nPropertyInfoIndex As Short = -1
        Public Shared nExistingMortgagesIndex As Short = -1
        Public Shared nDeedsIndex As Short = -1
        Public Shared nPropertyTaxesIndex As Short = -1
        Public Shared nJudgmentsLiensIndex As Short = -1

        Public Shared nIssuedEffective As Short = -1
        Public Shared nLegalDescriptionIndex As Short = -1
        Public Shared nCommitment As Short = -1
        Public Shared nLoanPolicy As Short = -1
        Public Shared nOwnersPolicy As Short = -1

        Public Shared nOutsalesIndex As Short = -1
        Public Shared nUserVariablesIndex As Short = -1

        Public Shared nSeparatorIndex As Short = -1

    End Structure

    ''' <summary>
    ''' Unlike TitleMenuNames, these are instance fields held in the ClosingMenuNames variable. The
    ''' strings start as Nothing and the Short indexes start at 0 rather than -1 until assigned.
    ''' </summary>
    Public Structure closingMenuNamesType
        Dim sFileInfo As String
        Dim sBuyerSeller As String
        Dim sLoanInfo As String
        Dim sGFEInput As String
        Dim s700BrokerCommission As String
        Dim s800ItemsPayableWithLoan As String
        Dim s900ItemsPaidInAdvance As String
        Dim s1000ReservesDepositedWithLender As String
        Dim s1100TitleCharges As String
        Dim s1200GovernmentRecordingFees As String
        Dim s1300AddlCharges As String
        Dim sDueFromDueTo As String
        Dim sPropertyTaxes As String
        Dim sPaidBuyerReductionsSeller As String
        Dim sLegalDescription As String
        Dim sUserVariables As String
        Dim sLenderTrusteeIndex As String
        Dim sHistory As String
        Dim sDataCall As String

        Dim nFileInfoIndex As Short
        Dim nBuyerSellerIndex As Short
        Dim nLoanInfoIndex As Short
        Dim nGFEInputIndex As Short
        Dim n700BrokerCommissionIndex As Short
        Dim n800ItemsPayableWithLoanIndex As Short
        Dim n900ItemsPaidInAdvanceIndex As Short
        Dim n1000ReservesDepositedWithLenderIndex As Short
        Dim n1100TitleChargesIndex As Short
        Dim n1200GovernmentRecordingFeesIndex As Short
        Dim n1300AddlChargesIndex As Short
        Dim nDueFromDueToIndex As Short
        Dim nPropertyTaxesIndex As Short
        Dim nPaidBuyerReductionsSellerIndex As Short
        Dim nLegalDescriptionIndex As Short
        Dim nUserVariablesIndex As Short
        Dim nLenderTrusteeIndex As Short
        Dim nHistoryIndex As Short
        Dim nDataCallIndex As Short

    End Structure

    ''' <summary>
    ''' Same layout and defaults as closingMenuNamesType, with entries for the disclosure menu; the
    ''' strings start as Nothing and the indexes at 0.
    ''' </summary>
    Public Structure disclosureMenuNamesType
        Dim sFileInfo As String
        Dim sBuyerSeller As String
        Dim sLoanInfo As String
        Dim sPremiumPayoffsCommissions As String
        Dim sDisclosure As String
        Dim sClosingCostsDetails As String
        Dim sSummaries As String
        Dim sPayoffs As String
        Dim sAdditionalInfo As String
        Dim sContactInfo As String
        Dim sLegalDescription As String
        Dim sUserVariables As String
        Dim sLenderTrusteeIndex As String
        Dim sHistory As String
        Dim sDataCall As String

        Dim nFileInfo As Short
        Dim nBuyerSeller As Short
        Dim nLoanInfo As Short
        Dim nPremiumPayoffsCommissions As Short
        Dim nDisclosure As Short
        Dim nClosingCostsDetails As Short
        Dim nSummaries As Short
        Dim nPayoffs As Short
        Dim nAdditionalInfo As Short
        Dim nContactInfo As Short
        Dim nLegalDescriptionIndex As Short
        Dim nUserVariablesIndex As Short
        Dim nLenderTrusteeIndex As Short
        Dim nHistoryIndex As Short
        Dim nDataCallIndex As Short

    End Structure ' used for user defined menus

    ''' <summary>
    ''' The single global instances of the two menu-name structures. Being value types, copying one
    ''' into a local variable and changing the copy leaves these unchanged.
    ''' </summary>
    Public DisclosureMenuNames As disclosureMenuNamesType
    Public ClosingMenuNames As closingMenuNamesType

    Public Enum ccColors
        NullTextColor = &HFFD8BFD8
        ActiveControlColor = &HD1EFB1
        nLightBlue = &HFCF1E9
        nDarkGray = &HA9A9A9
    End Enum

    Public Enum ModulesInOperation
        ''' <summary>
        ''' moUndefined is -1 and moClosing is 0; each later member counts up by one, so moViewer is
        ''' 7.
        ''' </summary>
        moUndefined = -1
        moClosing = 0
        moTitle
        moCheckWriting
        moEscrow
        moInvoicing
        moReporting
        moOrderEntry
        moViewer
    End Enum

End Module
