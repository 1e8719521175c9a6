' Holds the data for a loan, an underwriter order, a vendor credential and three kinds of
' transaction party, with no logic of their own. Every member is an auto-implemented public
' property, so values enter and leave only by assignment or serialization. Most values, including
' dates such as the policy date and date of birth, are kept as strings. Only the order's
' timestamps are DateTime values.
Namespace QuataNor

#Region "Loan"
''' <summary>
''' Serializable lets binary formatters persist the hidden backing fields of the auto-properties.
''' </summary>
<Serializable>
Public Class Loan

    Public Property ID As String
    Public Property Mortgage As String
    Public Property MortgageInsurance As String
    Public Property MortgagePolicyNumber As String
    Public Property MortgagePolicyDate As String
    Public Property MortgageLoanNumber As String
    ''' <summary>
    ''' The only member holding another object rather than text. For binary serialization of a Loan
    ''' to succeed, MortgageInsured must itself be marked Serializable.
    ''' </summary>
    Public Property MortgageInsured As MortgageInsured
    Public Property LoanType As String
    Public Property LoanShortForm As String
    Public Property MortgageEnhanced As String
    Public Property StateLenderRate As String
    Public Property StateUWRemitLender As String
    Public Property LoanKey As String


End Class

<Serializable>
Public Class UnderwriterOrder

    Public Property ID As String
    Public Property OrderType As String
    Public Property FilePosture As String
    Public Property OrderNumber As String
    Public Property Description As String
    Public Property PolicyType As String
    Public Property CreatedBy As String
    ''' <summary>
    ''' DateTime is a value type, so an order whose creation time was never set holds the default
    ''' DateTime value rather than Nothing.
    ''' </summary>
    Public Property CreatedDateTime As DateTime
    Public Property ProductId As String
    Public Property TransactionID As String
    Public Property OrderStatus As String
    Public Property ProductName As String
    Public Property UnderwriterAlphaID As String
    Public Property CompanyCode As String
    Public Property Response As String
    ''' <summary>
    ''' There is no Nothing state either, so a never-cancelled order has the default DateTime here.
    ''' Callers must compare against that value to tell whether a cancellation happened.
    ''' </summary>
    Public Property CancelledDateTime As DateTime

End Class
#End Region

#Region "Credential"
<Serializable>
Public Class Credential

    Public Property ID As String
    Public Property Type As String
    Public Property Vendor As String
    Public Property UserName1 As String
    Public Property Password1 As String
    Public Property UserName2 As String
    Public Property Password2 As String
    Public Property ContactEmail As String

End Class
#End Region

#Region "PartyName"
<Serializable>
Public Class Buyer

    ''' <summary>
    ''' Buyer, Seller and OtherPartyName have the same properties but share no base type. A property
    ''' added to one must be added to the others by hand, and each must be handled separately.
    ''' </summary>
    Public Property ID As String
    Public Property Key As String
    Public Property NameLast As String
    Public Property NameFirst As String
    Public Property SSN As String
    Public Property MailAddress As String
    Public Property Telephone As String
    Public Property Email As String
    Public Property Role As String
    Public Property FutureMailAddress As String
    Public Property Mobile As String
    Public Property DOB As String
    Public Property MaidenName As String
    Public Property CompanyName As String
    ''' <summary>
    ''' No range is enforced. An unset value is 0.
    ''' </summary>
    Public Property PercentOwnership As Double
    ''' <summary>
    ''' Both flags default to False when not set.
    ''' </summary>
    Public Property is1099Exempt As Boolean
    Public Property is1099Foreign As Boolean

End Class

<Serializable>
Public Class Seller

    Public Property ID As String
    Public Property Key As String
    Public Property NameLast As String
    Public Property NameFirst As String
    Public Property SSN As String
    Public Property MailAddress As String
    Public Property Telephone As String
    Public Property Email As String
    Public Property Role As String
    Public Property FutureMailAddress As String
    Public Property Mobile As String
    Public Property DOB As String
    Public Property MaidenName As String
    Public Property CompanyName As String
    Public Property PercentOwnership As Double
    Public Property is1099Exempt As Boolean
    Public Property is1099Foreign As Boolean

End Class

<Serializable>
Public Class OtherPartyName

    Public Property ID As String
    Public Property Key As String
    Public Property NameLast As String
    Public Property NameFirst As String
    Public Property SSN As String
    Public Property MailAddress As String
    Public Property Telephone As String
    Public Property Email As String
    Public Property Role As String
    Public Property FutureMailAddress As String
    Public Property Mobile As String
    Public Property DOB As String
    Public Property MaidenName As String
    Public Property CompanyName As String
    Public Property PercentOwnership As Double
    Public Property is1099Exempt As Boolean
    Public Property is1099Foreign As Boolean

End Class
#End Region

End Namespace
