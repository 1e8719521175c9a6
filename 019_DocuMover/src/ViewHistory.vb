' Shows the history of moved documents for one branch's client over a date range. On load, the
' branch dropdown is filled with branches sorted by name, and both date pickers default to now.
' Clicking start reads the chosen branch's COMPANY.LF file to get a serial, reshapes it into a
' client reference, and looks up the client id. It then GETs the history from the API and binds
' the returned JSON list to the grid.
Imports System.IO
Imports System.Net
Imports System.Web.Script.Serialization

Public Class ViewHistory
    Public clientId As Integer = 0
    Private Sub ViewHistory_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Branches
        Dim branchList As List(Of dalreZa.Branches.Branch) = dalreZa.Branches.GetSettings().Branches.OrderBy(Function(s) s.name).ToList()
        uxBranchTargetDropDown.DisplayMember = "name"
        uxBranchTargetDropDown.ValueMember = "path"
        ' DataSource is assigned after DisplayMember and ValueMember, so each item shows its name
        ' and yields its path as SelectedValue.
        uxBranchTargetDropDown.DataSource = branchList

        'Dates
        uxFromDate.Value = Now
        uxToDate.Value = Now

        ' This runs after the DataSource is bound, and it selects an item only if the current
        ' branch path equals one of the listed paths.
        uxBranchTargetDropDown.SelectedValue = MainForm.branchCurrent.Path
    End Sub

    Private Sub uxStart_Click(sender As Object, e As EventArgs) Handles uxStart.Click
        LoadDocuMoverHistory()
    End Sub

    Private Sub LoadDocuMoverHistory()
        ' This local shadows the class field, so only the local value is sent; it stays 0 when no
        ' client is found, and the request still goes out with ClientID=0.
        Dim clientId As Integer = 0
        Dim clientFullRef As String = String.Empty
        Dim targetBranchPath As String = String.Empty
        targetBranchPath = uxBranchTargetDropDown.SelectedValue

        'This will get the clientId from the License file
        If Not File.Exists(String.Format("{0}COMPANY.LF", targetBranchPath)) Then
            MessageBox.Show(String.Format("License file not found...{0}{1}", vbCrLf, targetBranchPath))
            Exit Sub
        End If

        Dim LF As New SKCLNET.LFile()
        'This is the open the license file
        LF.LFOpenFlags = 0
        LF.LFType = 1
        LF.LFPassword = "LICENSE_FILE_PASSWORD"
        LF.CPAlgorithm = 1 << 16
        LF.CPTolerance = 20

        LF.LFName = String.Format("{0}COMPANY.LF", targetBranchPath)
        'This will check if the file is open and if not will display this message.
        If LF.LFHandle = 0 Then
            'need to tell them we could not get license file 
            MessageBox.Show(String.Format("Could not open license file.{0}{1}{2}", vbCrLf, vbCrLf, String.Format("{0}COMPANY.LF", targetBranchPath)))
            Exit Sub
        End If
        clientFullRef = LF.SerialText.Trim()
        'This will parse the license file and get the client ref
        If clientFullRef.Split("-").Length - 1 > 1 Then
            Dim lastdash As Integer = clientFullRef.LastIndexOf("-")
            clientFullRef = clientFullRef.Substring(0, lastdash) & clientFullRef.Substring(lastdash + 1)
        End If
        LF.LFClose()
        LF = Nothing

        Dim client As welteTix.ccLink.tblClient
        'If we opened the license file we now can search by ClientNumber
        Using myCC As New welteTix.ccLink.TelteNexClient()
            client = myCC.GetClientByClientNo(clientFullRef)
        End Using
        If Not client Is Nothing Then
            clientId = client.ClientId
        End If

        ' Only the date part is sent, as month-day-year with dashes; the time of day is dropped.
        Dim request As WebRequest = WebRequest.Create(welteTix.APIFunctions.MakeRequestPath("documents/getDocuMoverHistory?ClientID=" & clientId & "&FromDate=" & uxFromDate.Value.ToString("MM-dd-yyyy") & "&ToDate=" & uxToDate.Value.ToString("MM-dd-yyyy")))
        request.Method = "GET"
        request.Timeout = 60000
        request.ContentType = "application/json"
        ' This sets the protocols for the whole process, so it must run before GetResponse opens
        ' the connection.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls Or SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12

        Dim serializer As New JavaScriptSerializer With {
            .MaxJsonLength = Int32.MaxValue
        }
        Dim historyList As New List(Of tblDocuMoverHistory)
        Using responseReader As New StreamReader(request.GetResponse().GetResponseStream())
            Dim json As String = responseReader.ReadToEnd()
            historyList = serializer.Deserialize(Of List(Of tblDocuMoverHistory))(json)
        End Using

        uxHistoryGrid.DataSource = historyList
        welteTix.HelperFunctions.ResizeGridColumns(uxHistoryGrid)
    End Sub

    ''' <summary>
    ''' Property names must match the JSON keys for deserialization, and the grid builds its columns
    ''' from these properties.
    ''' </summary>
    Private Class tblDocuMoverHistory
        Public Property id As Long
        Public Property ClientID As Integer
        Public Property DestinationClientID As Integer
        Public Property SourcePath As String
        Public Property DestinationFile As String
        Public Property MovedBy As String
        Public Property CreatedDateTime As DateTime
        Public Property DocumentName As String
    End Class
End Class
