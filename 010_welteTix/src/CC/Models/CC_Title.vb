' Two xsd-generated enums that XmlSerializer writes by member name, so their XML text is
' lowercase. [new] is bracketed only because New is a keyword; it serializes as new.
Imports System.Xml.Serialization

Namespace CC.Models
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCode("xsd", "4.6.1055.0"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Enum TitleRequestPolicyType
    '<remarks/>
    [new]

    '<remarks/>
    reissue
End Enum
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCode("xsd", "4.6.1055.0"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Enum TitleRequestPropertyLoanType

    '<remarks/>
    sale

    '<remarks/>
    refinance
End Enum
End Namespace
