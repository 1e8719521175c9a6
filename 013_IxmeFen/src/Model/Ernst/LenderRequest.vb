' Defines the XML shape of a lender fee-quote request for XmlSerializer. The root LenderRequest
' element is in no namespace and holds Version, an Options list of the shared OptionsOption type,
' a Property element, LenderAttorney and an optional LenderRequested. The properties only store
' their backing fields. What reaches the XML depends on the attributes, on which values are
' Nothing, and on the Specified flag.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace Model.Ernst

    ''' <summary>
    ''' Lender fee-quote request. Unlike the appraisal and credit requests, it has no ProviderID
    ''' element. Version is always written, but LenderRequested is written only while
    ''' LenderRequestedSpecified is True.
    ''' </summary>
    <GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     SerializableAttribute(),  _
     DebuggerStepThroughAttribute(),  _
     DesignerCategoryAttribute("code"),  _
     XmlTypeAttribute(AnonymousType:=true),  _
     XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
    Public Class LenderRequest

        ''' <summary>
        ''' This is set to 1 at construction, so a deserialized document without a Version element
        ''' keeps 1.
        ''' </summary>
        Private versionField As Decimal = 1D

        Private optionsField() As OptionsOption

        Private propertyField As LenderRequestProperty

        ''' <summary>
        ''' Plain text passed through unchanged; Nothing omits the element.
        ''' </summary>
        Private lenderAttorneyField As String

        Private lenderRequestedField As Boolean

        Private lenderRequestedFieldSpecified As Boolean

        Public Property Version() As Decimal
            Get
                Return Me.versionField
            End Get
            Set
                Me.versionField = value
            End Set
        End Property

        ''' <summary>
        ''' This uses the same wrapper-and-Option layout as CreditRequest, and a Nothing array
        ''' leaves out the Options element.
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

        ''' <summary>
        ''' Brackets are needed because Property is a keyword, and the XML element is still named
        ''' Property.
        ''' </summary>
        Public Property [Property]() As LenderRequestProperty
            Get
                Return Me.propertyField
            End Get
            Set
                Me.propertyField = value
            End Set
        End Property

        Public Property LenderAttorney() As String
            Get
                Return Me.lenderAttorneyField
            End Get
            Set
                Me.lenderAttorneyField = value
            End Set
        End Property

        Public Property LenderRequested() As Boolean
            Get
                Return Me.lenderRequestedField
            End Get
            Set
                Me.lenderRequestedField = value
            End Set
        End Property

        ''' <summary>
        ''' The flag is not serialized itself. XmlSerializer matches it to LenderRequested by name
        ''' and sets it True when reading finds that element, so a False value read in stays
        ''' distinguishable from an absent one.
        ''' </summary>
        <XmlIgnoreAttribute()>  _
        Public Property LenderRequestedSpecified() As Boolean
            Get
                Return Me.lenderRequestedFieldSpecified
            End Get
            Set
                Me.lenderRequestedFieldSpecified = value
            End Set
        End Property
    End Class

End Namespace
