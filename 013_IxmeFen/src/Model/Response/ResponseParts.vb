' Maps parts of the rate service's XML reply onto classes that XmlSerializer can fill. Each public
' read/write property becomes a child element with the same name, except Error.Text, which holds
' the element's character data. The three Calculation classes share one shape: a Fee string plus
' an optional nested Error, and either can be missing from the reply. Classes with no members
' still let their elements be read, because by default the serializer skips child content it has
' no member for instead of failing. The enums fix the exact text allowed in their elements, and
' text outside their member names makes deserialization fail.
Imports System.Xml.Serialization

Namespace Model.Response
''' <summary>
''' The parts of the rate service's reply (Response and the classes beside it), in the form of the
''' classes beside them. The ones the rate form reads carry the members it reads; the
''' others are read as empty elements (their content is skipped).
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class [Error]

    ''' <summary>
    ''' Holds the element's text as read, with no trimming or parsing. It stays Nothing until a
    ''' value is read or set.
    ''' </summary>
    Private textField As String

    ''' <summary>
    ''' XmlText maps this property to the character data inside the Error element rather than to a
    ''' child element, so &lt;Error&gt;message&lt;/Error&gt; gives Text = "message".
    ''' </summary>
    <System.Xml.Serialization.XmlTextAttribute()> _
    Public Property Text() As String
        Get
            Return Me.textField
        End Get
        Set(value As String)
            ' No check is made here, so any string, including Nothing, is stored as given.
            Me.textField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class CalculationAssignment

    ''' <summary>
    ''' The fee is kept as the element's text with no numeric parsing, so its format can never make
    ''' deserialization fail. Turning it into a number is left to whoever reads it.
    ''' </summary>
    Private feeField As String

    ''' <summary>
    ''' With no XML attribute, this maps to a child element named Fee. If the reply has no Fee
    ''' element, the property stays Nothing.
    ''' </summary>
    Public Property Fee() As String
        Get
            Return Me.feeField
        End Get
        Set(value As String)
            Me.feeField = value
        End Set
    End Property

    ''' <summary>
    ''' Set only when the reply carries an Error child element, otherwise Nothing. Code that reads
    ''' Error.Text has to test this for Nothing first.
    ''' </summary>
    Private errorField As [Error]

    ''' <summary>
    ''' The brackets escape the VB keyword Error, so the property and its element can keep that
    ''' name. A property may share its name with its own type, as it does here.
    ''' </summary>
    Public Property [Error]() As [Error]
        Get
            Return Me.errorField
        End Get
        Set(value As [Error])
            ' Assigning Nothing removes the Error element from any XML written from this object.
            Me.errorField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class CalculationRelease

    ''' <summary>
    ''' Same shape as CalculationAssignment: a Fee element read as text and an optional Error
    ''' element, each Nothing when absent.
    ''' </summary>
    Private feeField As String

    Public Property Fee() As String
        Get
            Return Me.feeField
        End Get
        Set(value As String)
            Me.feeField = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing unless the reply's element for this class contains an Error child.
    ''' </summary>
    Private errorField As [Error]

    ''' <summary>
    ''' Bracketed for the same keyword reason as CalculationAssignment.Error. Its Text carries the
    ''' message for this part of the reply.
    ''' </summary>
    Public Property [Error]() As [Error]
        Get
            Return Me.errorField
        End Get
        Set(value As [Error])
            Me.errorField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class CalculationSubordination

    ''' <summary>
    ''' Also the Fee-plus-Error shape. The fee text is stored unparsed, so an empty Fee element is
    ''' not turned into zero.
    ''' </summary>
    Private feeField As String

    Public Property Fee() As String
        Get
            Return Me.feeField
        End Get
        Set(value As String)
            Me.feeField = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing when no Error child is present, so a missing error and a missing fee are told apart
    ''' only by testing each property.
    ''' </summary>
    Private errorField As [Error]

    ''' <summary>
    ''' Escaped like the other Error properties. It maps to a child element named Error holding an
    ''' Error instance.
    ''' </summary>
    Public Property [Error]() As [Error]
        Get
            Return Me.errorField
        End Get
        Set(value As [Error])
            Me.errorField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class Provider
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class CallForQuote
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class TitleResponseCallForQuote
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class AuditItem
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class DataRetax
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class SplitsSplit
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class DocumentResponse
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class DocumentLinksLink
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class SupplementalAddressAddress
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class RecordingWorksheetRecordingFeeNotes
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class RecordingWorksheetTaxes
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class RecordingWorksheetSearches
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class RecordingWorksheetRecordingNotes
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class RecordingWorksheetOfficial
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class RequestMortgage
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class RequestDeed
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class RequestAssignment
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class RequestRelease
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class RequestSubordination
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class GFERESPA2010
End Class

''' <summary>
''' XmlSerializer reads and writes these by member name, so the element text must be exactly PDF or
''' XML. Any other text, including lower case, makes deserialization throw an
''' InvalidOperationException.
''' </summary>
<Serializable(), _
 System.CodeDom.Compiler.GeneratedCode("xsd", "4.6.1055.0"), _
 XmlType(AnonymousType:=True)> _
Public Enum DocumentFormat

    '''<remarks/>
    PDF

    '''<remarks/>
    XML
End Enum

''' <summary>
''' Base64 is the only member, so this element accepts that exact text and nothing else. The enum
''' only names the encoding and does no decoding itself.
''' </summary>
<Serializable(), _
 System.CodeDom.Compiler.GeneratedCode("xsd", "4.6.1055.0"), _
 XmlType(AnonymousType:=True)> _
Public Enum DocumentEncoding

    '''<remarks/>
    Base64
End Enum

''' <summary>
''' The fourteen tax kinds are written by name, not by number. Their numeric values, 0 through 13,
''' follow declaration order, so inserting a member shifts every later number while the XML text
''' stays the same.
''' </summary>
<Serializable(), _
 System.CodeDom.Compiler.GeneratedCode("xsd", "4.6.1055.0"), _
 XmlType(AnonymousType:=True)> _
Public Enum CFPB2015CFPBTaxTaxType

    '''<remarks/>
    AuditorTransferFee

    '''<remarks/>
    DeedConservationFund

    '''<remarks/>
    DeedIntangibleTax

    '''<remarks/>
    DeedRecordationTax

    '''<remarks/>
    DeedTax

    '''<remarks/>
    GranteeTax

    '''<remarks/>
    GrantorTax

    '''<remarks/>
    LandBankTax

    '''<remarks/>
    MansionTax

    '''<remarks/>
    MortgageConservationFund

    '''<remarks/>
    MortgageIntangibleTax

    '''<remarks/>
    MortgageRecordationTax

    '''<remarks/>
    MortgageTax

    '''<remarks/>
    SalesDisclosureFormFee
End Enum

''' <summary>
''' State, County and City are the only texts accepted. As numbers they are 0, 1 and 2 in
''' declaration order, which matters only if a value is stored or compared as an integer.
''' </summary>
<Serializable(), _
 System.CodeDom.Compiler.GeneratedCode("xsd", "4.6.1055.0"), _
 XmlType(AnonymousType:=True)> _
Public Enum CFPB2015CFPBTaxTaxingEntityTaxingEntityJurisdiction

    '''<remarks/>
    State

    '''<remarks/>
    County

    '''<remarks/>
    City
End Enum

''' <summary>
''' IncludeInSchema:=False keeps this enum out of any schema exported from these types. Error is
''' bracketed because it is a VB keyword. The fourteen members take values 0 through 13 in the order
''' listed.
''' </summary>
<Serializable(), _
 System.CodeDom.Compiler.GeneratedCode("xsd", "4.6.1055.0"), _
 XmlType(IncludeInSchema:=False)> _
Public Enum ItemsChoiceType

    '''<remarks/>
    ComparisonOfGFEandHUD1Charges_1201

    '''<remarks/>
    ComparisonOfGFEandHUD1Charges_1203

    '''<remarks/>
    [Error]

    '''<remarks/>
    HUDLine1101

    '''<remarks/>
    HUDLine1103

    '''<remarks/>
    HUDLine1104

    '''<remarks/>
    HUDLine1105

    '''<remarks/>
    HUDLine1106

    '''<remarks/>
    HUDLine1201

    '''<remarks/>
    HUDLine1202

    '''<remarks/>
    HUDLine1203

    '''<remarks/>
    HUDLine1204

    '''<remarks/>
    HUDLine1205

    '''<remarks/>
    HUDLine1206
End Enum
End Namespace
