''' <summary>
''' Shared enumerations for the root namespace and the OldRepublic namespace; each numbers its
''' members from 0 in order, so the first member is the default, except RecipientType, which starts
''' Buyer at 2, Seller at 3 and Lender at 4, leaving 0 and 1 unnamed.
''' </summary>
Public Enum RecipientType
    Buyer = 2
    Seller = 3
    Lender = 4
End Enum
Public Enum criticalNameType
    AssumptionPackageRequest
    FloodInsurance
    HazardInsuranceRequest
    HOALetter
    Payoff1
    Payoff2
    PestInspectionRequest
    SearchRequest
    SurveyRequest
    HomeWarranty
End Enum
Public Enum formName
    secondParty
    AttorneyName
    AddContact
    FidelityApprovedAttorney
    FidelitysettlementAgent
    FidelityFormFields
End Enum


Public Enum loanType
    FHA
    VA
    Conventional
    Cash
    RHS
    Other
    LocalAgency
    PublicAndIndianHousing
    StateAgency
    USDARuralDevelopment
End Enum

Public Enum RequestType
    Title
    Lien
    eRecording
    Survey
    TitlePlant
    SafeEscrow
    CPL
End Enum

Public Enum Result
    Success
    Failure
End Enum

''' <summary>
''' Numbered 0 (clientNo) to 22 (emd), so inserting or reordering members changes every later
''' number. Async is a keyword, so that member is written as [async].
''' </summary>
Public Enum argumentIndex
    clientNo
    fileNo
    dataPath
    friendlyName
    emailAddress
    [async]
    documentName
    documentId
    syncData
    uwName
    OrderId
    Reason
    URL
    XML
    allowUserGroups
    myUserGroup
    agencyName
    bankCode
    stateCode
    uninsured
    quote
    secondMtg
    emd
End Enum

Public Enum ReportType
    ClosingOfficer
    Realtor
End Enum


Namespace OldRepublic
Public Enum DisplayPlace
    First
    Second
    Both
    None
End Enum

Public Enum PolicyCategoryEnum
    Owners
    Lenders
    Both
End Enum

Public Enum PolicyTypeDescription
    Owners
    Loan
    SimultaneousLoan
    Miscellaneous
    SimultaneousOwner
End Enum

''' <summary>
''' This enum has the same names and numbers as PolicyCategoryEnum but is a separate type, so under
''' Option Strict On converting between them needs a cast, which matches by number.
''' </summary>
Public Enum FeePolicyCategoryEnum
    Owners
    Lenders
    Both
End Enum

Public Enum FeeStatusEnum
    Required
    MustPickOne
    IsOptional
End Enum

End Namespace
