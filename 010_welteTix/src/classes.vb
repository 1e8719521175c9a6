' Declares the data contracts exchanged with an external service: request shapes for creating a
' CPL and a policy jacket, the values each call returns, underwriter and settlement-provider
' choice lists, and wrappers around order responses. The classes hold no logic. Return and wrapper
' classes carry a hasErrors flag with errorDescription beside the payload. No DataMember sets a
' Name, so each member's spelling is its serialized name, and renaming or recasing a member
' changes the wire format.
Imports System.Runtime.Serialization

<DataContract()> Public Class Privilege
    <DataMember()> Public Property id As Integer
    <DataMember()> Public Property description As String
End Class

<DataContract()> Public Class TalveRiaAvailableunderwriter
    <DataMember()> Public Property underwriterId As String
    <DataMember()> Public Property displayName As String
End Class

''' <summary>
''' The property address is flattened into Property_* members, while lender details sit in a
''' separate LenderClass instance held by Lender.
''' </summary>
<DataContract()> Public Class PRIBETORCreateCPL

    <DataMember()> Public Property File_Number As String
    <DataMember()> Public Property Loan_Number As String
    ''' <summary>
    ''' Decimal keeps currency amounts exact, with no binary floating-point rounding.
    ''' </summary>
    <DataMember()> Public Property Liability_Amount As Decimal
    <DataMember()> Public Property Borrower_Names As String
    <DataMember()> Public Property Seller As String
    ''' <summary>
    ''' Date is a value type, so a request that never sets it still serializes the default Date
    ''' value rather than being omitted.
    ''' </summary>
    <DataMember()> Public Property Closing_Date As Date
    <DataMember()> Public Property Property_Type_Id As Integer
    <DataMember()> Public Property Property_Address_1 As String
    <DataMember()> Public Property Property_Address_2 As String
    <DataMember()> Public Property Property_City As String
    <DataMember()> Public Property Property_State As String
    <DataMember()> Public Property Property_Zip As String
    <DataMember()> Public Property Lender As LenderClass

End Class

<DataContract()> Public Class LenderClass

    <DataMember()> Public Property Lender_Clause As String
    <DataMember()> Public Property Lender_Name As String
    <DataMember()> Public Property Lender_Address_1 As String
    <DataMember()> Public Property Lender_Address_2 As String
    <DataMember()> Public Property Lender_City As String
    <DataMember()> Public Property Lender_State As String
    <DataMember()> Public Property Lender_Zip As String

End Class

<DataContract()> Public Class CPLReturnValues
    <DataMember()> Public Property Transaction_Number As String
    <DataMember()> Public Property CPL_Document As String
    ''' <summary>
    ''' The length arrives as a String, so callers must parse it before any numeric use.
    ''' </summary>
    <DataMember()> Public Property CPL_Document_Length As String
    <DataMember()> Public Property CPL_Document_Type As String
    ''' <summary>
    ''' Check this flag before reading the document members, since errorDescription carries the
    ''' failure text.
    ''' </summary>
    <DataMember()> Public Property hasErrors As Boolean
    <DataMember()> Public Property errorDescription As String
End Class

<DataContract()> Public Class PRIBETORCreateJacket
    ' this class defines the parameters needed to create a PRIBETOR Jacket
    <DataMember()> Public Property Policy_Jacket_Type_Id As Integer
    <DataMember()> Public Property Policy_Effective_Date As Date
    ''' <summary>
    ''' Owner and loan coverage are separate amounts, matching the separate owner's and loan
    ''' document groups in JacketReturnValues.
    ''' </summary>
    <DataMember()> Public Property Owners_Liability_Amount As Decimal
    <DataMember()> Public Property Loan_Liability_Amount As Decimal
    <DataMember()> Public Property Agency_File_Number As String
    <DataMember()> Public Property Property_Address_1 As String
    <DataMember()> Public Property Property_Address_2 As String
    <DataMember()> Public Property Property_City As String
    <DataMember()> Public Property Property_State As String
    <DataMember()> Public Property Property_Zip As String
End Class

<DataContract()> Public Class JacketReturnValues
    <DataMember()> Public Property Policy_Jacket_Id As String
    ''' <summary>
    ''' This is a String here but an Integer in PRIBETORCreateJacket, so comparing the two needs a
    ''' conversion.
    ''' </summary>
    <DataMember()> Public Property Policy_Jacket_Type_Id As String
    <DataMember()> Public Property Owners_Policy_Number As String
    <DataMember()> Public Property Owners_Policy_Document As String
    <DataMember()> Public Property Owners_Policy_Document_Length As String
    <DataMember()> Public Property Owners_Policy_Document_Type As String
    <DataMember()> Public Property Loan_Policy_Number As String
    <DataMember()> Public Property Loan_Policy_Document As String
    <DataMember()> Public Property Loan_Policy_Document_Length As String
    <DataMember()> Public Property Loan_Policy_Document_Type As String
    <DataMember()> Public Property hasErrors As Boolean
    <DataMember()> Public Property errorDescription As String
End Class

<DataContract()> Public Class TalveRiaUnderwriter
    ''' <summary>
    ''' Declared without an As clause, so the property is typed Object.
    ''' </summary>
    <DataMember()> Public Property underwriterFileNumber
    ''' <summary>
    ''' The selected id is an Integer while each underwriterId in the list is a String, so matching
    ''' a selection against the list needs a conversion.
    ''' </summary>
    <DataMember()> Public Property selectedUnderwriterId As Integer
    <DataMember()> Public Property availableUnderwriters As TalveRiaAvailableunderwriter()
End Class

<DataContract()> Public Class TalveRiaSettlementprovider
    ''' <summary>
    ''' Declared without an As clause, so the property is typed Object.
    ''' </summary>
    <DataMember()> Public Property selectedSettlementProviderKey
    <DataMember()> Public Property availableSettlementProviders As TalveRiaAvailablesettlementprovider()
End Class

<DataContract()> Public Class newGarbeTixOrderResponse
    ''' <summary>
    ''' These are public fields rather than properties, and DataMember opts fields into
    ''' serialization the same way.
    ''' </summary>
    <DataMember()> Public hasErrors As Boolean
    <DataMember()> Public errorDescription As String
    <DataMember()> Public orderResponse As AgOrderResponseRoot
    ''' <summary>
    ''' productID and product identify which ordered product the wrapped response belongs to.
    ''' </summary>
    <DataMember()> Public productID As Integer
    <DataMember()> Public product As String
End Class

<DataContract()> Public Class newGarbeTixOrderProductPDFResponse
    <DataMember()> Public hasErrors As Boolean
    <DataMember()> Public errorDescription As String
    <DataMember()> Public orderResponse As AgOrderProductPDFRoot
End Class

<DataContract()> Public Class AgOrderResponseMeta
    <DataMember()> Public Property session_id As Integer
    <DataMember()> Public Property integration_id As Integer
    <DataMember()> Public Property contact_id As Integer
    <DataMember()> Public Property environment As String
    <DataMember()> Public Property duration As Double
    ''' <summary>
    ''' The timestamp stays as raw text, so it is never parsed or validated here.
    ''' </summary>
    <DataMember()> Public Property datetime As String
    <DataMember()> Public Property request As String
    <DataMember()> Public Property uuid As String
End Class

''' <summary>
''' Envelope of the order response that pairs the payload in data with request metadata in meta.
''' </summary>
<DataContract()> Public Class AgOrderResponseRoot
    <DataMember()> Public Property data As AgOrderResponseData
    <DataMember()> Public Property meta As AgOrderResponseMeta
End Class

''' <summary>
''' The order answer that newGarbeTixOrderProductPDFResponse carries; nothing reads it yet.
''' </summary>
<DataContract()> Public Class AgOrderProductPDFRoot
End Class
