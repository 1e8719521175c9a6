' A data-contract enum of order parties. DataContractSerializer exchanges each EnumMember-marked
' value by its name, so renaming a member breaks agreement with the other side. Unknown is 0 and
' is the default.
Imports System.Runtime.Serialization

Namespace Sytato
<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
 DataContract(Name:="OrderPartyType", [Namespace]:="http://tempuri.org/")> _
Public Enum OrderPartyType

    <EnumMember()> _
    Unknown

    <EnumMember()> _
    Buyer

    <EnumMember()> _
    Seller

    <EnumMember()> _
    Lender

    <EnumMember()> _
    Customer

    <EnumMember()> _
    Broker

    <EnumMember()> _
    PayoffLender

    <EnumMember()> _
    ListingAgent

    <EnumMember()> _
    SellerAgent

    <EnumMember()> _
    BuyerAgent

End Enum

End Namespace
