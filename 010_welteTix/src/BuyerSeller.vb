' Shows one client's unprocessed buyer/seller information sheets, fetched as JSON from the web
' API, in a grid where each row can be viewed, imported or deleted. Load resolves document storage
' and link credentials, then fills the grid. Each sheet is wrapped in a PlayerInfo carrying
' display strings and the file number looked up through a ccLink context. Command clicks open
' either a differences dialog or an import dialog. Accepted updates and deletions send a
' notification and call UpdateBuyerSellerInfoByID, and the grid is then rebuilt from the API.
' args, clientId and dataPath must be set before Load runs.
Imports welteTix.ccLink
Imports Telerik.WinControls.UI
Public Class BuyerSeller
    Public args As String()
    Public isAdmin As Boolean = False
    Public dbEngine As DbRoutines = Nothing
    Public dataPath As String = String.Empty
    Public creds As welteTix.Models.Credentials.LinkCredentials = Nothing
    Private oeSponsorsOnly As Boolean = False
    Public clientId As Integer = 0
    ''' <summary>
    ''' Set from args(0) during Load and passed unchanged to every dialog this form opens.
    ''' </summary>
    Private _docsInCloud As Boolean = False
    Public fileToOpen As String = String.Empty
    Private reportName As String = String.Empty
    Private _clientFeatures As ClientFeaturesAndUpdatesOnLaunch = Nothing
    ''' <summary>
    ''' Shared font instances are reused by every formatting event instead of creating a new font
    ''' for each cell.
    ''' </summary>
    Private Shared ReadOnly _headerFont As New Font("Segoe UI", 10, FontStyle.Bold)
    Private Shared ReadOnly _cellFont As New Font("Segoe UI", 10, FontStyle.Regular)

    ''' <summary>
    ''' Row object bound to the grid; BsFile stays empty when the sheet has no positive CCMasterID.
    ''' </summary>
    Public Class PlayerInfo
        Public Property BsSheet As tblBuyerSellerInformationSheet
        Public Property BsFile As String
        Public Property BsName As String
        Public Property BsType As String
        Public Property BsProperty As String
    End Class

    Private Sub BuyerSeller_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Load reads args(0), so an empty args array throws here; creds must load before
        ' NotificationText uses creds.userName.
        _docsInCloud = APIFunctions.AreDocsInCloudForAClient(args(0))
        creds = Classes.Credentials.GetLinkCredentials(dataPath)
        GetUnprocessedBuyerSellerInfoByClientID()
    End Sub

    Private Sub GetUnprocessedBuyerSellerInfoByClientID()
        Dim serializer As New System.Web.Script.Serialization.JavaScriptSerializer()
        ' Raising MaxJsonLength keeps a large sheet list from exceeding the serializer's default
        ' length limit.
        serializer.MaxJsonLength = Int32.MaxValue
        Dim result As String = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, $"Client/GetUnprocessedBuyerSellerInfoByClientID?ClientID={clientId}", "")
        Dim unprocessedBsList As List(Of tblBuyerSellerInformationSheet) = serializer.Deserialize(Of List(Of tblBuyerSellerInformationSheet))(result)

        ' The grid is cleared first, so it stays empty when the API returns no list.
        uxBuyerSellerGrid.DataSource = Nothing
        If Not unprocessedBsList Is Nothing Then
            Dim listWithFiles As New List(Of PlayerInfo)
            Using context As New ccLink.TelteNexClient
                For Each unprocessedBs In unprocessedBsList
                    Dim newBsInfo As New PlayerInfo
                    newBsInfo.BsSheet = unprocessedBs
                    newBsInfo.BsName = $"{unprocessedBs.PlayerFirstName} {unprocessedBs.PlayerLastName}".Trim
                    ' Example: PlayerType "BUYER" with sortOrder 2 becomes "Buyer 2"; a sortOrder
                    ' of 0 or Nothing leaves just "Buyer", because a Nothing comparison is treated
                    ' as False.
                    newBsInfo.BsType = StrConv(unprocessedBs.PlayerType, vbProperCase)
                    If unprocessedBs.sortOrder <> 0 Then
                        newBsInfo.BsType = newBsInfo.BsType & " " & unprocessedBs.sortOrder.ToString
                    End If
                    newBsInfo.BsFile = String.Empty
                    ' One context is shared by the whole loop, and the file number is only looked
                    ' up for a positive CCMasterID.
                    If unprocessedBs.CCMasterID > 0 Then
                        newBsInfo.BsFile = context.GetFileNoByCCMasterIDAndClientID(unprocessedBs.CCMasterID, unprocessedBs.ClientID)
                    End If
                    newBsInfo.BsProperty = HelperFunctions.MakeAddress(unprocessedBs.PropertyStreet, String.Empty, unprocessedBs.PropertyCity, unprocessedBs.PropertyState, unprocessedBs.PropertyZip)
                    listWithFiles.Add(newBsInfo)
                Next
            End Using
            ' Newest sheets come first, ordered by CreatedDateTime.
            listWithFiles = listWithFiles.OrderByDescending(Function(o) o.BsSheet.CreatedDateTime).ToList
            uxBuyerSellerGrid.DataSource = listWithFiles
            uxBuyerSellerGrid.GridViewElement.Font = New Font(New FontFamily("Segoe UI"), 10)
        End If
    End Sub

    Private Sub uxBuyerSellerGrid_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxBuyerSellerGrid.CommandCellClick
        ' Rows not bound to a PlayerInfo yield Nothing and are ignored.
        Dim pInfo As PlayerInfo = CType(e.Row.DataBoundItem, PlayerInfo)
        If Not pInfo Is Nothing Then
            Try
                Select Case e.Column.Name
                    Case "View"
                        ' The differences dialog opens only when CCMasterID > 0, sortOrder > 0 and
                        ' a matching local record exists; every other case opens the import
                        ' dialog, after a message when the record is missing.
                        If pInfo.BsSheet.CCMasterID > 0 Then
                            If Not pInfo.BsSheet.sortOrder Is Nothing AndAlso pInfo.BsSheet.sortOrder > 0 Then
                                Dim bsDAL As New BsInfoDAL(dataPath, dbEngine)
                                ' The local record key is the file number, the uppercased first
                                ' letter of PlayerType ("Seller" gives "S") and sortOrder; an
                                ' empty PlayerType makes Substring throw into the Catch below.
                                Dim bsFromCcl As BSINFO = bsDAL.GetRecord(pInfo.BsFile, pInfo.BsSheet.PlayerType.Substring(0, 1).ToUpper, pInfo.BsSheet.sortOrder)
                                If Not bsFromCcl Is Nothing Then
                                    Using frm As New BuyerSellerDifferences(pInfo.BsSheet, bsFromCcl, dbEngine, creds, pInfo.BsFile, dataPath, _docsInCloud)
                                        frm.ShowDialog()
                                        ' Notification and the server call happen only when the
                                        ' dialog reports updateData; closing it otherwise changes
                                        ' nothing.
                                        If frm.updateData Then
                                            Dim notificationMsg As String = NotificationText(pInfo)
                                            Dim headerMsg As String = $"{pInfo.BsSheet.PlayerType} updated"
                                            HelperFunctions.SendNotification(notificationMsg, headerMsg, pInfo.BsSheet.CCMasterID, "Update", pInfo.BsSheet.ClientID)
                                            ' The response text goes through CBool, so a
                                            ' non-boolean reply throws into the Catch.
                                            Dim updated As Boolean = CBool(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, $"Client/UpdateBuyerSellerInfoByID?ClientID={pInfo.BsSheet.ClientID}&id={pInfo.BsSheet.id}", ""))
                                        End If
                                    End Using
                                Else
                                    ' The user is told which file and position were expected
                                    ' before being offered an import instead.
                                    MessageBox.Show($"The record selected corresponds to {pInfo.BsSheet.PlayerType} {pInfo.BsSheet.sortOrder.ToString} for file number {pInfo.BsFile}. However, the {pInfo.BsSheet.PlayerType} does not exist.")
                                    Using frm As New BuyerSellerImport(pInfo.BsSheet, dbEngine, creds, dataPath, _docsInCloud)
                                        frm.ShowDialog()
                                    End Using
                                End If
                            Else
                                Using frm As New BuyerSellerImport(pInfo.BsSheet, dbEngine, creds, dataPath, _docsInCloud)
                                    frm.ShowDialog()
                                End Using
                            End If
                        Else
                            Using frm As New BuyerSellerImport(pInfo.BsSheet, dbEngine, creds, dataPath, _docsInCloud)
                                frm.ShowDialog()
                            End Using
                        End If
                    Case "Delete"
                        Dim action As DialogResult = MessageBox.Show("Delete selected record?", "Delete Record", MessageBoxButtons.YesNo)
                        If action = DialogResult.Yes Then
                            Dim notificationMsg As String = NotificationText(pInfo)
                            Dim headerMsg As String = $"{pInfo.BsSheet.PlayerType} deleted"
                            HelperFunctions.SendNotification(notificationMsg, headerMsg, pInfo.BsSheet.CCMasterID, "Deleted", pInfo.BsSheet.ClientID)
                            ' Deletion uses the same server call as an accepted update, preceded
                            ' by a "Deleted" notification.
                            Dim updated As Boolean = CBool(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, $"Client/UpdateBuyerSellerInfoByID?ClientID={pInfo.BsSheet.ClientID}&id={pInfo.BsSheet.id}", ""))
                        End If
                End Select
                ' The grid reloads after every command, including cancelled ones; it is skipped
                ' when an exception occurs.
                GetUnprocessedBuyerSellerInfoByClientID()
            Catch ex As Exception
                ' Errors are only shown to the user; the grid keeps its previous contents.
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Header cells get the bold font and all other cells the regular one.
    ''' </summary>
    Private Sub uxBuyerSellerGrid_ViewCellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxBuyerSellerGrid.ViewCellFormatting
        If TypeOf e.CellElement Is GridHeaderCellElement Then
            e.CellElement.Font = _headerFont
        Else
            e.CellElement.Font = _cellFont
        End If
    End Sub

    ''' <summary>
    ''' Both the update and delete paths use this text; only the header passed with it says which
    ''' action happened.
    ''' </summary>
    Private Function NotificationText(info As PlayerInfo) As String
        Return $"Update on file {info.BsFile}:{info.BsSheet.PlayerType} {info.BsSheet.PlayerFirstName} {info.BsSheet.PlayerLastName} added through Buyer/Seller screen by {creds.userName}"
    End Function
End Class
