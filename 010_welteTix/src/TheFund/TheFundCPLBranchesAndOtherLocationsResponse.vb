' Response that adds two lists of ExternalBranch values, one for branches and one for other
' locations, to the members inherited from Response.
Namespace TheFund
<Runtime.Serialization.DataContract>
Public Class TheFundCPLBranchesAndOtherLocationsResponse
    Inherits Response

    <Runtime.Serialization.DataMember>
    Public Property theFundBranchList As List(Of welteTix.TheFund.ExternalBranch)
    <Runtime.Serialization.DataMember>
    Public Property theFundOtherLocationsList As List(Of welteTix.TheFund.ExternalBranch)
End Class
End Namespace
