' Holds one reply as an XmlSerializer data class. The serializer builds an instance through the
' implicit parameterless constructor, then fills each public property through its setter, matching
' child element names to property names because no member carries an element attribute. Every
' property is a plain pass-through to its private field with no checks, so what the XML held, or
' what a caller assigned, is exactly what is read back. Serializing walks the same properties, and
' any member left Nothing produces no element. DebuggerStepThrough makes the debugger step over
' all these accessors.
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports welteTix.CC.Models

Namespace Model.Response
<Serializable()>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")>
<DebuggerStepThroughAttribute()>
<DesignerCategoryAttribute("code")>
<XmlTypeAttribute(AnonymousType:=True)>
<XmlRootAttribute(Namespace:="", IsNullable:=False)>
Partial Public Class Block6Response

    ''' <summary>
    ''' Root element with no namespace, holding one Block6Service per inspection kind. Each kind is
    ''' a separate optional child element, so any of these members is Nothing when the reply leaves
    ''' that kind out. Callers must test each one before reading it.
    ''' </summary>
    Private transactionIDField As String

    ''' <summary>
    ''' Standard is an ordinary sibling of the other kinds. Nothing here makes it a default or a
    ''' fallback for the others.
    ''' </summary>
    Private standardField As Block6Service

    ''' <summary>
    ''' Pest and every kind after it follow Standard's pattern: the field is reached only through
    ''' the property of the same name, and that name is also the element name in the reply.
    ''' </summary>
    Private pestField As Block6Service

    Private waterField As Block6Service

    Private septicField As Block6Service

    Private wellField As Block6Service

    Private smokeField As Block6Service

    Private radonField As Block6Service

    Private roofField As Block6Service

    Private structuralField As Block6Service

    Private surveyField As Block6Service

    Private moldField As Block6Service

    Private manufacturedHousingField As Block6Service

    Private asbestosField As Block6Service

    Private leadField As Block6Service

    Private drywallField As Block6Service

    ''' <summary>
    ''' The element must be spelled NaturalHazardDisclosure with this exact casing, since XML names
    ''' are case-sensitive and an element differing only in case leaves this field Nothing.
    ''' </summary>
    Private naturalHazardDisclosureField As Block6Service

    ''' <summary>
    ''' The capital T in GeoTechnicalEngineering is part of the element name, so the same case rule
    ''' applies here.
    ''' </summary>
    Private geoTechnicalEngineeringField As Block6Service

    Private foundationField As Block6Service

    Private electricalField As Block6Service

    Private plumbingField As Block6Service

    Private heatingCoolingField As Block6Service

    ''' <summary>
    ''' Adding a kind means adding a field and a property whose name matches the element the service
    ''' sends. XmlSerializer skips an unmatched element when reading, so a misnamed property just
    ''' stays Nothing.
    ''' </summary>
    Private environmentalInspectionField As Block6Service

    ''' <summary>
    ''' Audit and Error sit beside the service members. Nothing here makes them exclusive, so an
    ''' Error may arrive alongside partly filled services.
    ''' </summary>
    Private auditField As Audit

    ''' <summary>
    ''' The brackets around Error exist only because Error is a Visual Basic keyword. They do not
    ''' reach the XML, where the element is still named Error.
    ''' </summary>
    Private errorField As [Error]

    '''<remarks/>
    Public Property TransactionID() As String
        Get
            ' This is Nothing when the reply has no TransactionID element. An empty element yields
            ' an empty string instead, so a presence check must test for both.
            Return Me.transactionIDField
        End Get
        Set(ByVal value As String)
            ' XmlSerializer maps only public properties that can be both read and written.
            ' Removing this setter, or any other one here, would silently drop that element from
            ' both reading and writing.
            Me.transactionIDField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Standard() As Block6Service
        Get
            ' Nothing means the reply had no Standard element. An empty Standard element still
            ' yields an instance, whose own members keep their default values.
            Return Me.standardField
        End Get
        Set(ByVal value As Block6Service)
            ' Assigning Nothing leaves Standard out of serialized output. Assigning an instance
            ' always emits the element, even when all its members are empty.
            Me.standardField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Pest() As Block6Service
        Get
            ' The same presence rule as Standard holds here and for every other service member
            ' below.
            Return Me.pestField
        End Get
        Set(ByVal value As Block6Service)
            Me.pestField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Water() As Block6Service
        Get
            Return Me.waterField
        End Get
        Set(ByVal value As Block6Service)
            Me.waterField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Septic() As Block6Service
        Get
            Return Me.septicField
        End Get
        Set(ByVal value As Block6Service)
            Me.septicField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Well() As Block6Service
        Get
            Return Me.wellField
        End Get
        Set(ByVal value As Block6Service)
            Me.wellField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Smoke() As Block6Service
        Get
            Return Me.smokeField
        End Get
        Set(ByVal value As Block6Service)
            Me.smokeField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Radon() As Block6Service
        Get
            Return Me.radonField
        End Get
        Set(ByVal value As Block6Service)
            Me.radonField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Roof() As Block6Service
        Get
            Return Me.roofField
        End Get
        Set(ByVal value As Block6Service)
            Me.roofField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Structural() As Block6Service
        Get
            Return Me.structuralField
        End Get
        Set(ByVal value As Block6Service)
            Me.structuralField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Survey() As Block6Service
        Get
            Return Me.surveyField
        End Get
        Set(ByVal value As Block6Service)
            Me.surveyField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Mold() As Block6Service
        Get
            Return Me.moldField
        End Get
        Set(ByVal value As Block6Service)
            Me.moldField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ManufacturedHousing() As Block6Service
        Get
            ' ManufacturedHousing is read from one element with that combined name; no separate
            ' member exists for either word.
            Return Me.manufacturedHousingField
        End Get
        Set(ByVal value As Block6Service)
            Me.manufacturedHousingField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Asbestos() As Block6Service
        Get
            Return Me.asbestosField
        End Get
        Set(ByVal value As Block6Service)
            Me.asbestosField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Lead() As Block6Service
        Get
            Return Me.leadField
        End Get
        Set(ByVal value As Block6Service)
            Me.leadField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Drywall() As Block6Service
        Get
            Return Me.drywallField
        End Get
        Set(ByVal value As Block6Service)
            Me.drywallField = value
        End Set
    End Property

    '''<remarks/>
    Public Property NaturalHazardDisclosure() As Block6Service
        Get
            Return Me.naturalHazardDisclosureField
        End Get
        Set(ByVal value As Block6Service)
            Me.naturalHazardDisclosureField = value
        End Set
    End Property

    '''<remarks/>
    Public Property GeoTechnicalEngineering() As Block6Service
        Get
            Return Me.geoTechnicalEngineeringField
        End Get
        Set(ByVal value As Block6Service)
            Me.geoTechnicalEngineeringField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Foundation() As Block6Service
        Get
            Return Me.foundationField
        End Get
        Set(ByVal value As Block6Service)
            Me.foundationField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Electrical() As Block6Service
        Get
            Return Me.electricalField
        End Get
        Set(ByVal value As Block6Service)
            Me.electricalField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Plumbing() As Block6Service
        Get
            Return Me.plumbingField
        End Get
        Set(ByVal value As Block6Service)
            Me.plumbingField = value
        End Set
    End Property

    '''<remarks/>
    Public Property HeatingCooling() As Block6Service
        Get
            Return Me.heatingCoolingField
        End Get
        Set(ByVal value As Block6Service)
            Me.heatingCoolingField = value
        End Set
    End Property

    '''<remarks/>
    Public Property EnvironmentalInspection() As Block6Service
        Get
            ' EnvironmentalInspection is the last service member declared, so it is written after
            ' the other kinds and before Audit and Error.
            Return Me.environmentalInspectionField
        End Get
        Set(ByVal value As Block6Service)
            Me.environmentalInspectionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Audit() As Audit
        Get
            ' The property shares its name with its type Audit. XML reads it from an element named
            ' Audit, the same as the other members.
            Return Me.auditField
        End Get
        Set(ByVal value As Audit)
            Me.auditField = value
        End Set
    End Property

    '''<remarks/>
    Public Property [Error]() As [Error]
        Get
            ' Only an Error element fills this. Reading never derives it from the service members
            ' or from Audit.
            Return Me.errorField
        End Get
        Set(ByVal value As [Error])
            ' Setting a value here does not clear or change any other member, so a caller building
            ' a reply must empty the services itself if they should be left out.
            Me.errorField = value
        End Set
    End Property
End Class
End Namespace
