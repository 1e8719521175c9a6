' Defines data classes that XmlSerializer maps to and from nested XML elements. SubmittedData is
' the aggregate: it nests one Consumers (with its IndividualName and MailingAddress), one
' SubjectProperty, one Loan and one TitleOptions. PropertyInfo nests a LegalDescription and its
' LegalPropertyAddress. Every XmlElement name here equals its property name, so the attributes fix
' the element names and a property can be renamed without changing the XML. The classes hold no
' logic and share no state.
Imports System.Xml.Serialization

Namespace FATICC2Go
''' <summary>
''' When serialized as a root this writes an OrderStatus element with one StatusCode child, and a
''' null StatusCode is omitted rather than written as an empty element.
''' </summary>
Public Class OrderStatus
    <XmlElement(ElementName:="StatusCode")>
    Public Property StatusCode As String
End Class
Public Class IndividualName
    <XmlElement(ElementName:="First")>
    Public Property First As String
    <XmlElement(ElementName:="Middle")>
    Public Property Middle As String
    <XmlElement(ElementName:="Last")>
    Public Property Last As String
    <XmlElement(ElementName:="Suffix")>
    Public Property Suffix As String
End Class
Public Class MailingAddress
    <XmlElement(ElementName:="StreetAddress1")>
    Public Property StreetAddress1 As String
    <XmlElement(ElementName:="StreetAddress2")>
    Public Property StreetAddress2 As String
    <XmlElement(ElementName:="City")>
    Public Property City As String
    <XmlElement(ElementName:="State")>
    Public Property State As String
    <XmlElement(ElementName:="ZipCode")>
    Public Property ZipCode As String
    <XmlElement(ElementName:="County")>
    Public Property County As String
End Class
''' <summary>
''' Despite the plural name this is one object, not a collection, and it maps a single Consumers
''' element. Person and company fields sit side by side, so IndividualName or CompanyName can be
''' left null, and its element is then not written.
''' </summary>
Public Class Consumers
    <XmlElement(ElementName:="IndividualName")>
    Public Property IndividualName As IndividualName
    <XmlElement(ElementName:="CompanyName")>
    Public Property CompanyName As String
    <XmlElement(ElementName:="MailingAddress")>
    Public Property MailingAddress As MailingAddress
    <XmlElement(ElementName:="TaxID")>
    Public Property TaxID As String
    <XmlElement(ElementName:="ConsumerType")>
    Public Property ConsumerType As String
End Class
Public Class SubjectProperty
    <XmlElement(ElementName:="StreetAddress1")>
    Public Property StreetAddress1 As String
    <XmlElement(ElementName:="StreetAddress2")>
    Public Property StreetAddress2 As String
    <XmlElement(ElementName:="City")>
    Public Property City As String
    <XmlElement(ElementName:="State")>
    Public Property State As String
    <XmlElement(ElementName:="ZipCode")>
    Public Property ZipCode As String
    <XmlElement(ElementName:="County")>
    Public Property County As String
    <XmlElement(ElementName:="ParcelNumbers")>
    Public Property ParcelNumbers As String
End Class
Public Class Loan
    <XmlElement(ElementName:="LoanNumber")>
    Public Property LoanNumber As String
    ''' <summary>
    ''' Amounts are kept as strings, so the serializer neither parses nor reformats them. A value
    ''' such as 250000.00 round-trips exactly as text, and any numeric checking has to happen
    ''' outside these classes.
    ''' </summary>
    <XmlElement(ElementName:="LoanAmount")>
    Public Property LoanAmount As String
    <XmlElement(ElementName:="CashOutAmount")>
    Public Property CashOutAmount As String
    <XmlElement(ElementName:="LoanType")>
    Public Property LoanType As String
End Class
Public Class TitleOptions
    <XmlElement(ElementName:="AttorneyTitleOpinion")>
    Public Property AttorneyTitleOpinion As String
    <XmlElement(ElementName:="ChainRequirement")>
    Public Property ChainRequirement As String
End Class
''' <summary>
''' Serialized on its own, the root element is named SubmittedData after the class. A value set at
''' Consumers.MailingAddress.City is written as a City element inside MailingAddress inside
''' Consumers, in that nesting order.
''' </summary>
Public Class SubmittedData
    <XmlElement(ElementName:="ClientName")>
    Public Property ClientName As String
    <XmlElement(ElementName:="Consumers")>
    Public Property Consumers As Consumers
    <XmlElement(ElementName:="SubjectProperty")>
    Public Property SubjectProperty As SubjectProperty
    <XmlElement(ElementName:="ProductType")>
    Public Property ProductType As String
    <XmlElement(ElementName:="Loan")>
    Public Property Loan As Loan
    <XmlElement(ElementName:="TitleOptions")>
    Public Property TitleOptions As TitleOptions
    <XmlElement(ElementName:="SearchType")>
    Public Property SearchType As String
End Class

''' <summary>
''' Unlike SubjectProperty, which has a ParcelNumbers string and StreetAddress2, this address has a
''' single ParcelNumber plus Municipality and PropertyType, so the two types cannot be swapped for
''' each other.
''' </summary>
Public Class LegalPropertyAddress
    <XmlElement(ElementName:="ParcelNumber")>
    Public Property ParcelNumber As String
    <XmlElement(ElementName:="StreetAddress1")>
    Public Property StreetAddress1 As String
    <XmlElement(ElementName:="City")>
    Public Property City As String
    <XmlElement(ElementName:="Municipality")>
    Public Property Municipality As String
    <XmlElement(ElementName:="County")>
    Public Property County As String
    <XmlElement(ElementName:="State")>
    Public Property State As String
    <XmlElement(ElementName:="PropertyType")>
    Public Property PropertyType As String
End Class

Public Class LegalDescription
    <XmlElement(ElementName:="Text")>
    Public Property Text As String
    ''' <summary>
    ''' This is stored as text, so no boolean conversion is applied when the value is read or
    ''' written.
    ''' </summary>
    <XmlElement(ElementName:="IsMetesAndBounds")>
    Public Property IsMetesAndBounds As String
    <XmlElement(ElementName:="LegalPropertyAddress")>
    Public Property LegalPropertyAddress As LegalPropertyAddress
    <XmlElement(ElementName:="LegalSource")>
    Public Property LegalSource As String
End Class

Public Class PropertyInfo
    <XmlElement(ElementName:="LegalDescription")>
    Public Property LegalDescription As LegalDescription
    <XmlElement(ElementName:="VestingSource")>
    Public Property VestingSource As String
    <XmlElement(ElementName:="Vesting")>
    Public Property Vesting As String
End Class

''' <summary>
''' Pairs a ConsumerId with a result code as two independent strings, and no type here ties the id
''' to a Consumers instance.
''' </summary>
Public Class GIResult
    <XmlElement(ElementName:="ConsumerId")>
    Public Property ConsumerId As String
    <XmlElement(ElementName:="GIResultCode")>
    Public Property GIResultCode As String
End Class

''' <summary>
''' Holds only a result code and, unlike GIResult, carries no identifier saying what the code refers
''' to.
''' </summary>
Public Class PIResult
    <XmlElement(ElementName:="PIResultCode")>
    Public Property PIResultCode As String
End Class

End Namespace
''' <summary>
''' Lives in welteTix rather than welteTix.FATICC2Go and has no XML attributes, so XmlSerializer
''' would use the lower-case property names as element names.
''' </summary>
Public Class C2GoRes
    Public Property parcelNumber As String
    Public Property legalDescription As String
    Public Property notes As String
    Public Property result As String
End Class
