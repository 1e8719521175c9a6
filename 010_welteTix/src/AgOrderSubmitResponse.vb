' Classes that map the JSON or XML body of an order-submit response onto typed objects through the
' DataContract serializers in System.Runtime.Serialization. Each class keeps its values in private
' fields and exposes them through public properties marked DataMember, which are the only members
' the serializer reads or writes. The types nest: an address type is reused wherever a party,
' branch or property carries an address, and a parties container holds one buyer, lender and
' seller. No constructors or logic run here. Any member absent from the payload keeps its type's
' default value: Nothing for strings, objects and nullables, 0 for numbers, False for Booleans.
Imports System
Imports System.Runtime.Serialization

''' <summary>
''' Address shape shared by AgOrderResponseProperty, AgOrderResponseBranch, AgOrderResponseBuyer,
''' AgOrderResponseLender and AgOrderResponseSeller, so adding, removing or retyping a member here
''' changes what all five accept from the payload.
''' </summary>
<DataContract()>
Public Class AgOrderResponseAddress
    Private _address_1 As String
    Private _address_2 As String
    Private _city As String
    Private _zip As String
    ''' <summary>
    ''' Nullable so a null or missing county id stays Nothing instead of collapsing to 0, letting
    ''' callers tell "no county" apart from an id of zero.
    ''' </summary>
    Private _county_id As Integer?
    ''' <summary>
    ''' Typed as Object, so it holds whatever shape the serializer builds for the incoming value;
    ''' code that reads it must check the runtime type before converting it.
    ''' </summary>
    Private _county_fips As Object
    Private _county As String
    Private _state_fips As String
    Private _state_abbreviation As String
    ''' <summary>
    ''' Unlike _county_id this is a plain Integer, so a missing value reads as 0 and cannot be
    ''' distinguished from a real id of 0.
    ''' </summary>
    Private _state_id As Integer
    Private _state As String
    Private _addressee As String

    ''' <summary>
    ''' DataMember sets no Name, so the property name itself, underscores and casing included, is
    ''' the key matched in the payload; renaming a property silently stops it from being filled.
    ''' </summary>
    <DataMember()>
    Public Property address_1 As String
        Get
            Return _address_1
        End Get
        Set(value As String)
            _address_1 = value
        End Set
    End Property

    <DataMember()>
    Public Property address_2 As String
        Get
            Return _address_2
        End Get
        Set(value As String)
            _address_2 = value
        End Set
    End Property

    <DataMember()>
    Public Property city As String
        Get
            Return _city
        End Get
        Set(value As String)
            _city = value
        End Set
    End Property

    <DataMember()>
    Public Property zip As String
        Get
            Return _zip
        End Get
        Set(value As String)
            _zip = value
        End Set
    End Property

    ''' <summary>
    ''' Exposes the nullable field unchanged; callers should test HasValue before reading Value,
    ''' since Value throws when the payload had no county id.
    ''' </summary>
    <DataMember()>
    Public Property county_id As Integer?
        Get
            Return _county_id
        End Get
        Set(value As Integer?)
            _county_id = value
        End Set
    End Property

    ''' <summary>
    ''' Object-typed like its field; reading it as a string needs a type check or conversion,
    ''' because the serializer decides the runtime type.
    ''' </summary>
    <DataMember()>
    Public Property county_fips As Object
        Get
            Return _county_fips
        End Get
        Set(value As Object)
            _county_fips = value
        End Set
    End Property

    <DataMember()>
    Public Property county As String
        Get
            Return _county
        End Get
        Set(value As String)
            _county = value
        End Set
    End Property

    <DataMember()>
    Public Property state_fips As String
        Get
            Return _state_fips
        End Get
        Set(value As String)
            _state_fips = value
        End Set
    End Property

    <DataMember()>
    Public Property state_abbreviation As String
        Get
            Return _state_abbreviation
        End Get
        Set(value As String)
            _state_abbreviation = value
        End Set
    End Property

    ''' <summary>
    ''' Returns 0 whenever the payload omits the state id, because the backing field is never set in
    ''' that case.
    ''' </summary>
    <DataMember()>
    Public Property state_id As Integer
        Get
            Return _state_id
        End Get
        Set(value As Integer)
            _state_id = value
        End Set
    End Property

    <DataMember()>
    Public Property state As String
        Get
            Return _state
        End Get
        Set(value As String)
            _state = value
        End Set
    End Property

    <DataMember()>
    Public Property addressee As String
        Get
            Return _addressee
        End Get
        Set(value As String)
            _addressee = value
        End Set
    End Property
End Class

''' <summary>
''' Pairs a name with a nested address; if the payload has no address object, address is Nothing, so
''' callers must null-check before reaching into it.
''' </summary>
<DataContract()>
Public Class AgOrderResponseProperty
    Private _name As String
    Private _address As AgOrderResponseAddress

    <DataMember()>
    Public Property name As String
        Get
            Return _name
        End Get
        Set(value As String)
            _name = value
        End Set
    End Property

    <DataMember()>
    Public Property address As AgOrderResponseAddress
        Get
            Return _address
        End Get
        Set(value As AgOrderResponseAddress)
            _address = value
        End Set
    End Property
End Class

''' <summary>
''' Void status block: the two Booleans default to False when absent, while reason and date are
''' Object, so their runtime types depend on what the serializer produces.
''' </summary>
<DataContract()>
Public Class AgOrderResponseVoid
    Private _request As Boolean
    Private _voided As Boolean
    Private _reason As Object
    Private _date As Object

    <DataMember()>
    Public Property request As Boolean
        Get
            Return _request
        End Get
        Set(value As Boolean)
            _request = value
        End Set
    End Property

    <DataMember()>
    Public Property voided As Boolean
        Get
            Return _voided
        End Get
        Set(value As Boolean)
            _voided = value
        End Set
    End Property

    <DataMember()>
    Public Property reason As Object
        Get
            Return _reason
        End Get
        Set(value As Object)
            _reason = value
        End Set
    End Property

    ''' <summary>
    ''' Brackets escape Date, a Visual Basic keyword, so the property can keep the exact name date
    ''' that the DataMember key needs.
    ''' </summary>
    <DataMember()>
    Public Property [date] As Object
        Get
            Return _date
        End Get
        Set(value As Object)
            _date = value
        End Set
    End Property
End Class

''' <summary>
''' Branch record with ids, names, a main flag and its own nested address; the Integer ids read as 0
''' and the flag as False when the payload leaves them out.
''' </summary>
<DataContract()>
Public Class AgOrderResponseBranch
    Private _agent_id As Integer
    Private _agent As String
    Private _branch_id As Integer
    Private _branch As String
    Private _main As Boolean
    Private _address As AgOrderResponseAddress

    <DataMember()>
    Public Property agent_id As Integer
        Get
            Return _agent_id
        End Get
        Set(value As Integer)
            _agent_id = value
        End Set
    End Property

    <DataMember()>
    Public Property agent As String
        Get
            Return _agent
        End Get
        Set(value As String)
            _agent = value
        End Set
    End Property

    <DataMember()>
    Public Property branch_id As Integer
        Get
            Return _branch_id
        End Get
        Set(value As Integer)
            _branch_id = value
        End Set
    End Property

    <DataMember()>
    Public Property branch As String
        Get
            Return _branch
        End Get
        Set(value As String)
            _branch = value
        End Set
    End Property

    ''' <summary>
    ''' Boolean with no nullable form, so a missing value and an explicit false both read as False.
    ''' </summary>
    <DataMember()>
    Public Property main As Boolean
        Get
            Return _main
        End Get
        Set(value As Boolean)
            _main = value
        End Set
    End Property

    <DataMember()>
    Public Property address As AgOrderResponseAddress
        Get
            Return _address
        End Get
        Set(value As AgOrderResponseAddress)
            _address = value
        End Set
    End Property
End Class

''' <summary>
''' Buyer, AgOrderResponseLender and AgOrderResponseSeller have identical members but are separate
''' types, so a change to one is not carried to the others and each must be edited on its own.
''' </summary>
<DataContract()>
Public Class AgOrderResponseBuyer
    Private _party_id As Integer
    Private _name As String
    Private _lender_clause As String
    Private _address As AgOrderResponseAddress

    ''' <summary>
    ''' Plain Integer, so an absent party id reads as 0 rather than Nothing.
    ''' </summary>
    <DataMember()>
    Public Property party_id As Integer
        Get
            Return _party_id
        End Get
        Set(value As Integer)
            _party_id = value
        End Set
    End Property

    <DataMember()>
    Public Property name As String
        Get
            Return _name
        End Get
        Set(value As String)
            _name = value
        End Set
    End Property

    <DataMember()>
    Public Property lender_clause As String
        Get
            Return _lender_clause
        End Get
        Set(value As String)
            _lender_clause = value
        End Set
    End Property

    ''' <summary>
    ''' Nested address is Nothing when the payload has no address for this party.
    ''' </summary>
    <DataMember()>
    Public Property address As AgOrderResponseAddress
        Get
            Return _address
        End Get
        Set(value As AgOrderResponseAddress)
            _address = value
        End Set
    End Property
End Class

''' <summary>
''' Same member layout as AgOrderResponseBuyer; kept as its own type so the lender slot in
''' AgOrderResponseParties is strongly typed.
''' </summary>
<DataContract()>
Public Class AgOrderResponseLender
    Private _party_id As Integer
    Private _name As String
    Private _lender_clause As String
    Private _address As AgOrderResponseAddress

    <DataMember()>
    Public Property party_id As Integer
        Get
            Return _party_id
        End Get
        Set(value As Integer)
            _party_id = value
        End Set
    End Property

    <DataMember()>
    Public Property name As String
        Get
            Return _name
        End Get
        Set(value As String)
            _name = value
        End Set
    End Property

    <DataMember()>
    Public Property lender_clause As String
        Get
            Return _lender_clause
        End Get
        Set(value As String)
            _lender_clause = value
        End Set
    End Property

    <DataMember()>
    Public Property address As AgOrderResponseAddress
        Get
            Return _address
        End Get
        Set(value As AgOrderResponseAddress)
            _address = value
        End Set
    End Property
End Class

''' <summary>
''' Same member layout as AgOrderResponseBuyer; kept as its own type so the seller slot in
''' AgOrderResponseParties is strongly typed.
''' </summary>
<DataContract()>
Public Class AgOrderResponseSeller
    Private _party_id As Integer
    Private _name As String
    Private _lender_clause As String
    Private _address As AgOrderResponseAddress

    <DataMember()>
    Public Property party_id As Integer
        Get
            Return _party_id
        End Get
        Set(value As Integer)
            _party_id = value
        End Set
    End Property

    <DataMember()>
    Public Property name As String
        Get
            Return _name
        End Get
        Set(value As String)
            _name = value
        End Set
    End Property

    <DataMember()>
    Public Property lender_clause As String
        Get
            Return _lender_clause
        End Get
        Set(value As String)
            _lender_clause = value
        End Set
    End Property

    <DataMember()>
    Public Property address As AgOrderResponseAddress
        Get
            Return _address
        End Get
        Set(value As AgOrderResponseAddress)
            _address = value
        End Set
    End Property
End Class

''' <summary>
''' Container holding one object per named party role; any role missing from the payload stays
''' Nothing, so each must be null-checked before its members are used.
''' </summary>
<DataContract()>
Public Class AgOrderResponseParties
    Private _buyer As AgOrderResponseBuyer
    Private _lender As AgOrderResponseLender
    Private _seller As AgOrderResponseSeller
    Private _additional As Object

    <DataMember()>
    Public Property buyer As AgOrderResponseBuyer
        Get
            Return _buyer
        End Get
        Set(value As AgOrderResponseBuyer)
            _buyer = value
        End Set
    End Property

    <DataMember()>
    Public Property lender As AgOrderResponseLender
        Get
            Return _lender
        End Get
        Set(value As AgOrderResponseLender)
            _lender = value
        End Set
    End Property

    <DataMember()>
    Public Property seller As AgOrderResponseSeller
        Get
            Return _seller
        End Get
        Set(value As AgOrderResponseSeller)
            _seller = value
        End Set
    End Property

    ''' <summary>
    ''' Object rather than a typed list, so whatever the serializer builds for this member is passed
    ''' through untouched and must be inspected at run time.
    ''' </summary>
    <DataMember()>
    Public Property additional As Object
        Get
            Return _additional
        End Get
        Set(value As Object)
            _additional = value
        End Set
    End Property
End Class

''' <summary>
''' Prior-policy block where only amount is strongly typed; number, date and underwriter are Object,
''' so their runtime types depend on the payload.
''' </summary>
<DataContract()>
Public Class AgOrderResponsePriorPolicy
    Private _number As Object
    ''' <summary>
    ''' Integer, unlike the Decimal amounts in the price classes, so it holds only whole values and
    ''' reads as 0 when absent.
    ''' </summary>
    Private _amount As Integer
    Private _date As Object
    Private _underwriter As Object

    <DataMember()>
    Public Property number As Object
        Get
            Return _number
        End Get
        Set(value As Object)
            _number = value
        End Set
    End Property

    <DataMember()>
    Public Property amount As Integer
        Get
            Return _amount
        End Get
        Set(value As Integer)
            _amount = value
        End Set
    End Property

    ''' <summary>
    ''' Escaped with brackets for the same keyword reason as the void date; the Object type leaves
    ''' any parsing of the value to the caller.
    ''' </summary>
    <DataMember()>
    Public Property [date] As Object
        Get
            Return _date
        End Get
        Set(value As Object)
            _date = value
        End Set
    End Property

    <DataMember()>
    Public Property underwriter As Object
        Get
            Return _underwriter
        End Get
        Set(value As Object)
            _underwriter = value
        End Set
    End Property
End Class

''' <summary>
''' Five Decimal amounts; Decimal keeps cents exact, with no binary rounding, when values are added
''' or compared. Each reads as 0 when absent, so a zero cannot be told apart from a missing amount.
''' </summary>
<DataContract()>
Public Class AgOrderResponseNsPrices
    Private _gross As Decimal
    Private _discount As Decimal
    Private _net As Decimal
    Private _retained As Decimal
    Private _remittance As Decimal

    ''' <summary>
    ''' gross, discount, net, retained and remittance are stored exactly as received; no member here
    ''' is derived from the others, so any relation between them is not checked in this class.
    ''' </summary>
    <DataMember()>
    Public Property gross As Decimal
        Get
            Return _gross
        End Get
        Set(value As Decimal)
            _gross = value
        End Set
    End Property

    <DataMember()>
    Public Property discount As Decimal
        Get
            Return _discount
        End Get
        Set(value As Decimal)
            _discount = value
        End Set
    End Property

    <DataMember()>
    Public Property net As Decimal
        Get
            Return _net
        End Get
        Set(value As Decimal)
            _net = value
        End Set
    End Property

    <DataMember()>
    Public Property retained As Decimal
        Get
            Return _retained
        End Get
        Set(value As Decimal)
            _retained = value
        End Set
    End Property

    <DataMember()>
    Public Property remittance As Decimal
        Get
            Return _remittance
        End Get
        Set(value As Decimal)
            _remittance = value
        End Set
    End Property
End Class

''' <summary>
''' Identical in layout to AgOrderResponseNsPrices but a separate type, so both must be edited
''' together if the price fields change.
''' </summary>
<DataContract()>
Public Class AgOrderResponseTpsPrices
    Private _gross As Decimal
    Private _discount As Decimal
    Private _net As Decimal
    Private _retained As Decimal
    Private _remittance As Decimal

    ''' <summary>
    ''' Like the other price class, each amount is set only from the payload and defaults to 0.
    ''' </summary>
    <DataMember()>
    Public Property gross As Decimal
        Get
            Return _gross
        End Get
        Set(value As Decimal)
            _gross = value
        End Set
    End Property

    <DataMember()>
    Public Property discount As Decimal
        Get
            Return _discount
        End Get
        Set(value As Decimal)
            _discount = value
        End Set
    End Property

    <DataMember()>
    Public Property net As Decimal
        Get
            Return _net
        End Get
        Set(value As Decimal)
            _net = value
        End Set
    End Property

    <DataMember()>
    Public Property retained As Decimal
        Get
            Return _retained
        End Get
        Set(value As Decimal)
            _retained = value
        End Set
    End Property

    <DataMember()>
    Public Property remittance As Decimal
        Get
            Return _remittance
        End Get
        Set(value As Decimal)
            _remittance = value
        End Set
    End Property
End Class

''' <summary>
''' PDF status block: request, content and created are Booleans that read as False when absent, the
''' two URL members are Object, and the template names are strings.
''' </summary>
<DataContract()>
Public Class AgOrderResponsePdf
    Private _request As Boolean
    Private _content As Boolean
    Private _created As Boolean
    Private _ns_url As Object
    Private _gdrive_url As Object
    Private _template As String
    Private _template_type As String

    <DataMember()>
    Public Property request As Boolean
        Get
            Return _request
        End Get
        Set(value As Boolean)
            _request = value
        End Set
    End Property

    <DataMember()>
    Public Property content As Boolean
        Get
            Return _content
        End Get
        Set(value As Boolean)
            _content = value
        End Set
    End Property

    <DataMember()>
    Public Property created As Boolean
        Get
            Return _created
        End Get
        Set(value As Boolean)
            _created = value
        End Set
    End Property

    ''' <summary>
    ''' Object-typed, so the URL may arrive as a string or be Nothing; callers should check the type
    ''' before using it as text.
    ''' </summary>
    <DataMember()>
    Public Property ns_url As Object
        Get
            Return _ns_url
        End Get
        Set(value As Object)
            _ns_url = value
        End Set
    End Property

    ''' <summary>
    ''' Same Object typing and the same caution as ns_url: check for Nothing and for a string before
    ''' use.
    ''' </summary>
    <DataMember()>
    Public Property gdrive_url As Object
        Get
            Return _gdrive_url
        End Get
        Set(value As Object)
            _gdrive_url = value
        End Set
    End Property

    ''' <summary>
    ''' Plain strings that stay Nothing when the payload omits them; check before comparing or
    ''' formatting.
    ''' </summary>
    <DataMember()>
    Public Property template As String
        Get
            Return _template
        End Get
        Set(value As String)
            _template = value
        End Set
    End Property

    <DataMember()>
    Public Property template_type As String
        Get
            Return _template_type
        End Get
        Set(value As String)
            _template_type = value
        End Set
    End Property
End Class
