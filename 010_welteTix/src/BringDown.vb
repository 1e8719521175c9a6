' A Windows form for requesting a title bringdown on one file from either of two title-search
' partners, which also lists that file's earlier bringdown requests. On load it reads the file's
' master record to preset the closing and need-by dates, fills the product list for the partner,
' and loads the history. Submit builds a partner-specific request, posts it to the web API and
' reloads the history. The public fields must be set before the form loads, because Load reads
' args(1) and args(2), and each request body uses creds.userName. Any other partner value gets an
' empty product list, and Submit does nothing.
Imports Newtonsoft.Json
Imports welteTix.ccLink

Public Class BringDown
    Public args() As String
    Public creds As Models.Credentials.LinkCredentials = Nothing
    ''' <summary>
    ''' Assigning Nothing to a Long gives 0, so this stays 0 until the caller sets it; clientId
    ''' below behaves the same way.
    ''' </summary>
    Public ccMasterId As Long = Nothing
    Public clientId As Integer = Nothing
    Public partner As String
    Public OrderID As String
    Public dbEngine As DbRoutines = Nothing

    Private Sub BringDown_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Day offset from the closing date: a closing on day D gives a need-by date of D−1.
        Dim iStartDate As Integer = -1
        ' Fallback when there is no closing date: the need-by date is five days after the current
        ' time.
        Dim iStartDays As Integer = 5

        ' args needs at least three entries. args(1) is trimmed for the lookup here but used
        ' untrimmed in the form title and as the Old Republic fileNo.
        Dim objMasterRepo As CcMasterDAL = New CcMasterDAL(args(2), dbEngine)
        Dim objMaster As CCMASTER = objMasterRepo.GetRecord(args(1).Trim())
        If Not objMaster Is Nothing Then
            If objMaster.CLOSEDATE.HasValue Then
                Dim dDate As Date = objMaster.CLOSEDATE.Value
                uxClosingDate.Value = dDate
                uxNeedByDate.Value = dDate.AddDays(iStartDate)
            Else
                uxNeedByDate.Value = Now.AddDays(iStartDays)
            End If
        Else
            uxNeedByDate.Value = Now.AddDays(iStartDays)
        End If

        Text = "BringDown" + " (" + Helper.GetPartner(partner) + ")" + " " + args(1)
        If partner = "WestcorTitleSearch" Then

            cboProduct.DisplayMember = "Value"
            cboProduct.ValueMember = "Key"
            ' The API returns a map of id to name. The name is shown and the id becomes the item's
            ' value, which WestCorBringDownSubmit later reads as eventID.
            cboProduct.DataSource = JsonConvert.DeserializeObject(Of Dictionary(Of Integer, String))(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Title/Westcor/Bringdown/GetWestCorBringDownTypes", ""))

        ElseIf partner = "OldRepublicTitleSearch" Then
            ' Old Republic products are two fixed strings, and only their text is sent with the
            ' request.
            cboProduct.Items.Add("Pre-Closing")
            cboProduct.Items.Add("Post Closing")
        End If

        GetBringDownHistory()

    End Sub

    Private Sub uxCancel_Click(sender As Object, e As EventArgs) Handles uxCancel.Click
        Me.Close()
    End Sub

    Private Sub uxSubmit_Click(sender As Object, e As EventArgs) Handles uxSubmit.Click

        If partner = "WestcorTitleSearch" Then
            WestCorBringDownSubmit()
            ' History is reloaded after every submit attempt, whether it succeeded or not.
            GetBringDownHistory()
        ElseIf partner = "OldRepublicTitleSearch" Then
            OldRepublicBringDownSubmit()
            GetBringDownHistory()
        End If


    End Sub
    Private Sub WestCorBringDownSubmit()
        ' CDate(Nothing) is the minimum DateTime value, so this check only rejects a picker still
        ' holding that value.
        If uxClosingDate.Value <> CDate(Nothing) Then
            If uxNeedByDate.Value <> CDate(Nothing) Then
                Try
                    Dim bringDownRequest As New WCBringDownRequest
                    bringDownRequest.closingDate = uxClosingDate.Value
                    bringDownRequest.comments = uxNotes.Text
                    bringDownRequest.emailID = creds.userName
                    ' Reads the dictionary key set as ValueMember. If no product is selected,
                    ' SelectedItem is Nothing and the resulting exception is reported by the Catch
                    ' below.
                    bringDownRequest.eventID = CInt(cboProduct.SelectedItem.Value)
                    bringDownRequest.orderID = OrderID
                    bringDownRequest.updateRequestDate = uxNeedByDate.Value
                    bringDownRequest.ProductType = cboProduct.SelectedItem.Text

                    ' The request is serialized to JSON and posted. The returned success flag
                    ' decides which message the user sees.
                    Dim jsonoOrderResponse As Response = JsonConvert.DeserializeObject(Of Response)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "TitleSearch/WCSendBringdown", JsonConvert.SerializeObject(bringDownRequest)))

                    If jsonoOrderResponse.success = True Then
                        MsgBox("Bringdown Submitted successfully.", MsgBoxStyle.Information, Text)
                        GetBringDownHistory()
                    Else
                        MsgBox("Error submiting bringdown : " + jsonoOrderResponse.ErrorMessage, MsgBoxStyle.Critical, Text)
                    End If
                Catch ex As Exception
                    MsgBox("Error submitting bringdown: " + ex.Message, MsgBoxStyle.Critical, Text)
                End Try
            Else
                MsgBox("Please select Need By Date")
            End If
        Else
            MsgBox("Please select Closing Date")
        End If
    End Sub

    Private Sub OldRepublicBringDownSubmit()
        If uxClosingDate.Value <> CDate(Nothing) Then
            If uxNeedByDate.Value <> CDate(Nothing) Then
                Try
                    Dim bringDownRequest As New OldRepublicBringDownRequest
                    bringDownRequest.closingDate = uxClosingDate.Value
                    bringDownRequest.comments = uxNotes.Text
                    bringDownRequest.emailID = creds.userName
                    ' Old Republic also needs the file number and client id, which the Westcor
                    ' request does not carry.
                    bringDownRequest.fileNo = args(1)
                    bringDownRequest.OrderId = OrderID
                    bringDownRequest.updateRequestDate = uxNeedByDate.Value
                    bringDownRequest.ProductType = cboProduct.SelectedItem.Text
                    bringDownRequest.ClientID = clientId
                    Dim jsonoOrderResponse As Response = JsonConvert.DeserializeObject(Of Response)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "TitleSearch/OldRepublic/OrderBringDown", JsonConvert.SerializeObject(bringDownRequest)))

                    If jsonoOrderResponse.success = True Then
                        MsgBox("Bringdown Submitted successfully.", MsgBoxStyle.Information, Text)
                        GetBringDownHistory()
                    Else
                        MsgBox("Error submiting bringdown : " + jsonoOrderResponse.ErrorMessage, MsgBoxStyle.Critical, Text)
                    End If
                Catch ex As Exception
                    MsgBox("Error submitting bringdown: " + ex.Message, MsgBoxStyle.Critical, Text)
                End Try
            Else
                MsgBox("Please select Need By Date")
            End If
        Else
            MsgBox("Please select Closing Date")
        End If
    End Sub


    Private Sub GetBringDownHistory()
        Dim bringDownReq As New TWBringDownRequest With {
            .ClientID = clientId,
            .ccMasterID = ccMasterId,
            .emailID = creds.userName,
            .orderNumber = OrderID
        }

        ' Both partners use the same history endpoint, keyed by client, master id, user and order
        ' number.
        Dim bringDownHistory As List(Of TitleSearchContent) = JsonConvert.DeserializeObject(Of List(Of TitleSearchContent))(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Title/Bringdown/GetOrderBringdownHistory", JsonConvert.SerializeObject(bringDownReq)))
        ' A null deserialization result, such as from a JSON null body, is treated as no history.
        If bringDownHistory Is Nothing Then bringDownHistory = New List(Of TitleSearchContent)

        If partner = "WestcorTitleSearch" Then
            Dim bringDownHistoryList As List(Of WCBringDownRequest) = New List(Of WCBringDownRequest)
            For Each bringDownObj As TitleSearchContent In bringDownHistory
                ' Each history entry stores the original request as JSON text. It is turned back
                ' into the partner's request type so the grid shows the fields that were
                ' submitted.
                Dim bdObj As WCBringDownRequest = JsonConvert.DeserializeObject(Of WCBringDownRequest)(bringDownObj.TitleSearchRequestcontent)
                bringDownHistoryList.Add(bdObj)
            Next
            rgBringdownHistory.DataSource = bringDownHistoryList
        ElseIf partner = "OldRepublicTitleSearch" Then
            Dim bringDownHistoryList As List(Of OldRepublicBringDownRequest) = New List(Of OldRepublicBringDownRequest)
            For Each bringDownObj As TitleSearchContent In bringDownHistory
                Dim bdObj As OldRepublicBringDownRequest = JsonConvert.DeserializeObject(Of OldRepublicBringDownRequest)(bringDownObj.TitleSearchRequestcontent)
                bringDownHistoryList.Add(bdObj)
            Next
            rgBringdownHistory.DataSource = bringDownHistoryList
        End If

    End Sub

    Private Sub cboProduct_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles cboProduct.SelectedIndexChanged

    End Sub

    Private Sub cboProduct_VisualListItemFormatting(sender As Object, args As Telerik.WinControls.UI.VisualItemFormattingEventArgs) Handles cboProduct.VisualListItemFormatting
        ' Gives every dropdown item the combo box's own font.
        args.VisualItem.Font = cboProduct.Font
    End Sub

End Class
