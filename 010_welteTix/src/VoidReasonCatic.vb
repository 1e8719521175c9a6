' Shows a dialog where a void reason is picked from a list fetched from the service. The caller
' sets clientId and emailAddress before showing it, because the Load handler reads both to build
' the request. On load, the JSON reply is turned into a list of reason objects and bound to the
' dropdown. The two buttons only set DialogResult to OK or Cancel and close, so the caller reads
' that result and the dropdown's selection.
Imports System.Runtime.Serialization
Imports System.Web.Script.Serialization

Public Class VoidReasonCatic

    Public clientId As Integer
    Public emailAddress As String = String.Empty
    Public cancel As Boolean = True
    Public reason As String = String.Empty

    Private Sub uxCancel_Click(sender As Object, e As EventArgs) Handles uxCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closing with OK is the confirm path; the chosen reason stays in the dropdown's selected item
    ''' and value.
    ''' </summary>
    Private Sub uxVoidReason_Click(sender As Object, e As EventArgs) Handles uxVoidReason.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub VoidReasonCatic_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The email is escaped so characters such as '@' or '+' cannot break the query string, and
        ' clientId is sent as plain digits.
        Dim response As String = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/CATIC/GetAllVoidReasons?emailAddress=" & Uri.EscapeDataString(emailAddress) & "&ClientID=" & CStr(clientId), String.Empty)
        ' Raising MaxJsonLength to Int32.MaxValue stops a long reason list from going over the
        ' serializer's default limit and throwing.
        Dim ser As JavaScriptSerializer = New JavaScriptSerializer With {
            .MaxJsonLength = Int32.MaxValue
            }

        Dim responseData As List(Of XRefVoidReasonsDto) = ser.Deserialize(Of List(Of XRefVoidReasonsDto))(response)
        ' A null or empty reply leaves the dropdown unbound rather than binding an empty source.
        If responseData IsNot Nothing AndAlso responseData.Count > 0 Then
            ' These member names must match the DTO's property names exactly; each item shows
            ' VoidReason and yields ID as its value.
            uxVoidReasonsDropdown.DisplayMember = "VoidReason"
            uxVoidReasonsDropdown.ValueMember = "ID"
            uxVoidReasonsDropdown.DataSource = responseData
        End If
    End Sub

    <DataContractAttribute()>
    Public Class XRefVoidReasonsDto
        <DataMemberAttribute()>
        Public Property FilterProperties() As String()
        <DataMemberAttribute()>
        Public Property ID() As Integer
        <DataMemberAttribute()>
        Public Property IsActive() As Boolean
        <DataMemberAttribute()>
        Public Property Key() As String
        <DataMemberAttribute()>
        Public Property UpdatePropertiesField() As String()
        <DataMemberAttribute()>
        Public Property VoidReason() As String
    End Class
End Class
