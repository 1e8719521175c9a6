' Defines the data shapes that service operations exchange. Most are data contracts in which only
' members marked DataMember are serialized. The classes hold no behavior and share no state:
' callers fill them and a serializer carries them across the wire. Failure is reported through
' fields rather than exceptions, using hasErrors with errorString, success with errormessage, or a
' bare errors or Errors string, so each caller must test whichever field its type has. ExportFile
' stands apart, carrying no contract attributes and grouping ccLink records.
Imports Newtonsoft.Json

''' <summary>
''' Its members are public fields, not properties, but DataMember treats both alike, so the
''' serialized shape matches the property-based classes below.
''' </summary>
<System.Runtime.Serialization.DataContract>
Public Class PRIBETORGetPermissionsResponse
    <Runtime.Serialization.DataMember>
    Public hasErrors As Boolean

    <Runtime.Serialization.DataMember>
    Public errorString As String

    ''' <summary>
    ''' This list stays Nothing unless the producer assigns one, so check it before iterating, even
    ''' when hasErrors is False.
    ''' </summary>
    <Runtime.Serialization.DataMember>
    Public PRIBETORPermissions As List(Of String)
End Class

<System.Runtime.Serialization.DataContract>
Public Class PRIBETORBranch_Agency
    <System.Runtime.Serialization.DataMember>
    Public Property Branch_Agency_Id As String
    <System.Runtime.Serialization.DataMember>
    Public Property Branch_Agency_Number As String
    <System.Runtime.Serialization.DataMember>
    Public Property Branch_Agency_Name As String
    <System.Runtime.Serialization.DataMember>
    Public Property Branch_Address As String
    <System.Runtime.Serialization.DataMember>
    Public Property Branch_City As String
    <System.Runtime.Serialization.DataMember>
    Public Property Branch_County As String
    <System.Runtime.Serialization.DataMember>
    Public Property Branch_State As String
    <System.Runtime.Serialization.DataMember>
    Public Property Branch_Zip As String
End Class

<System.Runtime.Serialization.DataContract>
Public Class PRIBETORProperty
    <System.Runtime.Serialization.DataMember>
    Public Property Property_Type_Id As String
    <System.Runtime.Serialization.DataMember>
    Public Property Property_Type_Desc As String
End Class

''' <summary>
''' DocumentType is an Integer, so a value the sender leaves out arrives as 0 rather than as an
''' empty value.
''' </summary>
<System.Runtime.Serialization.DataContract>
Public Class Attacheddocument
    <System.Runtime.Serialization.DataMember>
    Public Property DocumentType() As Integer
    <System.Runtime.Serialization.DataMember>
    Public Property FileName() As String
    <System.Runtime.Serialization.DataMember>
    Public Property FileContent() As String
End Class

<System.Runtime.Serialization.DataContract>
Public Class Requirementsandexception
    <System.Runtime.Serialization.DataMember>
    Public Property RequirementsAndExceptionsType() As String
    <System.Runtime.Serialization.DataMember>
    Public Property RequirementsAndExceptionsContent() As String
    <System.Runtime.Serialization.DataMember>
    Public Property SortOrder() As Integer
    <System.Runtime.Serialization.DataMember>
    Public Property IndentLevel() As Integer
    <System.Runtime.Serialization.DataMember>
    Public Property NumberItem() As Boolean
End Class

''' <summary>
''' Adds ssoToken to the members this type inherits from CSCValidateCredentialsResponse.
''' </summary>
<System.Runtime.Serialization.DataContract>
Public Class CSCSSOTokenResponse
    Inherits CSCValidateCredentialsResponse
    <System.Runtime.Serialization.DataMember>
    Public Property ssoToken As String
End Class

<Runtime.Serialization.DataContract>
Public Class WCPlantActionRequest
    <Runtime.Serialization.DataMember>
    Public Property orderID As String
    <Runtime.Serialization.DataMember>
    Public Property eventID As Integer
    <Runtime.Serialization.DataMember>
    Public Property comments As String
    ''' <summary>
    ''' DateTime is a value type, so closingDate and updateRequestDate can never be empty; one the
    ''' sender omits arrives as DateTime.MinValue, and the receiver must tell that apart from a real
    ''' date.
    ''' </summary>
    <Runtime.Serialization.DataMember>
    Public Property closingDate As DateTime
    <Runtime.Serialization.DataMember>
    Public Property updateRequestDate As DateTime
    <Runtime.Serialization.DataMember>
    Public Property emailID As String
    <Runtime.Serialization.DataMember>
    Public Property plantAction As String
End Class

''' <summary>
''' Test success first; neither errormessage nor plantActionResponse has a default, so either may be
''' Nothing.
''' </summary>
<Runtime.Serialization.DataContract>
Public Class PlantActionResp
    <Runtime.Serialization.DataMember>
    Public Property success As Boolean
    <Runtime.Serialization.DataMember>
    Public Property errormessage As String
    <Runtime.Serialization.DataMember>
    Public Property plantActionResponse As String
End Class

<Runtime.Serialization.DataContract>
Public Class DocumentBytesFromLink
    <Runtime.Serialization.DataMember>
    Public Property documentLink As String
End Class

''' <summary>
''' Here errors is a string, not a flag, and no success field exists, so callers can judge failure
''' only by whether it holds text.
''' </summary>
<Runtime.Serialization.DataContract>
Public Class ExactaLienSearchResult
    <Runtime.Serialization.DataMember>
    Public Property errors As String
    <Runtime.Serialization.DataMember>
    Public Property ExactaLienOrderNumber As String
    <Runtime.Serialization.DataMember>
    Public Property StarsOrderID As String
End Class

''' <summary>
''' An omitted TitlePlantOrderTypeID or ClientID arrives as 0, and an omitted CreatedDateTime as
''' DateTime.MinValue.
''' </summary>
<Runtime.Serialization.DataContract>
Public Class tblTitlePlantOrderType
    <Runtime.Serialization.DataMember>
    Public Property TitlePlantOrderTypeID() As Integer
    <Runtime.Serialization.DataMember>
    Public Property ClientID() As Integer
    <Runtime.Serialization.DataMember>
    Public Property OrderType() As String
    <Runtime.Serialization.DataMember>
    Public Property Active() As Boolean
    <Runtime.Serialization.DataMember>
    Public Property CreatedBy() As String
    <Runtime.Serialization.DataMember>
    Public Property CreatedDateTime() As DateTime
End Class

''' <summary>
''' Without contract attributes, every public property here takes part in serialization by default,
''' unlike the opt-in classes around it.
''' </summary>
Public Class ExportFile
    Public Property CCMASTER As ccLink.CCMASTER
    ''' <summary>
    ''' BSINFO, BSCORP and PROPERTY are arrays while the other records are single, so one export
    ''' holds exactly one CCMASTER, TICOMMIT, TIOWNER and TILENDER but any number of the three
    ''' arrayed records.
    ''' </summary>
    Public Property BSINFO As ccLink.BSINFO()
    Public Property BSCORP As ccLink.BSCORP()
    ''' <summary>
    ''' PROPERTY is a Visual Basic keyword, so the brackets are needed to use it as a member name.
    ''' </summary>
    Public Property [PROPERTY] As ccLink.PROPERTY()
    Public Property TICOMMIT As ccLink.TICOMMIT
    Public Property TIOWNER As ccLink.TIOWNER
    Public Property TILENDER As ccLink.TILENDER
End Class

<System.Runtime.Serialization.DataContract>
Public Class ReturnPreRequisitesClass
    ''' <summary>
    ''' The three lists have no initializer and stay Nothing until assigned. Since DataMember sets
    ''' no Name, each member's spelling, LetterTypeeCodeList included, is its serialized name, and
    ''' renaming one changes the contract.
    ''' </summary>
    <Runtime.Serialization.DataMember>
    Public Property BranchOfficeCodeList As List(Of BranchOfficeCodeClass)
    <Runtime.Serialization.DataMember>
    Public Property LetterTypeeCodeList As List(Of LetterTypeCodeClass)
    <Runtime.Serialization.DataMember>
    Public Property PolicyTypeCodeList As List(Of PolicyTypeCodeClass)

    ''' <summary>
    ''' These String.Empty initializers run only when the object is created with New.
    ''' DataContractSerializer skips constructors and initializers when deserializing, so a member
    ''' the sender omitted arrives as Nothing.
    ''' </summary>
    <Runtime.Serialization.DataMember>
    Public Property errorCode As String = String.Empty
    <Runtime.Serialization.DataMember>
    Public Property Errors As String = String.Empty
End Class

<System.Runtime.Serialization.DataContract>
Public Class BranchOfficeCodeClass
    ''' <summary>
    ''' The same caveat holds for this Name and Value pair: both are empty only on objects built
    ''' locally.
    ''' </summary>
    <Runtime.Serialization.DataMember>
    Public Property BranchOfficeName As String = String.Empty
    <Runtime.Serialization.DataMember>
    Public Property BranchOfficeValue As String = String.Empty
End Class

<System.Runtime.Serialization.DataContract>
Public Class LetterTypeCodeClass
    <Runtime.Serialization.DataMember>
    Public Property LetterTypeName As String = String.Empty
    <Runtime.Serialization.DataMember>
    Public Property LetterTypeValue As String = String.Empty
End Class

<System.Runtime.Serialization.DataContract>
Public Class PolicyTypeCodeClass
    <Runtime.Serialization.DataMember>
    Public Property PolicyTypeName As String = String.Empty
    <Runtime.Serialization.DataMember>
    Public Property PolicyTypeValue As String = String.Empty
End Class

<Runtime.Serialization.DataContract>
Public Class ReturnFNTICPLClass
    ''' <summary>
    ''' Unlike ReturnPreRequisitesClass, none of these members has a default, so every one is
    ''' Nothing until set.
    ''' </summary>
    <Runtime.Serialization.DataMember>
    Public Property strLetterPdfString As String
    <Runtime.Serialization.DataMember>
    Public Property strFileNumber As String
    <Runtime.Serialization.DataMember>
    Public Property strLetterID As String
    <Runtime.Serialization.DataMember>
    Public Property Errors As String
End Class

<Runtime.Serialization.DataContract>
Public Class ReturnFNTIJacketClass
    ''' <summary>
    ''' This class has the same layout as ReturnFNTICPLClass, with a policy number and PDF string in
    ''' place of the letter ID and letter PDF string.
    ''' </summary>
    <Runtime.Serialization.DataMember>
    Public Property strPolicyPdfString As String
    <Runtime.Serialization.DataMember>
    Public Property strFileNumber As String
    <Runtime.Serialization.DataMember>
    Public Property strPolicyNumber As String
    <Runtime.Serialization.DataMember>
    Public Property Errors As String
End Class
