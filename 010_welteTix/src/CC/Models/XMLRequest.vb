' Defines four XML request bodies (property tax, appraisal, credit and lender) as plain classes
' that XmlSerializer reads and writes, each as a root element with no namespace. Every element is
' a private field behind a pass-through property, and no member checks or links values, so any
' rule about which combinations make sense lives with the callers. Optional value-typed elements
' come with an XmlIgnore'd ...Specified flag. The serializer writes the element only while that
' flag is True and sets the flag to True when the element is read back, so a caller must set both.
' Reference-typed members (strings, arrays and the nested Property objects) are simply left out of
' the XML when they are Nothing.
Option Strict Off
Option Explicit On


Namespace CC.Models

    ''' <summary>
    ''' Serialized as a root PropertyTaxRequest element. Unlike the other three roots it carries no
    ''' Options list or ProviderID, and its Version starts at zero instead of 1.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
    Public Class PropertyTaxRequest

        ''' <summary>
        ''' No initializer here, so a new instance writes Version as 0 until a caller sets it. There
        ''' is no Specified partner, so the element is always written.
        ''' </summary>
        Private versionField As Decimal

        ''' <summary>
        ''' Holds the nested Property element. When this is Nothing, the element is left out
        ''' entirely rather than written as nil.
        ''' </summary>
        Private propertyField As PropertyTaxRequestProperty

        ''' <summary>
        ''' This flag and DelinquencyRequested have no Specified partners, so both are always
        ''' written, as false on an untouched instance. If the element is missing on read, the field
        ''' stays False.
        ''' </summary>
        Private extendedDataRequestedField As Boolean

        Private delinquencyRequestedField As Boolean

        ''' <summary>
        ''' Written only when estimatedValueFieldSpecified is True. For example, setting
        ''' EstimatedValue to 250000 without setting EstimatedValueSpecified produces XML with no
        ''' EstimatedValue element.
        ''' </summary>
        Private estimatedValueField As Decimal

        ''' <summary>
        ''' Backs EstimatedValueSpecified. Deserialization sets it to True only when an
        ''' EstimatedValue element was present, which lets a reader tell an explicit 0 from an
        ''' absent value.
        ''' </summary>
        Private estimatedValueFieldSpecified As Boolean

        Public Property Version() As Decimal
            Get
                Return Me.versionField
            End Get
            Set
                Me.versionField = value
            End Set
        End Property

        ''' <summary>
        ''' The brackets are needed because Property is a Visual Basic keyword. The XML element name
        ''' is still Property.
        ''' </summary>
        Public Property [Property]() As PropertyTaxRequestProperty
            Get
                Return Me.propertyField
            End Get
            Set
                Me.propertyField = value
            End Set
        End Property

        Public Property ExtendedDataRequested() As Boolean
            Get
                Return Me.extendedDataRequestedField
            End Get
            Set
                Me.extendedDataRequestedField = value
            End Set
        End Property

        Public Property DelinquencyRequested() As Boolean
            Get
                Return Me.delinquencyRequestedField
            End Get
            Set
                Me.delinquencyRequestedField = value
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
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer pairs it with
        ''' EstimatedValue purely by the name suffix "Specified", so renaming either property
        ''' silently breaks the pairing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EstimatedValueSpecified() As Boolean
            Get
                Return Me.estimatedValueFieldSpecified
            End Get
            Set
                Me.estimatedValueFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Serialized as a root AppraisalRequest element. Almost every scalar here is optional through
    ''' its own Specified flag, so a caller can send only the items it means to change or report.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
    Public Class AppraisalRequest

        ''' <summary>
        ''' The 1D initializer runs in the parameterless constructor that XmlSerializer uses. A
        ''' document without a Version element therefore deserializes with Version 1, not 0.
        ''' </summary>
        Private versionField As Decimal = 1D

        ''' <summary>
        ''' Wrapper list of options. Nothing omits the Options element, while a zero-length array
        ''' writes an empty Options element.
        ''' </summary>
        Private optionsField() As OptionsOption

        ''' <summary>
        ''' Omitted from the XML when Nothing. An empty string still writes an empty ProviderID
        ''' element.
        ''' </summary>
        Private providerIDField As String

        Private propertyField As AppraisalRequestProperty

        Private estimatedValueField As Decimal

        Private estimatedValueFieldSpecified As Boolean

        ''' <summary>
        ''' The purchase price and base loan amount follow the same value-plus-flag rule as
        ''' EstimatedValue. Each is written only when its own Specified field is True.
        ''' </summary>
        Private purchasePriceAmountField As Decimal

        Private purchasePriceAmountFieldSpecified As Boolean

        Private baseLoanAmountField As Decimal

        Private baseLoanAmountFieldSpecified As Boolean

        ''' <summary>
        ''' On write, the enum value is emitted as the member's XML name only when
        ''' engagementTypeFieldSpecified is True. On read, text that matches no member of the enum
        ''' makes Deserialize throw.
        ''' </summary>
        Private engagementTypeField As AppraisalRequestEngagementType

        Private engagementTypeFieldSpecified As Boolean

        Private appraisalReportRequestedField As Boolean

        Private appraisalReportRequestedFieldSpecified As Boolean

        ''' <summary>
        ''' Kept as a String so the unbounded schema integer is not limited by Long or Decimal
        ''' ranges. Nothing omits the element.
        ''' </summary>
        Private appraisalReportQuantityField As String

        Private appraisalOtherRequestedField As Boolean

        Private appraisalOtherRequestedFieldSpecified As Boolean

        ''' <summary>
        ''' Each element of this array is written as an AppraisalProduct child of an
        ''' AppraisalProducts wrapper.
        ''' </summary>
        Private appraisalProductsField() As AppraisalRequestAppraisalProduct

        ''' <summary>
        ''' Requested and Received states are separate elements with separate flags. Nothing here
        ''' keeps them consistent; for example, Received can be True while Requested is unspecified.
        ''' </summary>
        Private appraisalReportReceivedField As Boolean

        Private appraisalReportReceivedFieldSpecified As Boolean

        Private appraisalReport2RequestedField As Boolean

        Private appraisalReport2RequestedFieldSpecified As Boolean

        ''' <summary>
        ''' Each Form1004D_ Requested or Received value pairs with its own Specified field. The
        ''' numbered 2 and 3 variants are independent elements, and setting one never sets or clears
        ''' another.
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

        ''' <summary>
        ''' Only the Completion group has a Received element for its second report. The Update and
        ''' Disaster groups stop at a second Requested, so adding one means a new field, property
        ''' and Specified pair.
        ''' </summary>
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
        ''' Serialized as an Options wrapper holding one Option element per array entry.
        ''' IsNullable:=false means Nothing entries are skipped rather than written as nil elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("Option", IsNullable:=false)>  _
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

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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

        ''' <summary>
        ''' As with every ...Specified property in this file, this one must stay public and
        ''' read-write. The serializer reads it before writing PurchasePriceAmount and assigns it
        ''' while reading.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BaseLoanAmountSpecified() As Boolean
            Get
                Return Me.baseLoanAmountFieldSpecified
            End Get
            Set
                Me.baseLoanAmountFieldSpecified = value
            End Set
        End Property

        Public Property EngagementType() As AppraisalRequestEngagementType
            Get
                Return Me.engagementTypeField
            End Get
            Set
                Me.engagementTypeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EngagementTypeSpecified() As Boolean
            Get
                Return Me.engagementTypeFieldSpecified
            End Get
            Set
                Me.engagementTypeFieldSpecified = value
            End Set
        End Property

        Public Property AppraisalReportRequested() As Boolean
            Get
                Return Me.appraisalReportRequestedField
            End Get
            Set
                Me.appraisalReportRequestedField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AppraisalReportRequestedSpecified() As Boolean
            Get
                Return Me.appraisalReportRequestedFieldSpecified
            End Get
            Set
                Me.appraisalReportRequestedFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' DataType "integer" maps the schema's integer type onto this String. Callers have to
        ''' supply digit text themselves, because nothing here parses or checks the value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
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

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AppraisalOtherRequestedSpecified() As Boolean
            Get
                Return Me.appraisalOtherRequestedFieldSpecified
            End Get
            Set
                Me.appraisalOtherRequestedFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Each entry becomes an AppraisalProduct element inside an AppraisalProducts wrapper.
        ''' Because IsNullable is false, Nothing entries are dropped instead of written as nil.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("AppraisalProduct", IsNullable:=false)>  _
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

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AppraisalReportReceivedSpecified() As Boolean
            Get
                Return Me.appraisalReportReceivedFieldSpecified
            End Get
            Set
                Me.appraisalReportReceivedFieldSpecified = value
            End Set
        End Property

        Public Property AppraisalReport2Requested() As Boolean
            Get
                Return Me.appraisalReport2RequestedField
            End Get
            Set
                Me.appraisalReport2RequestedField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AppraisalReport2RequestedSpecified() As Boolean
            Get
                Return Me.appraisalReport2RequestedFieldSpecified
            End Get
            Set
                Me.appraisalReport2RequestedFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Every Form1004D_ pair below follows the same pattern: the Boolean reaches the XML only
        ''' while its matching Specified property is True.
        ''' </summary>
        Public Property Form1004D_UpdateReportRequested() As Boolean
            Get
                Return Me.form1004D_UpdateReportRequestedField
            End Get
            Set
                Me.form1004D_UpdateReportRequestedField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Form1004D_UpdateReportRequestedSpecified() As Boolean
            Get
                Return Me.form1004D_UpdateReportRequestedFieldSpecified
            End Get
            Set
                Me.form1004D_UpdateReportRequestedFieldSpecified = value
            End Set
        End Property

        Public Property Form1004D_UpdateReportReceived() As Boolean
            Get
                Return Me.form1004D_UpdateReportReceivedField
            End Get
            Set
                Me.form1004D_UpdateReportReceivedField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Form1004D_UpdateReport2RequestedSpecified() As Boolean
            Get
                Return Me.form1004D_UpdateReport2RequestedFieldSpecified
            End Get
            Set
                Me.form1004D_UpdateReport2RequestedFieldSpecified = value
            End Set
        End Property

        Public Property Form1004D_CompletionReportRequested() As Boolean
            Get
                Return Me.form1004D_CompletionReportRequestedField
            End Get
            Set
                Me.form1004D_CompletionReportRequestedField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Form1004D_CompletionReport3RequestedSpecified() As Boolean
            Get
                Return Me.form1004D_CompletionReport3RequestedFieldSpecified
            End Get
            Set
                Me.form1004D_CompletionReport3RequestedFieldSpecified = value
            End Set
        End Property

        Public Property Form1004D_DisasterReportRequested() As Boolean
            Get
                Return Me.form1004D_DisasterReportRequestedField
            End Get
            Set
                Me.form1004D_DisasterReportRequestedField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Form1004D_DisasterReportReceivedSpecified() As Boolean
            Get
                Return Me.form1004D_DisasterReportReceivedFieldSpecified
            End Get
            Set
                Me.form1004D_DisasterReportReceivedFieldSpecified = value
            End Set
        End Property

        Public Property Form1004D_DisasterReport2Requested() As Boolean
            Get
                Return Me.form1004D_DisasterReport2RequestedField
            End Get
            Set
                Me.form1004D_DisasterReport2RequestedField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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
    ''' Has no XmlRoot, so it is only ever written nested, as an AppraisalProduct item inside
    ''' AppraisalRequest.AppraisalProducts.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Public Class AppraisalRequestAppraisalProduct

        ''' <summary>
        ''' Has no Specified partner, so Code is always written, using the enum's default value when
        ''' never assigned.
        ''' </summary>
        Private codeField As AppraisalRequestAppraisalProductCode

        Private requestedField As Boolean

        ''' <summary>
        ''' Controls whether Requested appears. A product entry can therefore carry just a Code and
        ''' Quantity with no Requested element.
        ''' </summary>
        Private requestedFieldSpecified As Boolean

        ''' <summary>
        ''' Like AppraisalReportQuantity, this is schema integer text kept as a String. It is
        ''' omitted when Nothing.
        ''' </summary>
        Private quantityField As String

        Public Property Code() As AppraisalRequestAppraisalProductCode
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property

        Public Property Requested() As Boolean
            Get
                Return Me.requestedField
            End Get
            Set
                Me.requestedField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RequestedSpecified() As Boolean
            Get
                Return Me.requestedFieldSpecified
            End Get
            Set
                Me.requestedFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The element name stays Quantity. DataType tells the serializer to treat the text as a
        ''' schema integer, not a free string.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property Quantity() As String
            Get
                Return Me.quantityField
            End Get
            Set
                Me.quantityField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Serialized as a root CreditRequest element with the same Version, Options, ProviderID and
    ''' Property head as AppraisalRequest, followed by two optional credit items.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
    Public Class CreditRequest

        ''' <summary>
        ''' Deserialization likewise defaults this to 1 when the document omits Version.
        ''' </summary>
        Private versionField As Decimal = 1D

        Private optionsField() As OptionsOption

        Private providerIDField As String

        Private propertyField As CreditRequestProperty

        ''' <summary>
        ''' Written only when creditRequestedFieldSpecified is True. Setting CreditRequested alone
        ''' leaves the element out.
        ''' </summary>
        Private creditRequestedField As Boolean

        Private creditRequestedFieldSpecified As Boolean

        ''' <summary>
        ''' Optional enum. The element is written only while requestTypeFieldSpecified is True, and
        ''' unknown text on read makes Deserialize throw.
        ''' </summary>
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

        <System.Xml.Serialization.XmlArrayItemAttribute("Option", IsNullable:=false)>  _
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

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CreditRequestedSpecified() As Boolean
            Get
                Return Me.creditRequestedFieldSpecified
            End Get
            Set
                Me.creditRequestedFieldSpecified = value
            End Set
        End Property

        Public Property RequestType() As CreditRequestRequestType
            Get
                Return Me.requestTypeField
            End Get
            Set
                Me.requestTypeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RequestTypeSpecified() As Boolean
            Get
                Return Me.requestTypeFieldSpecified
            End Get
            Set
                Me.requestTypeFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Serialized as a root LenderRequest element. It has Version, Options and Property but no
    ''' ProviderID, and it adds a free-text LenderAttorney.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
    Public Class LenderRequest

        ''' <summary>
        ''' Defaults Version to 1 for new and deserialized instances alike.
        ''' </summary>
        Private versionField As Decimal = 1D

        Private optionsField() As OptionsOption

        Private propertyField As LenderRequestProperty

        ''' <summary>
        ''' Plain string element, omitted when Nothing. No format is imposed here.
        ''' </summary>
        Private lenderAttorneyField As String

        ''' <summary>
        ''' Written only while lenderRequestedFieldSpecified is True. On read, that flag becomes
        ''' True only if a LenderRequested element was present.
        ''' </summary>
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

        <System.Xml.Serialization.XmlArrayItemAttribute("Option", IsNullable:=false)>  _
        Public Property Options() As OptionsOption()
            Get
                Return Me.optionsField
            End Get
            Set
                Me.optionsField = value
            End Set
        End Property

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
        ''' XmlIgnore keeps this flag out of the XML. It must keep the exact name
        ''' LenderRequestedSpecified to stay paired with LenderRequested.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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
