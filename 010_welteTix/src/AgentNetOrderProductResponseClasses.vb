''' <summary>
''' Describes, as data contracts, a product record received in a response. The branch and the buyer
''' carry nested addresses, and separate classes hold the two price sets, the prior policy, the PDF
''' state and the void state. Unlike the posting classes, most numbers here are Nullable, so a null
''' or missing key reads as Nothing instead of 0. Fields whose shape is not fixed are typed Object.
''' Each wire key equals the property name, because no DataMember sets a Name.
''' </summary>
<System.Runtime.Serialization.DataContract()>
Public Class AgOrderProductResponseAddress
    <System.Runtime.Serialization.DataMember()>
    Public Property addressee As String
    <System.Runtime.Serialization.DataMember()>
    Public Property address_1 As String
    <System.Runtime.Serialization.DataMember()>
    Public Property address_2 As String
    <System.Runtime.Serialization.DataMember()>
    Public Property city As String
    <System.Runtime.Serialization.DataMember()>
    Public Property zip As String
    ''' <summary>
    ''' county_id is Object while state_id is Nullable(Of Integer), so code that reads county_id has
    ''' to check its runtime type before treating it as a number.
    ''' </summary>
    <System.Runtime.Serialization.DataMember()>
    Public Property county_id As Object
    <System.Runtime.Serialization.DataMember()>
    Public Property county As String
    <System.Runtime.Serialization.DataMember()>
    Public Property state_id As Nullable(Of Integer)
    <System.Runtime.Serialization.DataMember()>
    Public Property state As String
    <System.Runtime.Serialization.DataMember()>
    Public Property county_fips As String
    <System.Runtime.Serialization.DataMember()>
    Public Property state_fips As String
    <System.Runtime.Serialization.DataMember()>
    Public Property state_abbreviation As String
End Class
<System.Runtime.Serialization.DataContract()>
Public Class AgOrderProductResponseBranch
    <System.Runtime.Serialization.DataMember()>
    Public Property agent_id As Nullable(Of Integer)
    <System.Runtime.Serialization.DataMember()>
    Public Property agent As String
    <System.Runtime.Serialization.DataMember()>
    Public Property branch_id As Nullable(Of Integer)
    <System.Runtime.Serialization.DataMember()>
    Public Property branch As String
    ''' <summary>
    ''' main is a plain Boolean, so a missing key leaves it False, which cannot be told apart from
    ''' an explicit false.
    ''' </summary>
    <System.Runtime.Serialization.DataMember()>
    Public Property main As Boolean
    <System.Runtime.Serialization.DataMember()>
    Public Property address As AgOrderProductResponseAddress
End Class
<System.Runtime.Serialization.DataContract()>
Public Class AgOrderProductResponseBuyer
    <System.Runtime.Serialization.DataMember()>
    Public Property party_id As Nullable(Of Integer)
    <System.Runtime.Serialization.DataMember()>
    Public Property name As String
    <System.Runtime.Serialization.DataMember()>
    Public Property lender_clause As String
    <System.Runtime.Serialization.DataMember()>
    Public Property address As AgOrderProductResponseAddress
End Class

<System.Runtime.Serialization.DataContract()>
Public Class AgOrderProductResponseParties
    <System.Runtime.Serialization.DataMember()>
    Public Property buyer As AgOrderProductResponseBuyer
    ''' <summary>
    ''' Lender and seller stay untyped here, whereas buyer is bound to AgOrderProductResponseBuyer,
    ''' so reading their fields needs a cast or a separate parse of whatever the serializer
    ''' produced.
    ''' </summary>
    <System.Runtime.Serialization.DataMember()>
    Public Property lender As Object
    <System.Runtime.Serialization.DataMember()>
    Public Property seller As Object
    <System.Runtime.Serialization.DataMember()>
    Public Property additional As Object
End Class
<System.Runtime.Serialization.DataContract()>
Public Class AgOrderProductResponsePriorPolicy
    <System.Runtime.Serialization.DataMember()>
    Public Property number As Object
    <System.Runtime.Serialization.DataMember()>
    Public Property amount As Nullable(Of Integer)
    ''' <summary>
    ''' The brackets escape the Visual Basic keyword Date, so the member name, and with it the wire
    ''' key, is plain date. number, date and underwriter are Object, which leaves amount as the only
    ''' member with a fixed type.
    ''' </summary>
    <System.Runtime.Serialization.DataMember()>
    Public Property [date] As Object
    <System.Runtime.Serialization.DataMember()>
    Public Property underwriter As Object
End Class
''' <summary>
''' Has the same five nullable members as AgOrderProductResponseTpsPrices, each Nothing when the
''' response sends null. The two classes are distinct types, so a value of one cannot be assigned to
''' the other without copying each field.
''' </summary>
<System.Runtime.Serialization.DataContract()>
Public Class AgOrderProductResponseNsPrices
    <System.Runtime.Serialization.DataMember()>
    Public Property gross As Nullable(Of Decimal)
    <System.Runtime.Serialization.DataMember()>
    Public Property discount As Nullable(Of Decimal)
    <System.Runtime.Serialization.DataMember()>
    Public Property net As Nullable(Of Decimal)
    <System.Runtime.Serialization.DataMember()>
    Public Property retained As Nullable(Of Decimal)
    <System.Runtime.Serialization.DataMember()>
    Public Property remittance As Nullable(Of Decimal)
End Class
<System.Runtime.Serialization.DataContract()>
Public Class AgOrderProductResponseTpsPrices
    <System.Runtime.Serialization.DataMember()>
    Public Property gross As Nullable(Of Decimal)
    <System.Runtime.Serialization.DataMember()>
    Public Property discount As Nullable(Of Decimal)
    <System.Runtime.Serialization.DataMember()>
    Public Property net As Nullable(Of Decimal)
    <System.Runtime.Serialization.DataMember()>
    Public Property retained As Nullable(Of Decimal)
    <System.Runtime.Serialization.DataMember()>
    Public Property remittance As Nullable(Of Decimal)
End Class
''' <summary>
''' Holds PDF status: request, content and created are non-nullable Booleans that default to False.
''' The two URL members are Object and may be Nothing, and template and template_type are free text.
''' </summary>
<System.Runtime.Serialization.DataContract()>
Public Class AgOrderProductResponsePdf

    <System.Runtime.Serialization.DataMember()>
    Public Property request As Boolean
    <System.Runtime.Serialization.DataMember()>
    Public Property content As Boolean
    <System.Runtime.Serialization.DataMember()>
    Public Property created As Boolean
    <System.Runtime.Serialization.DataMember()>
    Public Property ns_url As Object
    <System.Runtime.Serialization.DataMember()>
    Public Property gdrive_url As Object
    <System.Runtime.Serialization.DataMember()>
    Public Property template As String
    <System.Runtime.Serialization.DataMember()>
    Public Property template_type As String
End Class
''' <summary>
''' Holds void state: request and voided are Booleans, but reason and date are Object. The date is
''' therefore not parsed into a DateTime here, and whoever reads it has to convert it.
''' </summary>
<System.Runtime.Serialization.DataContract()>
Public Class AgOrderProductResponseVoid

    <System.Runtime.Serialization.DataMember()>
    Public Property request As Boolean
    <System.Runtime.Serialization.DataMember()>
    Public Property voided As Boolean
    <System.Runtime.Serialization.DataMember()>
    Public Property reason As Object
    <System.Runtime.Serialization.DataMember()>
    Public Property [date] As Object
End Class
