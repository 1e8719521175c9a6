' Extends Response with a serializable key/value map of trading partners, Nothing until assigned.
Imports System.Runtime.Serialization

<DataContract()> _
Public Class OldRepublicTradingPartners
    Inherits Response
    <DataMember()> Public Property tradingPartners As Dictionary(Of String, String)
End Class
