' Declares the serializable message types exchanged by the web services: a general fault record, a
' document-move history record, a search record, a product update request, and several jacket
' metadata item types each paired with a list-carrying response type. Every class is a
' DataContract whose DataMember properties carry no explicit Name, so the property name is the
' wire member name, and renaming a property changes the contract clients see. Some response types
' inherit Response, while others declare their own success flag and ErrorMessage.
#Region " Imports "

Imports System.Runtime.Serialization

#End Region

#Region " General "

''' <summary>
''' All three members are plain strings with no fixed set of severity or code values enforced here.
''' </summary>
<DataContract()> Public Class Fault
    <DataMember()> Public Property Severity As String
    <DataMember()> Public Property Code As String
    <DataMember()> Public Property Message As String
End Class

#End Region

#Region " DocMover "

''' <summary>
''' clientID is an Integer but destinationClientId is a String, so callers must convert between the
''' two when comparing source and destination clients.
''' </summary>
<DataContract()> Public Class DocMoverHistoryRecord
    <DataMember()> Public Property clientID As Integer
    <DataMember()> Public Property sourcePath As String
    <DataMember()> Public Property destinationFile As String
    <DataMember()> Public Property movedBy As String
    <DataMember()> Public Property documentName As String
    <DataMember()> Public Property destinationClientId As String
End Class

#End Region

''' <summary>
''' CreatedDateTime is a non-nullable Date, so a message that omits it yields Date.MinValue rather
''' than Nothing.
''' </summary>
<DataContract()> Public Class tblPatriotSearch
    <DataMember()> Public Property id As Long
    <DataMember()> Public Property CCMasterID As Long
    <DataMember()> Public Property ClientID As Integer
    <DataMember()> Public Property CreatedBy As String
    <DataMember()> Public Property CreatedDateTime As Date
    <DataMember()> Public Property OrderNumber As String
End Class

''' <summary>
''' searchFromDate and neededByDate are non-nullable Dates, so an omitted value arrives as
''' Date.MinValue; documentIds has no initializer and is Nothing unless set or supplied in the
''' message.
''' </summary>
<DataContract()> Public Class TheFundSubmitProductUpdateRequest
    <DataMember()> Public Property emailID As String
    <DataMember()> Public Property clientNo As String
    <DataMember()> Public Property fileNo As String
    <DataMember()> Public Property productCode As String
    <DataMember()> Public Property TheFundOrderID As String
    <DataMember()> Public Property searchFromDate As Date
    <DataMember()> Public Property neededByDate As Date
    <DataMember()> Public Property notes As String
    <DataMember()> Public Property documentIds As List(Of Long)
End Class

''' <summary>
''' Flags and charges such as isDefault, AdditionalCharge and RiskRate travel as text, so any
''' numeric or boolean meaning must be parsed by the consumer.
''' </summary>
<DataContract()> Public Class JacketTypesMetaData
    <DataMember()> Public Property JacketFormName As String
    <DataMember()> Public Property isDefault As String
    <DataMember()> Public Property AdditionalCharge As String
    <DataMember()> Public Property SpecialCharge As String
    <DataMember()> Public Property MunicipalCode As String
    <DataMember()> Public Property PremiumTax As String
    <DataMember()> Public Property LenderSuccessorLanguage As String
    <DataMember()> Public Property TransCode As String
    <DataMember()> Public Property RiskRate As String
End Class

''' <summary>
''' Carries the jacket type list on top of whatever the Response base class provides.
''' </summary>
<DataContract()> Public Class JacketTypesMetaDataResponse
    Inherits Response
    <DataMember()> Public Property lJacketTypes As List(Of JacketTypesMetaData)
End Class

<DataContract()> Public Class JacketFormMetaData
    <DataMember()> Public Property Name As String
    ''' <summary>
    ''' The brackets let the keyword Default serve as a property name, and it is serialized as
    ''' Default.
    ''' </summary>
    <DataMember()> Public Property [Default] As String
End Class

''' <summary>
''' Reports its own success flag and ErrorMessage instead of inheriting Response, so callers should
''' check success before reading lJacketForm.
''' </summary>
<DataContract()> Public Class JacketFormMetaDataResponse
    <DataMember()> Public Property lJacketForm As List(Of JacketFormMetaData)
    <DataMember()> Public Property success As Boolean
    <DataMember()> Public Property ErrorMessage As String
End Class

<DataContract()> Public Class JacketEndorsementMetaData
    <DataMember()> Public Property EndorsementName As String
End Class

<DataContract()> Public Class JacketEndorsementMetaDataResponse
    <DataMember()> Public Property lJacketEndorsements As List(Of JacketEndorsementMetaData)
    <DataMember()> Public Property success As Boolean
    <DataMember()> Public Property ErrorMessage As String
End Class

<DataContract()> Public Class JacketShortFormEndorsementsMetaData
    <DataMember()> Public Property Name As String
End Class

<DataContract()> Public Class JacketShortFormEndorsementsMetaDataResponse
    Inherits Response
    <DataMember()> Public Property lJacketShortFormEndorsements As List(Of JacketShortFormEndorsementsMetaData)
End Class

<DataContract()> Public Class JacketFormDetailsMetaData
    <DataMember()> Public Property Name As String
    <DataMember()> Public Property Type As String
    <DataMember()> Public Property Limit As String
End Class

<DataContract()> Public Class JacketFormDetailsMetaDataResponse
    Inherits Response
    <DataMember()> Public Property lJacketFormDetails As List(Of JacketFormDetailsMetaData)
End Class

<DataContract()> Public Class SuccessorLanguageListMetaData
    <DataMember()> Public Property Text As String
End Class

<DataContract()> Public Class SuccessorLanguageListMetaDataResponse
    Inherits Response
    <DataMember()> Public Property lSuccessorLanguageList As List(Of SuccessorLanguageListMetaData)
End Class

''' <summary>
''' Declared before its item type, which is valid because type order in a file does not matter.
''' </summary>
<DataContract()> Public Class JacketSpecialChargeTransCodesMetaDataResponse
    <DataMember()> Public Property lJacketSpecialChargeTransCodes As List(Of JacketSpecialChargeTransCodesMetaData)
    <DataMember()> Public Property success As Boolean
    <DataMember()> Public Property ErrorMessage As String
End Class

<DataContract()> Public Class JacketSpecialChargeTransCodesMetaData
    <DataMember()> Public Property Value As String
    <DataMember()> Public Property Description As String
End Class

''' <summary>
''' Has the same shape as the special-charge trans code types but stays a separate contract, so
''' either can change without affecting the other.
''' </summary>
<DataContract()> Public Class JacketTransCodesMetaDataResponse
    <DataMember()> Public Property lJacketTransCodes As List(Of JacketTransCodesMetaData)
    <DataMember()> Public Property success As Boolean
    <DataMember()> Public Property ErrorMessage As String
End Class

<DataContract()> Public Class JacketTransCodesMetaData
    <DataMember()> Public Property Value As String
    <DataMember()> Public Property Description As String
End Class

<DataContract()> Public Class AdditionalChargeMetaData
    <DataMember()> Public Property Name As String
End Class

''' <summary>
''' Like the other non-inherited responses, an error is signaled through success and ErrorMessage,
''' and lAdditionalChargeList may be Nothing in that case.
''' </summary>
<DataContract()> Public Class AdditionalChargeMetaDataResponse
    <DataMember()> Public Property lAdditionalChargeList As List(Of AdditionalChargeMetaData)
    <DataMember()> Public Property success As Boolean
    <DataMember()> Public Property ErrorMessage As String
End Class
