' Holds one calculation result that XmlSerializer reads from or writes to XML. It has fee sections
' for each instrument, flat string amounts and notes, settlement-statement sections, and an error.
' Each property only stores and returns its backing field, so the class has no logic or checks:
' whatever the XML held, or a caller set, is what comes back. Two list properties can hold
' ordinary items mixed with Error elements, so a reader must check each item's type before using
' it.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace Model.Response



''' <summary>
''' XmlRoot with an empty namespace and IsNullable false lets a Calculation be the document element
''' with no namespace. AnonymousType leaves the type unnamed in the schema. DebuggerStepThrough
''' makes the debugger step over these accessors.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class Calculation
    Inherits Object
    
    ''' <summary>
    ''' Each instrument section is its own class; a Nothing section is left out of the written XML
    ''' rather than written as an empty or nil element.
    ''' </summary>
    Private deedField As CalculationDeed
    
    Private mortgageField As CalculationMortgage
    
    Private assignmentField As CalculationAssignment
    
    Private releaseField As CalculationRelease
    
    Private subordinationField As CalculationSubordination
    
    Private pOAField As CalculationPOA
    
    ''' <summary>
    ''' Amounts are kept as String exactly as they appear in the XML, with no parsing or format
    ''' check here. Code that adds or compares them must convert them itself and allow for Nothing
    ''' when the element was absent.
    ''' </summary>
    Private taxMapVerificationFeeField As String
    
    Private titleInsuranceField As String
    
    Private ownersTitleInsuranceField As String
    
    ''' <summary>
    ''' Declared as Object() because the HUD list can carry error entries beside its lines.
    ''' </summary>
    Private hUDField() As Object
    
    Private hUDRESPA2010Field As HUDRESPA2010
    
    Private cFPB2015Field() As CFPB2015CFPBTax
    
    Private gFERESPA2010Field As GFERESPA2010
    
    Private mortgageFeeField As String
    
    Private mortgageTaxField As String
    
    Private intangibleTaxField As String
    
    Private mortgageNoteField As String
    
    Private deedFeeField As String
    
    Private deedTaxField As String
    
    Private deedNoteField As String
    
    Private assumptionsField() As Object
    
    Private errorField As [Error]
    
    Public Property Deed() As CalculationDeed
        Get
            Return Me.deedField
        End Get
        Set
            Me.deedField = value
        End Set
    End Property
    
    Public Property Mortgage() As CalculationMortgage
        Get
            Return Me.mortgageField
        End Get
        Set
            Me.mortgageField = value
        End Set
    End Property
    
    Public Property Assignment() As CalculationAssignment
        Get
            Return Me.assignmentField
        End Get
        Set
            Me.assignmentField = value
        End Set
    End Property
    
    Public Property Release() As CalculationRelease
        Get
            Return Me.releaseField
        End Get
        Set
            Me.releaseField = value
        End Set
    End Property
    
    Public Property Subordination() As CalculationSubordination
        Get
            Return Me.subordinationField
        End Get
        Set
            Me.subordinationField = value
        End Set
    End Property
    
    Public Property POA() As CalculationPOA
        Get
            Return Me.pOAField
        End Get
        Set
            Me.pOAField = value
        End Set
    End Property
    
    Public Property TaxMapVerificationFee() As String
        Get
            Return Me.taxMapVerificationFeeField
        End Get
        Set
            Me.taxMapVerificationFeeField = value
        End Set
    End Property
    
    Public Property TitleInsurance() As String
        Get
            Return Me.titleInsuranceField
        End Get
        Set
            Me.titleInsuranceField = value
        End Set
    End Property
    
    Public Property OwnersTitleInsurance() As String
        Get
            Return Me.ownersTitleInsuranceField
        End Get
        Set
            Me.ownersTitleInsuranceField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Each HUDLine element becomes a HUDHUDLine and each Error element becomes an Error, kept in
    ''' document order. For example, a list read as HUDLine, Error, HUDLine gives three items with
    ''' the error in the middle, so test each item's type before casting.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("HUDLine", GetType(HUDHUDLine), IsNullable:=false),  _
     System.Xml.Serialization.XmlArrayItemAttribute(GetType([Error]), IsNullable:=false)>  _
    Public Property HUD() As Object()
        Get
            Return Me.hUDField
        End Get
        Set
            Me.hUDField = value
        End Set
    End Property
    
    ''' <summary>
    ''' HUDRESPA2010 and GFERESPA2010 are single sections, unlike HUD and CFPB2015, which are
    ''' arrays.
    ''' </summary>
    Public Property HUDRESPA2010() As HUDRESPA2010
        Get
            Return Me.hUDRESPA2010Field
        End Get
        Set
            Me.hUDRESPA2010Field = value
        End Set
    End Property
    
    ''' <summary>
    ''' Each CFPBTax element under CFPB2015 becomes one CFPB2015CFPBTax; with IsNullable false, a
    ''' Nothing entry is not written as a nil element.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("CFPBTax", IsNullable:=false)>  _
    Public Property CFPB2015() As CFPB2015CFPBTax()
        Get
            Return Me.cFPB2015Field
        End Get
        Set
            Me.cFPB2015Field = value
        End Set
    End Property
    
    Public Property GFERESPA2010() As GFERESPA2010
        Get
            Return Me.gFERESPA2010Field
        End Get
        Set
            Me.gFERESPA2010Field = value
        End Set
    End Property
    
    ''' <summary>
    ''' The mortgage and deed amounts come in matching fee, tax and note strings, with the same lack
    ''' of parsing as the other amounts.
    ''' </summary>
    Public Property MortgageFee() As String
        Get
            Return Me.mortgageFeeField
        End Get
        Set
            Me.mortgageFeeField = value
        End Set
    End Property
    
    Public Property MortgageTax() As String
        Get
            Return Me.mortgageTaxField
        End Get
        Set
            Me.mortgageTaxField = value
        End Set
    End Property
    
    Public Property IntangibleTax() As String
        Get
            Return Me.intangibleTaxField
        End Get
        Set
            Me.intangibleTaxField = value
        End Set
    End Property
    
    Public Property MortgageNote() As String
        Get
            Return Me.mortgageNoteField
        End Get
        Set
            Me.mortgageNoteField = value
        End Set
    End Property
    
    Public Property DeedFee() As String
        Get
            Return Me.deedFeeField
        End Get
        Set
            Me.deedFeeField = value
        End Set
    End Property
    
    Public Property DeedTax() As String
        Get
            Return Me.deedTaxField
        End Get
        Set
            Me.deedTaxField = value
        End Set
    End Property
    
    Public Property DeedNote() As String
        Get
            Return Me.deedNoteField
        End Get
        Set
            Me.deedNoteField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Assumption elements are read as plain String values and Error elements as Error objects in
    ''' the same array, so each item needs a TypeOf check before use.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("Assumption", GetType(String), IsNullable:=false),  _
     System.Xml.Serialization.XmlArrayItemAttribute(GetType([Error]), IsNullable:=false)>  _
    Public Property Assumptions() As Object()
        Get
            Return Me.assumptionsField
        End Get
        Set
            Me.assumptionsField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The brackets are needed because Error is a Visual Basic keyword, and the property shares its
    ''' name with its type. This Error belongs to the calculation as a whole, while Error items
    ''' inside HUD and Assumptions belong to those lists.
    ''' </summary>
    Public Property [Error]() As [Error]
        Get
            Return Me.errorField
        End Get
        Set
            Me.errorField = value
        End Set
    End Property
End Class


End Namespace
