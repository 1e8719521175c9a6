' Data contracts for the order-type lookup. The response holds a Result, an array of OrderType
' entries and error details, while SurveyType is a separate ID and description pair.
Imports System.Runtime.Serialization

<DataContract()>
Public Class LienSearchOrderTypesResponse
    <DataMember()> Public Property Result As Result
    ''' <summary>
    ''' OrderTypes has no initializer, so it is Nothing, not an empty array, when unset.
    ''' </summary>
    <DataMember()> Public Property OrderTypes As OrderType()
    <DataMember()> Public Property Errors As ValidationErrors
    <DataMember()> Public Property ErrorDescription As String = String.Empty
End Class

<DataContract()>
Public Class OrderType
    <DataMember()> Public Property ExtensionData As String = String.Empty
    <DataMember()> Public Property OrderTypeID As Int32 = 0
    <DataMember()> Public Property OrderTypeDescription As String = String.Empty
End Class

<DataContract()>
Public Class SurveyType
    ''' <summary>
    ''' SurveyTypeID is a string, unlike the Int32 OrderTypeID.
    ''' </summary>
    <DataMember()> Public Property SurveyTypeID As String = String.Empty
    <DataMember()> Public Property SurveyTypeDescription As String = String.Empty
End Class
