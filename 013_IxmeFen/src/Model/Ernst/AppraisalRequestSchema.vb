' Maps an appraisal request XML document onto objects for XmlSerializer. AppraisalRequest is the
' root element and holds scalar settings, an Options list, a Property element, a list of
' AppraisalRequestAppraisalProduct entries and a long run of report Requested and Received flags.
' Every Decimal, Boolean and enum member except Version and the product Code is paired with a
' ...Specified flag. The serializer reads that flag to decide whether to write the element, and
' sets it when it reads the element back, so callers must set a value and its flag together.
' String and array members need no flag: a Nothing reference is left out of the output, and it
' stays Nothing when its element is absent. The accessors hold no logic; each one only reads or
' writes its backing field.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace Model.Ernst

    ''' <summary>
    ''' Root element named AppraisalRequest in no namespace. AnonymousType makes its schema type
    ''' inline to the element instead of a named type. DebuggerStepThrough makes the debugger step
    ''' over these plain accessors. DesignerCategory("code") stops the designer from opening the
    ''' class as a component. Serializable allows binary and other runtime serialization of
    ''' instances as well as the XML mapping.
    ''' </summary>
    <GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     SerializableAttribute(),  _
     DebuggerStepThroughAttribute(),  _
     DesignerCategoryAttribute("code"),  _
     XmlTypeAttribute(AnonymousType:=true),  _
     XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
    Public Class AppraisalRequest

        ''' <summary>
        ''' Starts at 1 and has no Specified flag, so a Version element is always written. A
        ''' document without one deserializes with Version still 1, because the field initializer
        ''' runs before the serializer fills any members.
        ''' </summary>
        Private versionField As Decimal = 1D

        ''' <summary>
        ''' The Options setter stores the caller's array reference as is, so changes made later to
        ''' that array show up the next time the object is serialized. The same holds for the
        ''' AppraisalProducts array.
        ''' </summary>
        Private optionsField() As OptionsOption

        Private providerIDField As String

        Private propertyField As AppraisalRequestProperty

        ''' <summary>
        ''' A Decimal cannot be Nothing, so this value is paired with the flag below. While the flag
        ''' is False the element is omitted whatever the value is. After reading, a False flag means
        ''' the element was absent, not that it held zero.
        ''' </summary>
        Private estimatedValueField As Decimal

        Private estimatedValueFieldSpecified As Boolean

        Private purchasePriceAmountField As Decimal

        Private purchasePriceAmountFieldSpecified As Boolean

        Private baseLoanAmountField As Decimal

        Private baseLoanAmountFieldSpecified As Boolean

        ''' <summary>
        ''' An enum field starts at the enum's zero value. That value is still left out of the
        ''' output until EngagementTypeSpecified is set True.
        ''' </summary>
        Private engagementTypeField As AppraisalRequestEngagementType

        Private engagementTypeFieldSpecified As Boolean

        Private appraisalReportRequestedField As Boolean

        Private appraisalReportRequestedFieldSpecified As Boolean

        ''' <summary>
        ''' Held as a String but written with the XML integer data type, so it carries no Specified
        ''' flag. Nothing omits the element, and the caller must supply a digit string such as "2".
        ''' </summary>
        Private appraisalReportQuantityField As String

        Private appraisalOtherRequestedField As Boolean

        Private appraisalOtherRequestedFieldSpecified As Boolean

        ''' <summary>
        ''' Product rows travel as a list of their own, beside the fixed Boolean request flags
        ''' declared around it.
        ''' </summary>
        Private appraisalProductsField() As AppraisalRequestAppraisalProduct

        Private appraisalReportReceivedField As Boolean

        Private appraisalReportReceivedFieldSpecified As Boolean

        Private appraisalReport2RequestedField As Boolean

        Private appraisalReport2RequestedFieldSpecified As Boolean

        ''' <summary>
        ''' Each Form1004D_ field follows one shape: a Requested or Received Boolean plus its
        ''' Specified flag. Requested False with its flag True writes an explicit false element,
        ''' while a False flag writes nothing at all.
        ''' </summary>
        Private form1004D_UpdateReportRequestedField As Boolean

        Private form1004D_UpdateReportRequestedFieldSpecified As Boolean

        Private form1004D_UpdateReportReceivedField As Boolean

        Private form1004D_UpdateReportReceivedFieldSpecified As Boolean

        Private form1004D_UpdateReport2RequestedField As Boolean

        Private form1004D_UpdateReport2RequestedFieldSpecified As Boolean

        Private form1004D_CompletionReportRequestedField As Boolean

        Private form1004D_CompletionReportRequestedFieldSpecified As Boolean

        Private form1004D_CompletionReportReceivedField As Boolean

        Private form1004D_CompletionReportReceivedFieldSpecified As Boolean

        Private form1004D_CompletionReport2RequestedField As Boolean

        Private form1004D_CompletionReport2RequestedFieldSpecified As Boolean

        Private form1004D_CompletionReport2ReceivedField As Boolean

        Private form1004D_CompletionReport2ReceivedFieldSpecified As Boolean

        Private form1004D_CompletionReport3RequestedField As Boolean

        Private form1004D_CompletionReport3RequestedFieldSpecified As Boolean

        Private form1004D_DisasterReportRequestedField As Boolean

        Private form1004D_DisasterReportRequestedFieldSpecified As Boolean

        Private form1004D_DisasterReportReceivedField As Boolean

        Private form1004D_DisasterReportReceivedFieldSpecified As Boolean

        Private form1004D_DisasterReport2RequestedField As Boolean

        Private form1004D_DisasterReport2RequestedFieldSpecified As Boolean

        Public Property Version() As Decimal
            Get
                Return Me.versionField
            End Get
            Set
                Me.versionField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as an Options wrapper that holds one Option element per array entry. Nothing
        ''' omits the wrapper entirely, while an empty array writes an empty Options element.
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
        ''' Bracketed because Property is a Visual Basic keyword; the XML element is still named
        ''' Property.
        ''' </summary>
        Public Property [Property]() As AppraisalRequestProperty
            Get
                Return Me.propertyField
            End Get
            Set
                Me.propertyField = value
            End Set
        End Property

        Public Property EstimatedValue() As Decimal
            Get
                Return Me.estimatedValueField
            End Get
            Set
                Me.estimatedValueField = value
            End Set
        End Property

        ''' <summary>
        ''' The serializer links this flag to EstimatedValue by the Specified name suffix, and
        ''' XmlIgnore keeps the flag from becoming an element itself. For example, EstimatedValue
        ''' set to 350000 with this flag left False produces no EstimatedValue element. Setting the
        ''' flag True writes 350000 as the element text.
        ''' </summary>
        <XmlIgnoreAttribute()>  _
        Public Property EstimatedValueSpecified() As Boolean
            Get
                Return Me.estimatedValueFieldSpecified
            End Get
            Set
                Me.estimatedValueFieldSpecified = value
            End Set
        End Property

        Public Property PurchasePriceAmount() As Decimal
            Get
                Return Me.purchasePriceAmountField
            End Get
            Set
                Me.purchasePriceAmountField = value
            End Set
        End Property

        <XmlIgnoreAttribute()>  _
        Public Property PurchasePriceAmountSpecified() As Boolean
            Get
                Return Me.purchasePriceAmountFieldSpecified
            End Get
            Set
                Me.purchasePriceAmountFieldSpecified = value
            End Set
        End Property

        Public Property BaseLoanAmount() As Decimal
            Get
                Return Me.baseLoanAmountField
            End Get
            Set
                Me.baseLoanAmountField = value
            End Set
        End Property

        <XmlIgnoreAttribute()>  _
        Public Property BaseLoanAmountSpecified() As Boolean
            Get
                Return Me.baseLoanAmountFieldSpecified
            End Get
            Set
                Me.baseLoanAmountFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Enum values are written as their XML names, and a name the enum does not define makes
        ''' deserialization throw.
        ''' </summary>
        Public Property EngagementType() As AppraisalRequestEngagementType
            Get
                Return Me.engagementTypeField
            End Get
            Set
                Me.engagementTypeField = value
            End Set
        End Property

        <XmlIgnoreAttribute()>  _
        Public Property EngagementTypeSpecified() As Boolean
            Get
                Return Me.engagementTypeFieldSpecified
            End Get
            Set
                Me.engagementTypeFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' False is also the value left behind when the element is missing, so reading code should
        ''' test AppraisalReportRequestedSpecified before relying on this value.
        ''' </summary>
        Public Property AppraisalReportRequested() As Boolean
            Get
                Return Me.appraisalReportRequestedField
            End Get
            Set
                Me.appraisalReportRequestedField = value
            End Set
        End Property

        <XmlIgnoreAttribute()>  _
        Public Property AppraisalReportRequestedSpecified() As Boolean
            Get
                Return Me.appraisalReportRequestedFieldSpecified
            End Get
            Set
                Me.appraisalReportRequestedFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Because the type is String, no numeric range is enforced here; any text the caller sets
        ''' is what gets written.
        ''' </summary>
        <XmlElementAttribute(DataType:="integer")>  _
        Public Property AppraisalReportQuantity() As String
            Get
                Return Me.appraisalReportQuantityField
            End Get
            Set
                Me.appraisalReportQuantityField = value
            End Set
        End Property

        Public Property AppraisalOtherRequested() As Boolean
            Get
                Return Me.appraisalOtherRequestedField
            End Get
            Set
                Me.appraisalOtherRequestedField = value
            End Set
        End Property

        <XmlIgnoreAttribute()>  _
        Public Property AppraisalOtherRequestedSpecified() As Boolean
            Get
                Return Me.appraisalOtherRequestedFieldSpecified
            End Get
            Set
                Me.appraisalOtherRequestedFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Uses the same wrapper scheme as Options: an AppraisalProducts element with one
        ''' AppraisalProduct child per array entry.
        ''' </summary>
        <XmlArrayItemAttribute("AppraisalProduct", IsNullable:=false)>  _
        Public Property AppraisalProducts() As AppraisalRequestAppraisalProduct()
            Get
                Return Me.appraisalProductsField
            End Get
            Set
                Me.appraisalProductsField = value
            End Set
        End Property

        Public Property AppraisalReportReceived() As Boolean
            Get
                Return Me.appraisalReportReceivedField
            End Get
            Set
                Me.appraisalReportReceivedField = value
            End Set
        End Property

        <XmlIgnoreAttribute()>  _
        Public Property AppraisalReportReceivedSpecified() As Boolean
            Get
                Return Me.appraisalReportReceivedFieldSpecified
            End Get
            Set
                Me.appraisalReportReceivedFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' A second report request has its own flag pair, independent of the first. Setting this
        ''' leaves AppraisalReportRequested unchanged.
        ''' </summary>
        Public Property AppraisalReport2Requested() As Boolean
            Get
                Return Me.appraisalReport2RequestedField
            End Get
            Set
                Me.appraisalReport2RequestedField = value
            End Set
        End Property

        <XmlIgnoreAttribute()>  _
        Public Property AppraisalReport2RequestedSpecified() As Boolean
            Get
                Return Me.appraisalReport2RequestedFieldSpecified
            End Get
            Set
                Me.appraisalReport2RequestedFieldSpecified = value
            End Set
        End Property

        Public Property Form1004D_UpdateReportRequested() As Boolean
            Get
                Return Me.form1004D_UpdateReportRequestedField
            End Get
            Set
                Me.form1004D_UpdateReportRequestedField = value
            End Set
        End Property

        <XmlIgnoreAttribute()>  _
        Public Property Form1004D_UpdateReportRequestedSpecified() As Boolean
            Get
                Return Me.form1004D_UpdateReportRequestedFieldSpecified
            End Get
            Set
                Me.form1004D_UpdateReportRequestedFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The Received flags sit beside the Requested ones, so one object can describe both what
        ''' was asked for and what came back.
        ''' </summary>
        Public Property Form1004D_UpdateReportReceived() As Boolean
            Get
                Return Me.form1004D_UpdateReportReceivedField
            End Get
            Set
                Me.form1004D_UpdateReportReceivedField = value
            End Set
        End Property

        <XmlIgnoreAttribute()>  _
        Public Property Form1004D_UpdateReportReceivedSpecified() As Boolean
            Get
                Return Me.form1004D_UpdateReportReceivedFieldSpecified
            End Get
            Set
                Me.form1004D_UpdateReportReceivedFieldSpecified = value
            End Set
        End Property

        Public Property Form1004D_UpdateReport2Requested() As Boolean
            Get
                Return Me.form1004D_UpdateReport2RequestedField
            End Get
            Set
                Me.form1004D_UpdateReport2RequestedField = value
            End Set
        End Property

        <XmlIgnoreAttribute()>  _
        Public Property Form1004D_UpdateReport2RequestedSpecified() As Boolean
            Get
                Return Me.form1004D_UpdateReport2RequestedFieldSpecified
            End Get
            Set
                Me.form1004D_UpdateReport2RequestedFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The Completion group has Requested, Received, 2Requested, 2Received and 3Requested
        ''' members, each with its own Specified flag, so each follow-up report is set and emitted
        ''' on its own.
        ''' </summary>
        Public Property Form1004D_CompletionReportRequested() As Boolean
            Get
                Return Me.form1004D_CompletionReportRequestedField
            End Get
            Set
                Me.form1004D_CompletionReportRequestedField = value
            End Set
        End Property

        <XmlIgnoreAttribute()>  _
        Public Property Form1004D_CompletionReportRequestedSpecified() As Boolean
            Get
                Return Me.form1004D_CompletionReportRequestedFieldSpecified
            End Get
            Set
                Me.form1004D_CompletionReportRequestedFieldSpecified = value
            End Set
        End Property

        Public Property Form1004D_CompletionReportReceived() As Boolean
            Get
                Return Me.form1004D_CompletionReportReceivedField
            End Get
            Set
                Me.form1004D_CompletionReportReceivedField = value
            End Set
        End Property

        <XmlIgnoreAttribute()>  _
        Public Property Form1004D_CompletionReportReceivedSpecified() As Boolean
            Get
                Return Me.form1004D_CompletionReportReceivedFieldSpecified
            End Get
            Set
                Me.form1004D_CompletionReportReceivedFieldSpecified = value
            End Set
        End Property

        Public Property Form1004D_CompletionReport2Requested() As Boolean
            Get
                Return Me.form1004D_CompletionReport2RequestedField
            End Get
            Set
                Me.form1004D_CompletionReport2RequestedField = value
            End Set
        End Property

        <XmlIgnoreAttribute()>  _
        Public Property Form1004D_CompletionReport2RequestedSpecified() As Boolean
            Get
                Return Me.form1004D_CompletionReport2RequestedFieldSpecified
            End Get
            Set
                Me.form1004D_CompletionReport2RequestedFieldSpecified = value
            End Set
        End Property

        Public Property Form1004D_CompletionReport2Received() As Boolean
            Get
                Return Me.form1004D_CompletionReport2ReceivedField
            End Get
            Set
                Me.form1004D_CompletionReport2ReceivedField = value
            End Set
        End Property

        <XmlIgnoreAttribute()>  _
        Public Property Form1004D_CompletionReport2ReceivedSpecified() As Boolean
            Get
                Return Me.form1004D_CompletionReport2ReceivedFieldSpecified
            End Get
            Set
                Me.form1004D_CompletionReport2ReceivedFieldSpecified = value
            End Set
        End Property

        Public Property Form1004D_CompletionReport3Requested() As Boolean
            Get
                Return Me.form1004D_CompletionReport3RequestedField
            End Get
            Set
                Me.form1004D_CompletionReport3RequestedField = value
            End Set
        End Property

        <XmlIgnoreAttribute()>  _
        Public Property Form1004D_CompletionReport3RequestedSpecified() As Boolean
            Get
                Return Me.form1004D_CompletionReport3RequestedFieldSpecified
            End Get
            Set
                Me.form1004D_CompletionReport3RequestedFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The Disaster group has Requested, Received and 2Requested members; there is no Received
        ''' member for the second disaster report.
        ''' </summary>
        Public Property Form1004D_DisasterReportRequested() As Boolean
            Get
                Return Me.form1004D_DisasterReportRequestedField
            End Get
            Set
                Me.form1004D_DisasterReportRequestedField = value
            End Set
        End Property

        <XmlIgnoreAttribute()>  _
        Public Property Form1004D_DisasterReportRequestedSpecified() As Boolean
            Get
                Return Me.form1004D_DisasterReportRequestedFieldSpecified
            End Get
            Set
                Me.form1004D_DisasterReportRequestedFieldSpecified = value
            End Set
        End Property

        Public Property Form1004D_DisasterReportReceived() As Boolean
            Get
                Return Me.form1004D_DisasterReportReceivedField
            End Get
            Set
                Me.form1004D_DisasterReportReceivedField = value
            End Set
        End Property

        <XmlIgnoreAttribute()>  _
        Public Property Form1004D_DisasterReportReceivedSpecified() As Boolean
            Get
                Return Me.form1004D_DisasterReportReceivedFieldSpecified
            End Get
            Set
                Me.form1004D_DisasterReportReceivedFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Like every flag in this class, this is emitted only when its Specified companion below
        ''' is True.
        ''' </summary>
        Public Property Form1004D_DisasterReport2Requested() As Boolean
            Get
                Return Me.form1004D_DisasterReport2RequestedField
            End Get
            Set
                Me.form1004D_DisasterReport2RequestedField = value
            End Set
        End Property

        <XmlIgnoreAttribute()>  _
        Public Property Form1004D_DisasterReport2RequestedSpecified() As Boolean
            Get
                Return Me.form1004D_DisasterReport2RequestedFieldSpecified
            End Get
            Set
                Me.form1004D_DisasterReport2RequestedFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One entry of the AppraisalProducts list, written as an AppraisalProduct element inside that
    ''' wrapper. It carries no XmlRoot settings of its own.
    ''' </summary>
    <GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     SerializableAttribute(),  _
     DebuggerStepThroughAttribute(),  _
     DesignerCategoryAttribute("code"),  _
     XmlTypeAttribute(AnonymousType:=true)>  _
    Public Class AppraisalRequestAppraisalProduct

        ''' <summary>
        ''' Code has no Specified flag, so it is always written, even when it is left at the enum's
        ''' zero value.
        ''' </summary>
        Private codeField As AppraisalRequestAppraisalProductCode

        Private requestedField As Boolean

        Private requestedFieldSpecified As Boolean

        Private quantityField As String

        Public Property Code() As AppraisalRequestAppraisalProductCode
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property

        ''' <summary>
        ''' Written only when RequestedSpecified is True. On read, a False RequestedSpecified tells
        ''' a missing element apart from an explicit false.
        ''' </summary>
        Public Property Requested() As Boolean
            Get
                Return Me.requestedField
            End Get
            Set
                Me.requestedField = value
            End Set
        End Property

        <XmlIgnoreAttribute()>  _
        Public Property RequestedSpecified() As Boolean
            Get
                Return Me.requestedFieldSpecified
            End Get
            Set
                Me.requestedFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Same integer-typed String scheme as AppraisalReportQuantity: a Nothing value omits the
        ''' element, and the text is not range-checked here.
        ''' </summary>
        <XmlElementAttribute(DataType:="integer")>  _
        Public Property Quantity() As String
            Get
                Return Me.quantityField
            End Get
            Set
                Me.quantityField = value
            End Set
        End Property
    End Class

End Namespace
