' A data-contract enum of product field kinds, exchanged by member name, so renaming a member
' breaks compatibility. Date is a keyword, so that member is written as [Date].
Imports System.Runtime.Serialization

Namespace Sytato

<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
 DataContract(Name:="ProductFieldType", [Namespace]:="http://tempuri.org/")> _
Public Enum ProductFieldType

    <EnumMember()> _
    Text

    <EnumMember()> _
    Numeric

    <EnumMember()> _
    List

    <EnumMember()> _
    [Date]

    <EnumMember()> _
    YesNo

    <EnumMember()> _
    Currency

    <EnumMember()> _
    LongText

    <EnumMember()> _
    PickList

    <EnumMember()> _
    Password

End Enum

End Namespace
