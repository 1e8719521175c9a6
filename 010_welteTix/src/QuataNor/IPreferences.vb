' Holds plain data carriers for an API: a serializable real-property record, plus request and
' reply message shapes for users, companies, underwriting accounts, underwriters, portal orders
' and 1099 filers and payees. None of the types contains logic, so whatever a caller assigns,
' including Nothing, is returned unchanged with no validation. Each reply wraps a single list of
' element objects. Request messages carry a Token string alongside their payload. Dates, amounts
' and counts are held as strings, which leaves any parsing to the code that reads them.
Namespace QuataNor
<Serializable()> _
Public Class [Property]
    ''' <summary>
    ''' Because the class is marked Serializable, runtime serialization stores these private fields
    ''' rather than the properties, so renaming a field changes the stored shape even when the
    ''' property name stays the same.
    ''' </summary>
    Private _ID As String
    Public Property ID() As String
        Get
            Return _ID
        End Get
        Set(ByVal value As String)
            _ID = value
        End Set
    End Property

    Private _County As String
    Public Property County() As String
        Get
            Return _County
        End Get
        Set(ByVal value As String)
            _County = value
        End Set
    End Property

    Private _Municipality As String
    Public Property Municipality() As String
        Get
            Return _Municipality
        End Get
        Set(ByVal value As String)
            _Municipality = value
        End Set
    End Property

    Private _Address As String
    Public Property Address() As String
        Get
            Return _Address
        End Get
        Set(ByVal value As String)
            _Address = value
        End Set
    End Property

    Private _StreetNumber As String
    Public Property StreetNumber() As String
        Get
            Return _StreetNumber
        End Get
        Set(ByVal value As String)
            _StreetNumber = value
        End Set
    End Property

    Private _StreetName As String
    Public Property StreetName() As String
        Get
            Return _StreetName
        End Get
        Set(ByVal value As String)
            _StreetName = value
        End Set
    End Property

    Private _City As String
    Public Property City() As String
        Get
            Return _City
        End Get
        Set(ByVal value As String)
            _City = value
        End Set
    End Property

    Private _ZipCode As String
    Public Property ZipCode() As String
        Get
            Return _ZipCode
        End Get
        Set(ByVal value As String)
            _ZipCode = value
        End Set
    End Property

    Private _TaxBlockParcel1 As String
    Public Property TaxBlockParcel1() As String
        Get
            Return _TaxBlockParcel1
        End Get
        Set(ByVal value As String)
            _TaxBlockParcel1 = value
        End Set
    End Property

    Private _TaxLot1 As String
    Public Property TaxLot1() As String
        Get
            Return _TaxLot1
        End Get
        Set(ByVal value As String)
            _TaxLot1 = value
        End Set
    End Property

    Private _TaxQual As String
    Public Property TaxQual() As String
        Get
            Return _TaxQual
        End Get
        Set(ByVal value As String)
            _TaxQual = value
        End Set
    End Property

    Private _Section As String
    Public Property Section() As String
        Get
            Return _Section
        End Get
        Set(ByVal value As String)
            _Section = value
        End Set
    End Property

    Private _District As String
    Public Property District() As String
        Get
            Return _District
        End Get
        Set(ByVal value As String)
            _District = value
        End Set
    End Property

    Private _PropertyType As String
    Public Property PropertyType() As String
        Get
            Return _PropertyType
        End Get
        Set(ByVal value As String)
            _PropertyType = value
        End Set
    End Property

    Private _PropertyUse As String
    Public Property PropertyUse() As String
        Get
            Return _PropertyUse
        End Get
        Set(ByVal value As String)
            _PropertyUse = value
        End Set
    End Property

    ''' <summary>
    ''' The unit count is text, so a value like "3" only compares numerically after the caller
    ''' parses it.
    ''' </summary>
    Private _NumberUnits As String
    Public Property NumberUnits() As String
        Get
            Return _NumberUnits
        End Get
        Set(ByVal value As String)
            _NumberUnits = value
        End Set
    End Property

    Private _TaxSubdivision1 As String
    Public Property TaxSubdivision1() As String
        Get
            Return _TaxSubdivision1
        End Get
        Set(ByVal value As String)
            _TaxSubdivision1 = value
        End Set
    End Property

    Private _Unit As String
    Public Property Unit() As String
        Get
            Return _Unit
        End Get
        Set(ByVal value As String)
            _Unit = value
        End Set
    End Property

    Private _PriorDeedBook As String
    Public Property PriorDeedBook() As String
        Get
            Return _PriorDeedBook
        End Get
        Set(ByVal value As String)
            _PriorDeedBook = value
        End Set
    End Property

    Private _PriorDeedPage As String
    Public Property PriorDeedPage() As String
        Get
            Return _PriorDeedPage
        End Get
        Set(ByVal value As String)
            _PriorDeedPage = value
        End Set
    End Property

    ''' <summary>
    ''' Exclude is the only non-string member and starts as False, while every string member starts
    ''' as Nothing until assigned.
    ''' </summary>
    Private _Exclude As Boolean
    Public Property Exclude() As Boolean
        Get
            Return _Exclude
        End Get
        Set(ByVal value As Boolean)
            _Exclude = value
        End Set
    End Property

    Private _MapFiled1 As String
    Public Property MapFiled1() As String
        Get
            Return _MapFiled1
        End Get
        Set(ByVal value As String)
            _MapFiled1 = value
        End Set
    End Property

    Private _MapBlockParcel1 As String
    Public Property MapBlockParcel1() As String
        Get
            Return _MapBlockParcel1
        End Get
        Set(ByVal value As String)
            _MapBlockParcel1 = value
        End Set
    End Property

    Private _MapLot1 As String
    Public Property MapLot1() As String
        Get
            Return _MapLot1
        End Get
        Set(ByVal value As String)
            _MapLot1 = value
        End Set
    End Property

    Private _MapFilingDate As String
    Public Property MapFilingDate() As String
        Get
            Return _MapFilingDate
        End Get
        Set(ByVal value As String)
            _MapFilingDate = value
        End Set
    End Property

    Private _Condo As String
    Public Property Condo() As String
        Get
            Return _Condo
        End Get
        Set(ByVal value As String)
            _Condo = value
        End Set
    End Property

    ''' <summary>
    ''' The percentage is kept as text, for example "12.5", with no range check against 0 to 100.
    ''' </summary>
    Private _CondoPercent As String
    Public Property CondoPercent() As String
        Get
            Return _CondoPercent
        End Get
        Set(ByVal value As String)
            _CondoPercent = value
        End Set
    End Property

    ''' <summary>
    ''' The master deed values are independent of Condo: setting Condo neither requires nor fills
    ''' them.
    ''' </summary>
    Private _MasterDeedBook As String
    Public Property MasterDeedBook() As String
        Get
            Return _MasterDeedBook
        End Get
        Set(ByVal value As String)
            _MasterDeedBook = value
        End Set
    End Property

    Private _MasterDeedPage As String
    Public Property MasterDeedPage() As String
        Get
            Return _MasterDeedPage
        End Get
        Set(ByVal value As String)
            _MasterDeedPage = value
        End Set
    End Property

    Private _MasterInstNumber As String
    Public Property MasterInstNumber() As String
        Get
            Return _MasterInstNumber
        End Get
        Set(ByVal value As String)
            _MasterInstNumber = value
        End Set
    End Property

    Private _MasterDeedDate As String
    Public Property MasterDeedDate() As String
        Get
            Return _MasterDeedDate
        End Get
        Set(ByVal value As String)
            _MasterDeedDate = value
        End Set
    End Property

    Private _MasterDeedRecorded As String
    Public Property MasterDeedRecorded() As String
        Get
            Return _MasterDeedRecorded
        End Get
        Set(ByVal value As String)
            _MasterDeedRecorded = value
        End Set
    End Property

    ''' <summary>
    ''' CountyFIPS and CountyStateFIPS are separate strings, and nothing here keeps them consistent
    ''' with each other or with County.
    ''' </summary>
    Private _CountyFIPS As String
    Public Property CountyFIPS() As String
        Get
            Return _CountyFIPS
        End Get
        Set(ByVal value As String)
            _CountyFIPS = value
        End Set
    End Property

    Private _CountyStateFIPS As String
    Public Property CountyStateFIPS() As String
        Get
            Return _CountyStateFIPS
        End Get
        Set(ByVal value As String)
            _CountyStateFIPS = value
        End Set
    End Property

    ''' <summary>
    ''' This explicit parameterless constructor leaves every field at its default. Serializers that
    ''' create an instance before filling its members need such a constructor, and writing it out
    ''' keeps it available if other constructors are added.
    ''' </summary>
    Sub New()
    End Sub
End Class

''' <summary>
''' This reply wraps the list of user elements. The list is Nothing until assigned, so a reply built
''' without setting it carries no list rather than an empty one.
''' </summary>
<Serializable()> Public Class UsersResponseAPIMessage
    ''' <summary>
    ''' The member name starts with an underscore, and serializers that name output after members
    ''' will emit that name, so renaming it alters the message shape.
    ''' </summary>
    Property _Users As List(Of UserRequestAPIMessage)
End Class
''' <summary>
''' The trailing underscore continues the attribute onto the next line so that it applies to the
''' class there, and colons put the class, its one list property and End Class on a single line.
''' </summary>
<Serializable()> _
Public Class CompaniesResponseAPIMessage : Property _Companies As List(Of CompanyRequestAPIMessage) : End Class
''' <summary>
''' Unlike the neighbouring replies, this wrapper carries no Serializable attribute.
''' </summary>
Public Class UWAccountsResponseAPIMessage : Property _UWAccounts As List(Of UWAccountRequestAPIMessage) : End Class
<Serializable()> Public Class UnderwritersResponseAPIMessage : Property _Underwriters As List(Of UnderwriterRequestAPIMessage) : End Class

''' <summary>
''' The reply for portal orders is a list of PortalOrderRequestAPIMessage items, the same type that
''' describes a single order.
''' </summary>
<Serializable()> Public Class PortalOrdersResponseAPIMessage : Property _PortalOrders As List(Of PortalOrderRequestAPIMessage) : End Class
''' <summary>
''' This request asks for the portal order list. Token is passed as given, and ShowProcessed
''' defaults to False when a caller leaves it unset.
''' </summary>
Public Class PortalOrdersRequestAPIMessage
    Public Property Token As String
    Public Property ShowProcessed As Boolean
End Class
''' <summary>
''' Every field of one portal order except Uploads is a string. Dates such as OrderDate and
''' ProcessedOn, and amounts such as LoanAmount and SalesPrice, therefore arrive as text, for
''' example "250000", and must be parsed by the reader.
''' </summary>
Public Class PortalOrderRequestAPIMessage
    Public Property Token As String
    Public Property OrderFrom As String
    Public Property QuoteID As String
    Public Property OrderDate As String
    Public Property ClientReference As String
    Public Property QuoteFile As String
    Public Property ProcessedOn As String
    Public Property Type As String
    Public Property ResType As String
    Public Property LoanAmount As String
    Public Property SalesPrice As String
    Public Property PriorOwnerIns As String
    Public Property PriorLoanDate As String
    Public Property State As String
    Public Property County As String
    Public Property Town As String
    Public Property RecordingsDeed As String
    Public Property RecordingsMortgage As String
    Public Property OrderDetails As String
    Public Property ID As String
    ''' <summary>
    ''' Uploads is Nothing until assigned, so code looping over it should expect a missing list as
    ''' well as an empty one.
    ''' </summary>
    Public Property Uploads As List(Of PortalUpload)
End Class
''' <summary>
''' Each upload entry holds a Description text and a Document flag that defaults to False.
''' </summary>
Public Class PortalUpload
    Public Property Description As String
    Public Property Document As Boolean
End Class

''' <summary>
''' The 1099 filer and payee replies each hold a single underscore-named list, following the same
''' pattern as the user and company replies.
''' </summary>
<Serializable()> Public Class Filers1099ResponseAPIMessage : Property _Filers As List(Of Filers1099ListResult) : End Class
<Serializable()> Public Class Payees1099ResponseAPIMessage : Property _Payees As List(Of Payees1099ListResult) : End Class
''' <summary>
''' The request for the filer list carries only the Token.
''' </summary>
Public Class Get1099FilersRequestAPIMessage
    Public Property Token As String
End Class
''' <summary>
''' Adding a filer or payee pairs the Token with one list-result object, so the element type used in
''' replies also serves as the input shape.
''' </summary>
Public Class Add1099FilerAPIMessage
    Public Property Token As String
    Public Property Filer As Filers1099ListResult
End Class
''' <summary>
''' The payee request mirrors the filer request, and its Payee stays Nothing unless the caller sets
''' it.
''' </summary>
Public Class Add1099PayeeAPIMessage
    Public Property Token As String
    Public Property Payee As Payees1099ListResult
End Class

''' <summary>
''' The list elements of the Users, Companies and Underwriters replies and of the 1099 filer
''' messages; no caller reads their members yet.
''' </summary>
<Serializable()> Public Class UserRequestAPIMessage : End Class
<Serializable()> Public Class CompanyRequestAPIMessage : End Class
<Serializable()> Public Class UnderwriterRequestAPIMessage : End Class
<Serializable()> Public Class Filers1099ListResult : End Class

End Namespace
