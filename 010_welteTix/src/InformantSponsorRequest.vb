' Data contract that names a current user, a client and a master ID, and carries a list of integer
' sponsor IDs.
Imports System.Runtime.Serialization

<DataContract>
Public Class InformantSponsorRequest
	<DataMember>
	Public Property currentUserID As String = String.Empty
	<DataMember>
	Public Property FileClientID As Integer = 0
	<DataMember>
	Public Property ccMasterID As Long = 0
	<DataMember>
	Public Property SponsorList As List(Of Integer)
End Class
