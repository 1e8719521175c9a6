' Carries ClientNo, FileNo and the caller's emailID, all starting empty; there is no separate
' county or vendor field.
Imports System.Runtime.Serialization
Imports Newtonsoft.Json

<DataContract()>
Public Class TheFundGetProductsForFipsCountyWithVendorRequest

    <DataMember()>
    Public Property ClientNo As String = String.Empty

    <DataMember()>
    Public Property FileNo As String = String.Empty

    <DataMember()>
    Public Property emailID As String = String.Empty

End Class
