' Holds property characteristics as an anonymous XML type with no root attribute, so it appears
' only as a child element of whatever contains it. Each enum, Date and Boolean member is paired
' with a Specified flag marked XmlIgnore. XmlSerializer writes the member only when its flag is
' True, and sets the flag True when reading finds the element. A caller therefore has to set both
' the value and its flag before serializing.
Namespace CC.Models

<System.Serializable()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class RequestInfoProperty
    
    ''' <summary>
    ''' An unset enum holds its zero value, which looks the same as a deliberate choice of that
    ''' member. Only the flag below records whether the value was actually given.
    ''' </summary>
    Private attachmentTypeField As RequestInfoPropertyAttachmentType
    
    Private attachmentTypeFieldSpecified As Boolean
    
    Private buildingStatusField As RequestInfoPropertyBuildingStatus
    
    Private buildingStatusFieldSpecified As Boolean
    
    Private constructionMethodField As RequestInfoPropertyConstructionMethod
    
    Private constructionMethodFieldSpecified As Boolean
    
    ''' <summary>
    ''' The only member with no flag: as a String, leaving it Nothing is enough to omit the element.
    ''' </summary>
    Private numberOfUnitsField As String
    
    Private originalPurchaseDateField As Date
    
    Private originalPurchaseDateFieldSpecified As Boolean
    
    Private projectLegalStructureField As RequestInfoPropertyProjectLegalStructure
    
    Private projectLegalStructureFieldSpecified As Boolean
    
    Private propertyUseField As RequestInfoPropertyPropertyUse
    
    Private propertyUseFieldSpecified As Boolean
    
    Private pUDField As Boolean
    
    Private pUDFieldSpecified As Boolean
    
    Public Property AttachmentType() As RequestInfoPropertyAttachmentType
        Get
            Return Me.attachmentTypeField
        End Get
        Set
            Me.attachmentTypeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property AttachmentTypeSpecified() As Boolean
        Get
            Return Me.attachmentTypeFieldSpecified
        End Get
        Set
            Me.attachmentTypeFieldSpecified = value
        End Set
    End Property
    
    Public Property BuildingStatus() As RequestInfoPropertyBuildingStatus
        Get
            Return Me.buildingStatusField
        End Get
        Set
            Me.buildingStatusField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property BuildingStatusSpecified() As Boolean
        Get
            Return Me.buildingStatusFieldSpecified
        End Get
        Set
            Me.buildingStatusFieldSpecified = value
        End Set
    End Property
    
    Public Property ConstructionMethod() As RequestInfoPropertyConstructionMethod
        Get
            Return Me.constructionMethodField
        End Get
        Set
            Me.constructionMethodField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ConstructionMethodSpecified() As Boolean
        Get
            Return Me.constructionMethodFieldSpecified
        End Get
        Set
            Me.constructionMethodFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Typed as String because xs:integer has no size limit. A value such as "4" is written exactly
    ''' as given, and nothing in this class checks that the text is numeric.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property NumberOfUnits() As String
        Get
            Return Me.numberOfUnitsField
        End Get
        Set
            Me.numberOfUnitsField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Written in xs:date form, so only the calendar day survives. It appears only when
    ''' OriginalPurchaseDateSpecified is True.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
    Public Property OriginalPurchaseDate() As Date
        Get
            Return Me.originalPurchaseDateField
        End Get
        Set
            Me.originalPurchaseDateField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property OriginalPurchaseDateSpecified() As Boolean
        Get
            Return Me.originalPurchaseDateFieldSpecified
        End Get
        Set
            Me.originalPurchaseDateFieldSpecified = value
        End Set
    End Property
    
    Public Property ProjectLegalStructure() As RequestInfoPropertyProjectLegalStructure
        Get
            Return Me.projectLegalStructureField
        End Get
        Set
            Me.projectLegalStructureField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ProjectLegalStructureSpecified() As Boolean
        Get
            Return Me.projectLegalStructureFieldSpecified
        End Get
        Set
            Me.projectLegalStructureFieldSpecified = value
        End Set
    End Property
    
    Public Property PropertyUse() As RequestInfoPropertyPropertyUse
        Get
            Return Me.propertyUseField
        End Get
        Set
            Me.propertyUseField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property PropertyUseSpecified() As Boolean
        Get
            Return Me.propertyUseFieldSpecified
        End Get
        Set
            Me.propertyUseFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Because PUD is a Boolean, False and "not given" differ only through PUDSpecified. Setting
    ''' PUD to True while PUDSpecified stays False sends no PUD element. Reading a document without
    ''' PUD leaves both values False.
    ''' </summary>
    Public Property PUD() As Boolean
        Get
            Return Me.pUDField
        End Get
        Set
            Me.pUDField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property PUDSpecified() As Boolean
        Get
            Return Me.pUDFieldSpecified
        End Get
        Set
            Me.pUDFieldSpecified = value
        End Set
    End Property
    
End Class
End Namespace
