' Enumerations generated by the xsd tool from an XML schema, each giving the fixed set of values a
' field may hold when XmlSerializer reads or writes it. XmlSerializer writes an enum value as its
' member name, so the text in the XML must match a name here exactly, including case, and an
' unrecognised name makes deserialization fail. XmlType with AnonymousType marks each one as an
' inline schema type rather than a named one. Each enum numbers its members from 0 in declaration
' order, so an unassigned field holds the first member.
Imports System.Xml.Serialization

Namespace CC.Models

''' <summary>
''' Seventeen members numbered 0 to 16, so AppraisalReport2 is 0 and is what an unassigned field
''' holds. Adding a member anywhere but the end renumbers the later ones. That matters only where
''' the number is stored, since the XML carries the name.
''' </summary>
<Serializable(), _
System.CodeDom.Compiler.GeneratedCode("xsd", "4.6.1055.0"), _
XmlType(AnonymousType:=True)> _
Public Enum AppraisalRequestAppraisalProductCode

    '''<remarks/>
    AppraisalReport2

    '''<remarks/>
    Form1004_InteriorSingleFamily

    '''<remarks/>
    Form1025_InteriorMultiFamily

    '''<remarks/>
    Form1073_InteriorCondominium

    '''<remarks/>
    Form2055_ExteriorSingleFamily

    '''<remarks/>
    Form1004_FHAInteriorSingleFamily

    '''<remarks/>
    Form1025_FHAInteriorMultiFamily

    '''<remarks/>
    Form1073_FHAInteriorCondominium

    '''<remarks/>
    Form2055_FHAExteriorSingleFamily

    '''<remarks/>
    Form2090_InteriorCooperative

    '''<remarks/>
    Form1004D_UpdateReport

    '''<remarks/>
    Form1004D_UpdateReport2

    '''<remarks/>
    Form1004D_CompletionReport

    '''<remarks/>
    Form1004D_CompletionReport2

    '''<remarks/>
    Form1004D_CompletionReport3

    '''<remarks/>
    Form1004D_DisasterReport

    '''<remarks/>
    Form1004D_DisasterReport2
End Enum

''' <summary>
''' Unknown is last, with value 2, so an unassigned field reads as AMC, not Unknown.
''' </summary>
<Serializable(), _
System.CodeDom.Compiler.GeneratedCode("xsd", "4.6.1055.0"), _
XmlType(AnonymousType:=True)> _
Public Enum AppraisalRequestEngagementType

    '''<remarks/>
    AMC

    '''<remarks/>
    Direct

    '''<remarks/>
    Unknown
End Enum

''' <summary>
''' Individual is 0, the default for a new value.
''' </summary>
<Serializable(), _
System.CodeDom.Compiler.GeneratedCode("xsd", "4.6.1055.0"), _
XmlType(AnonymousType:=True)> _
Public Enum CreditRequestRequestType

    '''<remarks/>
    Individual

    '''<remarks/>
    Joint
End Enum

<Serializable(), _
System.CodeDom.Compiler.GeneratedCode("xsd", "4.6.1055.0"), _
XmlType(AnonymousType:=True)> _
Public Enum DocumentRequestDocumentFormat

    '''<remarks/>
    PDF

    '''<remarks/>
    XML
End Enum

''' <summary>
''' FirstLien is 0 and the default; Other follows the four lien positions, as 4.
''' </summary>
<Serializable(), _
System.CodeDom.Compiler.GeneratedCode("xsd", "4.6.1055.0"), _
XmlType(AnonymousType:=True)> _
Public Enum RequestInfoLoanLienPriorityType

    '''<remarks/>
    FirstLien

    '''<remarks/>
    SecondLien

    '''<remarks/>
    ThirdLien

    '''<remarks/>
    FourthLien

    '''<remarks/>
    Other
End Enum

''' <summary>
''' Unknown is value 4, so an unset field holds MortgageModification rather than Unknown.
''' </summary>
<Serializable(), _
System.CodeDom.Compiler.GeneratedCode("xsd", "4.6.1055.0"), _
XmlType(AnonymousType:=True)> _
Public Enum RequestInfoLoanLoanPurpose

    '''<remarks/>
    MortgageModification

    '''<remarks/>
    Other

    '''<remarks/>
    Purchase

    '''<remarks/>
    Refinance

    '''<remarks/>
    Unknown
End Enum

<Serializable(), _
System.CodeDom.Compiler.GeneratedCode("xsd", "4.6.1055.0"), _
XmlType(AnonymousType:=True)> _
Public Enum RequestInfoLoanMortgageType

    '''<remarks/>
    Conventional

    '''<remarks/>
    FHA

    '''<remarks/>
    StateAgency

    '''<remarks/>
    USDARuralDevelopment

    '''<remarks/>
    VA
End Enum

''' <summary>
''' Step is a Visual Basic keyword, so the member is written as [Step]; the brackets are not part of
''' the name, and the XML text is Step.
''' </summary>
<Serializable(), _
System.CodeDom.Compiler.GeneratedCode("xsd", "4.6.1055.0"), _
XmlType(AnonymousType:=True)> _
Public Enum RequestInfoLoanRateType

    '''<remarks/>
    AdjustableRate

    '''<remarks/>
    Fixed

    '''<remarks/>
    GEM

    '''<remarks/>
    GPM

    '''<remarks/>
    GraduatedPaymentARM

    '''<remarks/>
    RateImprovementMortgage

    '''<remarks/>
    ReverseMortgage

    '''<remarks/>
    [Step]

    '''<remarks/>
    Other
End Enum

<Serializable(), _
System.CodeDom.Compiler.GeneratedCode("xsd", "4.6.1055.0"), _
XmlType(AnonymousType:=True)> _
Public Enum RequestInfoPropertyAttachmentType

    '''<remarks/>
    Attached

    '''<remarks/>
    Detached

    '''<remarks/>
    SemiDetached
End Enum

<Serializable(), _
System.CodeDom.Compiler.GeneratedCode("xsd", "4.6.1055.0"), _
XmlType(AnonymousType:=True)> _
Public Enum RequestInfoPropertyBuildingStatus

    '''<remarks/>
    Complete

    '''<remarks/>
    Existing

    '''<remarks/>
    Incomplete

    '''<remarks/>
    Proposed

    '''<remarks/>
    SubjectToAlteration

    '''<remarks/>
    SubjectToAlterationImprovementRepairAndRehabilitation

    '''<remarks/>
    SubstantiallyRehabilitated

    '''<remarks/>
    UnderConstruction

    '''<remarks/>
    Other
End Enum

<Serializable(), _
System.CodeDom.Compiler.GeneratedCode("xsd", "4.6.1055.0"), _
XmlType(AnonymousType:=True)> _
Public Enum RequestInfoPropertyConstructionMethod

    '''<remarks/>
    LogHome

    '''<remarks/>
    Manufactured

    '''<remarks/>
    MobileHome

    '''<remarks/>
    Modular

    '''<remarks/>
    OnFrameModular

    '''<remarks/>
    SiteBuilt

    '''<remarks/>
    Other
End Enum

''' <summary>
''' Unknown is value 5, so an unassigned field holds Cooperative.
''' </summary>
<Serializable(), _
System.CodeDom.Compiler.GeneratedCode("xsd", "4.6.1055.0"), _
XmlType(AnonymousType:=True)> _
Public Enum RequestInfoPropertyProjectLegalStructure

    '''<remarks/>
    Cooperative

    '''<remarks/>
    CommonInterestApartment

    '''<remarks/>
    Condominium

    '''<remarks/>
    Condotel

    '''<remarks/>
    MixedUseCondo

    '''<remarks/>
    Unknown
End Enum

<Serializable(), _
System.CodeDom.Compiler.GeneratedCode("xsd", "4.6.1055.0"), _
XmlType(AnonymousType:=True)> _
Public Enum RequestInfoPropertyPropertyUse

    '''<remarks/>
    Investment

    '''<remarks/>
    PrimaryResidence

    '''<remarks/>
    SecondHome

    '''<remarks/>
    Other
End Enum

''' <summary>
''' This enum has no Unknown member, so an unassigned field holds GFE, value 0.
''' </summary>
<Serializable(), _
System.CodeDom.Compiler.GeneratedCode("xsd", "4.6.1055.0"), _
XmlType(AnonymousType:=True)> _
Public Enum RequestPurpose

    '''<remarks/>
    GFE

    '''<remarks/>
    HUD1

    '''<remarks/>
    HUD1A

    '''<remarks/>
    Preliminary

    '''<remarks/>
    Pricing
End Enum

End Namespace
