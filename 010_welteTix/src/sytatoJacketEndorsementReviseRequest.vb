''' <summary>
''' Holds the data for revising a policy jacket's endorsements as plain properties with no logic:
''' client, order and jacket identifiers, policy dates and amounts, prior-policy and property
''' details, and lists of endorsement revisions and question answers; EndorsementReviseData extends
''' EndorsementData with a revise type.
''' </summary>
Public Class sytatoJacketEndorsementReviseRequest
    Public Property emailAddress As String
    Public Property ClientID As Integer
    Public Property CCMasterID As Long
    Public Property OrderID As String
    Public Property OrderNumber As String
    Public Property policyNumber As String
    Public Property cpljacketID As Long
    ''' <summary>
    ''' Nullable, so either date can be left unset; the Decimal amounts below have no such state and
    ''' read as zero when unassigned.
    ''' </summary>
    Public Property effectiveDate As Date?
    Public Property priorPolicyDate As Date?
    Public Property remittance As Decimal
    Public Property liabilityamount As Decimal
    Public Property grossPremium As Decimal
    Public Property priorLiabilityamount As Decimal
    Public Property priorPolicyNumber As String
    Public Property priorPolicyUnderwriter As String
    Public Property municipalCode As String
    Public Property propertyCountyName As String
    Public Property propertyType As String
    Public Property propertyIdentifier As Integer
    Public Property agencyName As String
    Public Property locationName As String
    ''' <summary>
    ''' Both lists stay Nothing until a caller assigns them, so code reading them must check before
    ''' iterating.
    ''' </summary>
    Public Property endorsementList As List(Of EndorsementReviseData)
    Public Property questionAnswersList As List(Of questionAnswer)
    Public Property priorPolicyType As String
End Class

<Runtime.Serialization.DataContract()> Public Class EndorsementReviseData : Inherits EndorsementData
    ''' <summary>
    ''' Under DataContractSerializer only DataMember-marked members are serialized, so this added
    ''' revise type carries the attribute.
    ''' </summary>
    <Runtime.Serialization.DataMember()> Public Property endorsementReviseType As String
End Class

''' <summary>
''' One answer to an underwriter's question, sent in a jacket request's questionAnswersList; the
''' callers send the list empty.
''' </summary>
<Runtime.Serialization.DataContract()> Public Class questionAnswer
End Class
