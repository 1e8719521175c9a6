' Defines two plain data classes, TitleRequest and Block6Request, that map one-to-one onto XML
' when passed through System.Xml.Serialization.XmlSerializer; each is a root element with no
' namespace. Every property reads or writes its private backing field with no validation or side
' effects, so whatever a caller assigns is exactly what gets written. Callers fill an instance and
' then serialize it. On reading, the serializer builds the instance through the implicit
' parameterless constructor and assigns the properties from the elements it finds. On
' TitleRequest, two XmlIgnore flags decide whether their Boolean partners appear in the output at
' all.
Imports System.Xml.Serialization

Namespace CC.Models


    ''' <summary>
    ''' The root is written as a TitleRequest element in no namespace, and IsNullable False means a
    ''' Nothing root is not emitted as an xsi:nil element. Serializable lets runtime formatters
    ''' persist the fields, and DebuggerStepThrough makes the debugger step over these accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>
    Public Class TitleRequest

        ''' <summary>
        ''' Starts at 2, so a new request carries version 2 unless changed. As a non-nullable
        ''' Decimal with no default-value attribute, it is always written, for example as
        ''' &lt;Version&gt;2&lt;/Version&gt;, even when untouched.
        ''' </summary>
        Private versionField As Decimal = 2

        ''' <summary>
        ''' A String field left as Nothing is omitted from the XML entirely, while an empty string
        ''' still produces an empty element; the same holds for every String field in both classes.
        ''' </summary>
        Private titleServiceField As String

        ''' <summary>
        ''' Nothing leaves out the whole Options wrapper, whereas an array of length zero still
        ''' writes an empty Options element.
        ''' </summary>
        Private optionsField() As OptionsOption

        Private providerIDField As String

        Private officeIDField As String

        Private underwriterIDField As String

        ''' <summary>
        ''' Held as text, so no numeric or range check happens here; a value such as "2" is written
        ''' exactly as given.
        ''' </summary>
        Private numberOfSubordinationsField As String

        Private propertyField As TitleRequestProperty

        Private policyTypeField As TitleRequestPolicyType

        ''' <summary>
        ''' On its own, a Boolean False cannot be told apart from "not set", so this value is
        ''' written only when useCommonEndorsementsFieldSpecified is True.
        ''' </summary>
        Private useCommonEndorsementsField As Boolean

        ''' <summary>
        ''' Defaults to False, so setting UseCommonEndorsements alone leaves it out of the XML. To
        ''' emit &lt;UseCommonEndorsements&gt;true&lt;/UseCommonEndorsements&gt;, a caller must set
        ''' both the value and UseCommonEndorsementsSpecified to True.
        ''' </summary>
        Private useCommonEndorsementsFieldSpecified As Boolean

        Private useSimultaneousRatesField As Boolean

        ''' <summary>
        ''' Works like the flag above: UseSimultaneousRates appears in the output only while this is
        ''' True, and the serializer sets it to True when reading XML that contains the element.
        ''' </summary>
        Private useSimultaneousRatesFieldSpecified As Boolean

        Private itemizedSettlementFeesField As TitleRequestItemizedSettlementFees

        ''' <summary>
        ''' The lender's and owner's policies share the TitlePolicy type but are written under their
        ''' own property names; either one left as Nothing is simply absent.
        ''' </summary>
        Private lendersPolicyField As TitlePolicy

        Private ownersPolicyField As TitlePolicy

        ''' <summary>
        ''' Nothing omits the Endorsements wrapper, so an absent array and an array whose entries
        ''' are all Nothing both yield no Endorsement elements.
        ''' </summary>
        Private endorsementsField() As TitleRequestEndorsement

        Public Property Version() As Decimal
            Get
                Return Me.versionField
            End Get
            Set
                ' Any Decimal is accepted without a range check; setting 2.1 writes
                ' <Version>2.1</Version>.
                Me.versionField = value
            End Set
        End Property

        Public Property TitleService() As String
            Get
                Return Me.titleServiceField
            End Get
            Set
                Me.titleServiceField = value
            End Set
        End Property

        ''' <summary>
        ''' Serialized as an Options wrapper holding one Option element per entry. With IsNullable
        ''' False, Nothing entries are not written as xsi:nil elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("Option", IsNullable:=False)>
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

        Public Property OfficeID() As String
            Get
                Return Me.officeIDField
            End Get
            Set
                Me.officeIDField = value
            End Set
        End Property

        Public Property UnderwriterID() As String
            Get
                Return Me.underwriterIDField
            End Get
            Set
                Me.underwriterIDField = value
            End Set
        End Property

        Public Property NumberOfSubordinations() As String
            Get
                Return Me.numberOfSubordinationsField
            End Get
            Set
                Me.numberOfSubordinationsField = value
            End Set
        End Property

        ''' <summary>
        ''' The brackets escape the Visual Basic keyword Property; the XML element is still named
        ''' Property.
        ''' </summary>
        Public Property [Property]() As TitleRequestProperty
            Get
                Return Me.propertyField
            End Get
            Set
                Me.propertyField = value
            End Set
        End Property

        Public Property PolicyType() As TitleRequestPolicyType
            Get
                Return Me.policyTypeField
            End Get
            Set
                Me.policyTypeField = value
            End Set
        End Property

        Public Property UseCommonEndorsements() As Boolean
            Get
                Return Me.useCommonEndorsementsField
            End Get
            Set
                Me.useCommonEndorsementsField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps this flag itself out of the XML. The serializer finds it through the
        ''' member-name-plus-Specified convention, uses it to decide whether UseCommonEndorsements
        ''' is written, and sets it to True on reading when that element is present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property UseCommonEndorsementsSpecified() As Boolean
            Get
                Return Me.useCommonEndorsementsFieldSpecified
            End Get
            Set
                Me.useCommonEndorsementsFieldSpecified = value
            End Set
        End Property

        Public Property UseSimultaneousRates() As Boolean
            Get
                Return Me.useSimultaneousRatesField
            End Get
            Set
                Me.useSimultaneousRatesField = value
            End Set
        End Property

        ''' <summary>
        ''' Must be set to True together with UseSimultaneousRates for that value to be serialized;
        ''' leaving it False drops the element even if the value is True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property UseSimultaneousRatesSpecified() As Boolean
            Get
                Return Me.useSimultaneousRatesFieldSpecified
            End Get
            Set
                Me.useSimultaneousRatesFieldSpecified = value
            End Set
        End Property

        Public Property ItemizedSettlementFees() As TitleRequestItemizedSettlementFees
            Get
                Return Me.itemizedSettlementFeesField
            End Get
            Set
                Me.itemizedSettlementFeesField = value
            End Set
        End Property

        Public Property LendersPolicy() As TitlePolicy
            Get
                Return Me.lendersPolicyField
            End Get
            Set
                Me.lendersPolicyField = value
            End Set
        End Property

        Public Property OwnersPolicy() As TitlePolicy
            Get
                Return Me.ownersPolicyField
            End Get
            Set
                Me.ownersPolicyField = value
            End Set
        End Property

        ''' <summary>
        ''' Each array entry becomes an Endorsement element inside an Endorsements wrapper, written
        ''' in array order.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("Endorsement", IsNullable:=False)>
        Public Property Endorsements() As TitleRequestEndorsement()
            Get
                Return Me.endorsementsField
            End Get
            Set
                Me.endorsementsField = value
            End Set
        End Property
    End Class





    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>
    Partial Public Class Block6Request

        ''' <summary>
        ''' Starts at 1, unlike TitleRequest's 2, so the two roots carry different default versions
        ''' unless a caller sets one. Like the other Version field, it is always written.
        ''' </summary>
        Private versionField As Decimal = 1

        ''' <summary>
        ''' Has the same shape as TitleRequest's Options: an Options wrapper with Option children,
        ''' omitted when Nothing.
        ''' </summary>
        Private optionsField() As OptionsOption

        Private propertyField As Block6RequestProperty

        ''' <summary>
        ''' This and the other Block6Service fields have no Specified partners, because reference
        ''' values can signal absence by being Nothing. Only the fields a caller sets appear in the
        ''' XML, each named after its property.
        ''' </summary>
        Private standardField As Block6Service

        Private pestField As Block6Service

        Private waterField As Block6Service

        Private septicField As Block6Service

        Private wellField As Block6Service

        Private smokeField As Block6Service

        Private radonField As Block6Service

        Private roofField As Block6Service

        Private structuralField As Block6Service

        Private surveyField As Block6Service

        ''' <summary>
        ''' Mold, Asbestos, Lead and Drywall use their own types instead of Block6Service, so their
        ''' elements follow those types' shapes; they are still omitted when Nothing.
        ''' </summary>
        Private moldField As Block6RequestMold

        Private manufacturedHousingField As Block6Service

        Private asbestosField As Block6RequestAsbestos

        Private leadField As Block6RequestLead

        Private drywallField As Block6RequestDrywall

        Private naturalHazardDisclosureField As Block6Service

        Private geoTechnicalEngineeringField As Block6Service

        Private foundationField As Block6Service

        Private electricalField As Block6Service

        Private plumbingField As Block6Service

        Private heatingCoolingField As Block6Service

        Private environmentalInspectionField As Block6Service

        '''<remarks/>
        Public Property Version() As Decimal
            Get
                Return Me.versionField
            End Get
            Set
                Me.versionField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("Option", IsNullable:=False)>
        Public Property Options() As OptionsOption()
            Get
                Return Me.optionsField
            End Get
            Set
                Me.optionsField = value
            End Set
        End Property

        '''<remarks/>
        Public Property [Property]() As Block6RequestProperty
            Get
                ' Returns the stored reference as is; the element name is Property despite the
                ' bracketed identifier.
                Return Me.propertyField
            End Get
            Set
                Me.propertyField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Standard() As Block6Service
            Get
                ' Standard is read and written the same way as every other Block6Service property,
                ' with no defaulting, so a fresh request returns Nothing here until assigned.
                Return Me.standardField
            End Get
            Set
                Me.standardField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Pest() As Block6Service
            Get
                Return Me.pestField
            End Get
            Set
                Me.pestField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Water() As Block6Service
            Get
                Return Me.waterField
            End Get
            Set
                Me.waterField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Septic() As Block6Service
            Get
                Return Me.septicField
            End Get
            Set
                Me.septicField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Well() As Block6Service
            Get
                Return Me.wellField
            End Get
            Set
                Me.wellField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Smoke() As Block6Service
            Get
                Return Me.smokeField
            End Get
            Set
                Me.smokeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Radon() As Block6Service
            Get
                Return Me.radonField
            End Get
            Set
                Me.radonField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Roof() As Block6Service
            Get
                Return Me.roofField
            End Get
            Set
                Me.roofField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Structural() As Block6Service
            Get
                Return Me.structuralField
            End Get
            Set
                Me.structuralField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Survey() As Block6Service
            Get
                Return Me.surveyField
            End Get
            Set
                Me.surveyField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Mold() As Block6RequestMold
            Get
                Return Me.moldField
            End Get
            Set
                Me.moldField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ManufacturedHousing() As Block6Service
            Get
                ' ManufacturedHousing uses Block6Service even though it sits among the specially
                ' typed fields, so it serializes with the same shape as Pest or Roof.
                Return Me.manufacturedHousingField
            End Get
            Set
                Me.manufacturedHousingField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Asbestos() As Block6RequestAsbestos
            Get
                Return Me.asbestosField
            End Get
            Set
                Me.asbestosField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Lead() As Block6RequestLead
            Get
                Return Me.leadField
            End Get
            Set
                Me.leadField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Drywall() As Block6RequestDrywall
            Get
                Return Me.drywallField
            End Get
            Set
                Me.drywallField = value
            End Set
        End Property

        '''<remarks/>
        Public Property NaturalHazardDisclosure() As Block6Service
            Get
                Return Me.naturalHazardDisclosureField
            End Get
            Set
                Me.naturalHazardDisclosureField = value
            End Set
        End Property

        '''<remarks/>
        Public Property GeoTechnicalEngineering() As Block6Service
            Get
                Return Me.geoTechnicalEngineeringField
            End Get
            Set
                Me.geoTechnicalEngineeringField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Foundation() As Block6Service
            Get
                Return Me.foundationField
            End Get
            Set
                Me.foundationField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Electrical() As Block6Service
            Get
                Return Me.electricalField
            End Get
            Set
                Me.electricalField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Plumbing() As Block6Service
            Get
                Return Me.plumbingField
            End Get
            Set
                Me.plumbingField = value
            End Set
        End Property

        '''<remarks/>
        Public Property HeatingCooling() As Block6Service
            Get
                Return Me.heatingCoolingField
            End Get
            Set
                Me.heatingCoolingField = value
            End Set
        End Property

        '''<remarks/>
        Public Property EnvironmentalInspection() As Block6Service
            Get
                Return Me.environmentalInspectionField
            End Get
            Set
                ' Like every setter in this class, it stores the value without any check, so
                ' assigning Nothing removes the EnvironmentalInspection element from the next
                ' serialization.
                Me.environmentalInspectionField = value
            End Set
        End Property

    End Class

End Namespace
