Imports System.Runtime.Serialization

''' <summary>
''' One file whose order-made date was changed on the service, as client/GetChangedOrderMadeDateFilesForAClient
''' returns it (ccData.CheckAndChangeOrderMadeDate reads these members).
''' </summary>
<DataContract()>
Public Class tblChangeOrderMadeDateForAFile
    <DataMember()> Public Property CCMasterID As Long = 0
    <DataMember()> Public Property ClientID As Integer = 0
    <DataMember()> Public Property OrderMadeDate As Date?
End Class
