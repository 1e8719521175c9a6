''' <summary>
''' The choices the dialogs name. The numbers are
''' this code's; each caller compares only names of one enum with each other.
''' </summary>
Public Module Closers_Choice_Types

    ''' <summary>
    ''' Which party frmPlayersQuickEdit edits (StartProgram.frmPlayersQuickEdit's l_iEditWhat). The
    ''' short names are the same parties under the names StartProgram uses.
    ''' </summary>
    Public Enum PlayerTypes
        iCustomer_Player = 1
        iLender_Player = 2
        iRealtor1_Player = 3
        iRealtor2_Player = 4
        iInvestor_Player = 5
        iSearcher_Player = 6
        Customer = iCustomer_Player
        Lender = iLender_Player
        Realtor1 = iRealtor1_Player
        Realtor2 = iRealtor2_Player
        Investor = iInvestor_Player
        Searcher = iSearcher_Player
    End Enum

    ''' <summary>
    ''' The flags of the company option LockPlayerDropdown: a party whose flag is set can only be
    ''' picked from the address book (see LockedInputs).
    ''' </summary>
    <Flags()>
    Public Enum LockPlayerDropdowns
        nCustomer = 1
        nLender = 2
        nListingBroker = 4
        nSellerInfo = 8
        nThirdParties = 16
    End Enum

    ''' <summary>
    ''' Which list frmPrefixJoining edits.
    ''' </summary>
    Public Enum ListsDatabases
        iPropertyTypes_ListsDB = 1
        iAddressBook_GroupsDB
        iMarketingReps_ListsDB
        iJoiningPhrases_ListsDB
        iOperationsStaff_ListsDB
        iSalutations_ListsDB
        iMannersTitle_ListsDB
        iServiceGroups_ListsDB
        iPhoneTypes_ListsDB
    End Enum

    ''' <summary>
    ''' The address book group the selector opens on (frmAddressBookSelector.GroupToClick, a card
    ''' group ID; -1 opens on none).
    ''' </summary>
    Public Enum AddressbookEnum
        ABlender = 1
        ABuwagent = 2
        CustTGroup = 3
    End Enum

    ''' <summary>
    ''' Which of its two reports DarwinReport shows; Personnal is Personnel under the name
    ''' frmPlayersQuickEdit uses.
    ''' </summary>
    Public Enum reportType
        Personnel = 1
        properties = 2
        Personnal = Personnel
    End Enum

    ''' <summary>
    ''' Why User/Login refused a sign-in (UserValidationResponse.errors).
    ''' </summary>
    Public Enum ValidationError
        None = 0
        PasswordExpired = 1
        Changepassword = 2
    End Enum


    ''' <summary>
    ''' The premium calculator's rate codes 1 to 13 (PremiumCalculator.GetRateCodes), under the
    ''' names PremCalc's rate code choice uses; EstateType is the same enum (a project alias).
    ''' </summary>
    Public Enum EstateTypeCodes
        OwnersTitlePolicy = 1
        OwnersTitlePolicyWNewHomeDiscount = 2
        CashSale = 3
        CashSaleWNewHomeDiscount = 4
        LeaseHoldPolicy = 5
        ComboPolicy = 6
        RefinanceOwnersAgreement = 7
        CommericalOwnersTitlePolicy = 8
        PostClosingLoanPolicy = 9
        StandbyLoanPolicy = 10
        DirectLoanPolicy = 11
        RefinanceLoanPolicy = 12
        OwnersTitlePolicyWSubsequentMortgage = 13
    End Enum

    ''' <summary>
    ''' The module in operation (moduleInOperation) in which the closing dialogs offer only
    ''' Finished: the custom module 6, as frmPropertyInfo's Load treats it.
    ''' </summary>
    Public Enum ePCModules
        eabvasClose = 6
    End Enum

    ''' <summary>
    ''' Character codes the key handlers compare with.
    ''' </summary>
    Public Enum KeyAscii As Short
        BackspaceKey = 8
    End Enum

    ''' <summary>
    ''' The endorsements list frmErnstRates keeps (cleared on load; nothing fills it).
    ''' </summary>
    Public Class EndoresementArray
    End Class

    ''' <summary>
    ''' frmBuyersSellers keeps one; nothing calls a member of it.
    ''' </summary>
    Public Class ResizeControls
    End Class
End Module
