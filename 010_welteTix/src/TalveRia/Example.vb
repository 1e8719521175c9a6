Namespace TalveRia
''' <summary>
''' Commitment details of an order; the two dates are Date?, so a commitment without them holds
''' Nothing instead of a default Date value.
''' </summary>
Public Class Commitments
    Public Property CommitmentNumber As String
    Public Property EffectiveDateUtc As Date?
    Public Property IssueDateUtc As Date?
    Public Property CommitmentRequirements As CommitmentRequirements
    Public Property CommitmentExceptions As CommitmentExceptions
    Public Property OwnershipInterest As String
    Public Property CommitmentTitleVesting As String
End Class

''' <summary>
''' One policy entry; every field, coverage amount, premium and effective date included, is kept as
''' text, so callers needing numbers or dates must parse them themselves.
''' </summary>
Public Class Policy
    Public Property PolicyTypeId As String
    Public Property Insured As String
    Public Property InsuredMortgage As String
    Public Property InterestInTheLand As String
    Public Property TitleVesting As String
    Public Property PolicyNumber As String
    Public Property PolicyCoverageAmount As String
    Public Property PolicyPremium As String
    Public Property PolicyEffectiveDateTime As String
End Class

''' <summary>
''' Wrapper whose single property carries the repeated Policy entries; unlike the sibling wrappers
''' below, it uses a List rather than an array.
''' </summary>
Public Class Policies
    Public Property Policy As List(Of Policy)
End Class

''' <summary>
''' This and the next two wrappers each hold one array named after its item type, mirroring a
''' container element with repeated children.
''' </summary>
Public Class PolicyEndorsements
    Public Property PolicyEndorsement As PolicyEndorsement()
End Class

Public Class PolicyExceptions
    Public Property PolicyException As PolicyException()
End Class

Public Class PolicySubordinateMatters
    Public Property PolicySubordinateMatter As PolicySubordinateMatter()
End Class

''' <summary>
''' Groups the policy list and its endorsement, exception and subordinate-matter wrappers under one
''' order.
''' </summary>
Public Class PolicyInfo
    Public Property Policies As Policies
    Public Property PolicyEndorsements As PolicyEndorsements
    Public Property PolicyExceptions As PolicyExceptions
    Public Property PolicySubordinateMatters As PolicySubordinateMatters
End Class

''' <summary>
''' Carries both order numbers, VendorOrderNumber and SPSOrderNumber, beside the property, party,
''' commitment and policy sections.
''' </summary>
Public Class Order
    Public Property VendorOrderNumber As String
    Public Property SPSOrderNumber As String
    Public Property Properties As Properties
    Public Property PartyInfo As PartyInfo
    Public Property Commitments As Commitments
    Public Property PolicyInfo As PolicyInfo
End Class

Public Class Documents
    Public Property Document As Document()
End Class

Public Class SearchProduct
    Public Property AdditionalComments As String
    Public Property Documents As Documents
End Class

''' <summary>
''' Top of the reply payload: tracking and matching identifiers and status text, followed by the
''' order and the search product.
''' </summary>
Public Class SearchResponse
    Public Property ITCTrackingNumber As String
    Public Property ProductMatchingKey As String
    Public Property ProductStatus As String
    Public Property Order As Order
    Public Property SearchProduct As SearchProduct
End Class

''' <summary>
''' Root object whose only property is SearchResponse, so every other class here is reached through
''' that one path.
''' </summary>
Public Class Example
    Public Property SearchResponse As SearchResponse
End Class

''' <summary>
''' The parts of the sample search reply that no caller reads yet: each stands for the element of
''' its name, and the JSON reader skips what they leave out.
''' </summary>
Public Class CommitmentRequirements
End Class

Public Class CommitmentExceptions
End Class

Public Class PolicyEndorsement
End Class

Public Class PolicyException
End Class

Public Class PolicySubordinateMatter
End Class

Public Class Properties
End Class

Public Class PartyInfo
End Class
End Namespace
