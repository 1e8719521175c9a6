' Carries one endorsement across a data-contract boundary: a Checked flag, premium, remittance,
' tax and liability amounts, and identifying and transaction-code text. Each Decimal amount has a
' Boolean companion named with Specified. No logic in the class links a pair, so whoever fills the
' object has to set both halves.
Imports System.Runtime.Serialization

<DataContract()>
Public Class EndorsementData
    ''' <summary>
    ''' No DataMember gives a Name, so each serialized member name is the property name as written.
    ''' Renaming any property here changes the wire contract.
    ''' </summary>
    <DataMember>
    Public Property Checked As Boolean
    <DataMember>
    Public Property actualPremiumField As Decimal
    <DataMember>
    Public Property actualPremiumFieldSpecified As Boolean
    <DataMember>
    Public Property actualRemittanceField As Decimal
    <DataMember>
    Public Property actualRemittanceFieldSpecified As Boolean
    <DataMember>
    Public Property calculatedRemittanceField As Decimal
    <DataMember>
    Public Property calculatedRemittanceFieldSpecified As Boolean
    <DataMember>
    Public Property actualPremiumTaxField As Decimal
    <DataMember>
    Public Property actualPremiumTaxFieldSpecified As Boolean
    <DataMember>
    Public Property calculatedPremiumTaxField As Decimal
    <DataMember>
    Public Property calculatedPremiumTaxFieldSpecified As Boolean
    <DataMember>
    Public Property endorsementIDField As String
    <DataMember>
    Public Property endorsementNumberField As String
    <DataMember>
    Public Property liabilityField As Decimal
    <DataMember>
    Public Property liabilityFieldSpecified As Boolean
    <DataMember>
    Public Property nameField As String
    <DataMember>
    Public Property sytatoNameField As String
    <DataMember>
    Public Property transCodeField As String
    <DataMember>
    Public Property transCodeDescriptionField As String
    ''' <summary>
    ''' The date is already nullable but still has its own Specified flag. The two are set
    ''' independently, so they can disagree.
    ''' </summary>
    <DataMember>
    Public Property effectiveDateField As Nullable(Of DateTime)
    <DataMember>
    Public Property effectiveDateFieldSpecified As Boolean
    <DataMember>
    Public Property tPSIdentifierField As String
End Class
