' Data shapes for the JALROVIO exchanges. The response types are marked DataContract, so their
' DataMember properties are serialized alongside the members inherited from Response.
' JALROVIOGetCplRequest is a plain class that gathers file, office, underwriter, login, lender and
' closing details for a CPL call. The offices response returns lookup tables and party lists, and
' the CPL response returns a policy number, a jacket ID and a list of AgentNetDocument items.
Imports System.Runtime.Serialization
Imports services.rennomex.com.entity.agentnet.v2._0
#Region "JALROVIOOfficesresponse"
<DataContract()>
Public Class JALROVIOOfficesresponse
    Inherits Response
    <DataMember()> Public Property offices As Dictionary(Of String, String)
    <DataMember()> Public Property underWriters As Dictionary(Of String, String)
    <DataMember()> Public Property OfficeID As String
    <DataMember()> Public Property UnderwriterCode As String
    <DataMember()> Public Property CPlTypes As List(Of AGENTNET_TYPE_DATA)
    <DataMember()> Public Property myLenders As List(Of AGENTNET_PARTY)
    <DataMember()> Public Property firms As List(Of AGENTNET_PARTY)
    <DataMember()> Public Property lockinOfficeandUnderwriterCode As Boolean
End Class
<DataContract()>
Public Class JALROVIOSecondPartyResponse
    Inherits Response
    <DataMember()> Public Property parties As List(Of AGENTNET_PARTY)
End Class
''' <summary>
''' Unlike its neighbours, this class has no DataContract attribute. Every property starts at its
''' type default: Nothing, 0, False, or Date.MinValue for ClosingDate.
''' </summary>
Public Class JALROVIOGetCplRequest
    Public Property fileNo As String
    Public Property ccMasterID As Long
    Public Property ClientID As Integer
    Public Property OfficeID As String
    Public Property propState As String
    Public Property UWCode As String
    Public Property cplType As AGENTNET_TYPE_DATA
    Public Property namedValues As List(Of AGENTNET_NAME_VALUE)
    Public Property username As String
    Public Property password As String
    Public Property emailAddress As String
    Public Property firmID As String
    Public Property firmName As String
    Public Property UseCPLAddress As Boolean
    Public Property ClosingDate As Date
    Public Property closingParty As www.mismo.org.residential._2009.schemas.v32.PARTY
    Public Property loanNumber As String
    Public Property UseFileLender As Boolean
    Public Property savetoMyLender As Boolean
    Public Property SelectedLender As services.rennomex.com.entity.agentnet.v2._0.AGENTNET_PARTY
    Public Property multiplecplforCovParty As Boolean
End Class
<DataContract()>
Public Class JALROVIOGetCplResponse
    Inherits Response
    <DataMember()> Public Property policyNumber As String
    <DataMember()> Public Property JacketID As String
    <DataMember()> Public Property documents As List(Of AgentNetDocument)
End Class

''' <summary>
''' These properties have no access modifier, which makes them Public in Visual Basic, so all three
''' are serialized like the explicitly Public members above.
''' </summary>
<DataContract()>
Public Class AgentNetDocument
    <DataMember()> Property documentName As String
    <DataMember()> Property base64 As String
    <DataMember()> Property PolicyTypeCategory As String

End Class
#End Region
