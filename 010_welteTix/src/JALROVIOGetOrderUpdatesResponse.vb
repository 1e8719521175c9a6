' Adds a list of ccLink.tblTitleSearch rows to Response; the list starts as Nothing.
Imports System.Runtime.Serialization
Imports Newtonsoft.Json

<DataContract()>
Public Class JALROVIOGetOrderUpdatesResponse
    Inherits Response

    <DataMember()>
    Public Property titleSearches As List(Of ccLink.tblTitleSearch)

End Class
