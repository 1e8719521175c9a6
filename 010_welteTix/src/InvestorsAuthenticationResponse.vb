' Serializable result of an authentication exchange: an error flag with its description, a token
' string, and lists of the issuing offices, settlement providers and underwriters available to the
' caller.
Imports System.Runtime.Serialization

<DataContract()> Public Class InvestorsAuthenticationResponse

    <DataMember> Public Property hasErrors As Boolean
    <DataMember> Public Property errorDescription As String
    <DataMember> Public Property authenticationToken As String
    <DataMember> Public Property invTitleAvailableIssuingOfficeList As List(Of TalveRiaAvailableissuingoffice)
    <DataMember> Public Property lInvTitleSettlementProviderList As List(Of TalveRiaAvailablesettlementprovider)
    <DataMember> Public Property lTalveRiaAvailableunderwriterList As List(Of TalveRiaAvailableunderwriter)

End Class
