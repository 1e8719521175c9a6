' Defines the XML shape of a credit fee-quote request for XmlSerializer. The root CreditRequest
' element is in no namespace and holds Version, an Options list, ProviderID, a Property element
' and two optional values. Each public property only stores and returns its backing field, so
' every serialization rule comes from the attributes and the Specified naming pattern. Callers
' build the object and set its values. For each optional value they also set the matching
' Specified flag before serializing.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace Model.Ernst

    ''' <summary>
    ''' Credit fee-quote request. Version starts at 1 and is always written. CreditRequested and
    ''' RequestType reach the XML only when their Specified flags are True, so setting just the
    ''' value leaves the element out.
    ''' </summary>
    <GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     SerializableAttribute(),  _
     DebuggerStepThroughAttribute(),  _
     DesignerCategoryAttribute("code"),  _
     XmlTypeAttribute(AnonymousType:=true),  _
     XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
    Public Class CreditRequest

        ''' <summary>
        ''' The initializer runs when XmlSerializer constructs the object, so an incoming document
        ''' with no Version element still reads back as 1.
        ''' </summary>
        Private versionField As Decimal = 1D

        Private optionsField() As OptionsOption

        Private providerIDField As String

        Private propertyField As CreditRequestProperty

        Private creditRequestedField As Boolean

        Private creditRequestedFieldSpecified As Boolean

        Private requestTypeField As CreditRequestRequestType

        Private requestTypeFieldSpecified As Boolean

        Public Property Version() As Decimal
            Get
                Return Me.versionField
            End Get
            Set
                Me.versionField = value
            End Set
        End Property

        ''' <summary>
        ''' Options is written as a wrapper element holding one Option child per array entry, and a
        ''' Nothing array leaves out the wrapper. The getter hands back the same array it stored, so
        ''' editing that array changes this request.
        ''' </summary>
        <XmlArrayItemAttribute("Option", IsNullable:=false)>  _
        Public Property Options() As OptionsOption()
            Get
                Return Me.optionsField
            End Get
            Set
                Me.optionsField = value
            End Set
        End Property

        Public Property ProviderID() As String
            Get
                Return Me.providerIDField
            End Get
            Set
                Me.providerIDField = value
            End Set
        End Property

        ''' <summary>
        ''' Brackets escape the Visual Basic keyword, and the XML element is still named Property.
        ''' </summary>
        Public Property [Property]() As CreditRequestProperty
            Get
                Return Me.propertyField
            End Get
            Set
                Me.propertyField = value
            End Set
        End Property

        Public Property CreditRequested() As Boolean
            Get
                Return Me.creditRequestedField
            End Get
            Set
                Me.creditRequestedField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag out of the XML. XmlSerializer pairs it with CreditRequested by
        ''' name and sets it True when reading finds that element, so an explicit False in the input
        ''' can be told apart from a missing one.
        ''' </summary>
        <XmlIgnoreAttribute()>  _
        Public Property CreditRequestedSpecified() As Boolean
            Get
                Return Me.creditRequestedFieldSpecified
            End Get
            Set
                Me.creditRequestedFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Unrecognized RequestType text in incoming XML fails deserialization. While
        ''' RequestTypeSpecified is False, the property holds the enum's default member.
        ''' </summary>
        Public Property RequestType() As CreditRequestRequestType
            Get
                Return Me.requestTypeField
            End Get
            Set
                Me.requestTypeField = value
            End Set
        End Property

        <XmlIgnoreAttribute()>  _
        Public Property RequestTypeSpecified() As Boolean
            Get
                Return Me.requestTypeFieldSpecified
            End Get
            Set
                Me.requestTypeFieldSpecified = value
            End Set
        End Property
    End Class

End Namespace
