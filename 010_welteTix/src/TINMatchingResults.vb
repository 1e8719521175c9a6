' On load, the form looks up a client id for clientNo and requests that client's TIN matching
' results from the year given in year onward. It posts the request as JSON to the configured API
' and binds the returned rows to RadGridView1. Cell formatting turns the numeric submission status
' and IRS code into readable text. Row formatting paints processed rows whose IRS code is not a
' match in red. The submit button collects rows with IRS codes 1 to 4 into errorList, and the two
' radio buttons are kept in opposite states.
Imports TXTextControl
Imports System.Net
Imports System.IO
Imports System.Web.Script.Serialization
Imports System.Configuration
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports welteTix.ccLink
Public Class TINMatchingResults
    ''' <summary>
    ''' The caller must set clientNo and year before the form loads, because Load reads both and
    ''' builds the minimum results date from year.
    ''' </summary>
    Public clientNo As String = String.Empty
    Public year As String = String.Empty

    ''' <summary>
    ''' Only Load assigns this field, and the submit handler loops over its data, so a submit click
    ''' relies on Load having finished a request.
    ''' </summary>
    Private myResponse As TinMatchingModel.RetrieveTINMatchResultsResponse
    ''' <summary>
    ''' Cleared and rebuilt on every submit click, with one entry for each returned row whose
    ''' irsCode is 1, 2, 3 or 4.
    ''' </summary>
    Private errorList As New List(Of TinMatchingModel.RetrieveTINMatchResultsRespErrors)

    Private Sub TINMatchingResults_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim clientId As Integer = 0
        Using telteNexAPI As New TelteNexClient

            clientId = telteNexAPI.GetClientIDByClientNo(clientNo)
        End Using

        ' A zero id is treated as a failed lookup, so the form shows the id, closes, and sends no
        ' request.
        If clientId = 0 Then
            MessageBox.Show("ClientID = 0")
            Me.Close()
            Exit Sub
        End If

        Dim request As WebRequest = WebRequest.Create(MakeRequestPath("1099/RetreiveTINmatchresults"))
        request.Method = "POST"
        ' The timeout is in milliseconds, so 60000 allows 60 seconds for the request stream and
        ' the response.
        request.Timeout = 60000
        request.ContentType = "application/json"
        ' ServicePointManager is process-wide, so this protocol set also applies to every later
        ' connection the application opens.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls Or SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12

        Dim serializer As New JavaScriptSerializer()
        ' Raising MaxJsonLength to Int32.MaxValue lets a large result set deserialize instead of
        ' failing at the serializer's default length limit.
        serializer.MaxJsonLength = Int32.MaxValue
        Dim APIRequest As New TinMatchingModel.RetrieveTINMatchResultsRequest()

        APIRequest.clientID = clientId.ToString
        APIRequest.titleID = String.Empty
        APIRequest.platform = "CC"
        ' For year "2023" this gives 1 January 2023, and 01/01 reads the same whether the month or
        ' the day comes first; an empty or non-numeric year makes CDate throw.
        APIRequest.minresultsDate = CDate("01/01/" & year)

        Dim postData As String = serializer.Serialize(APIRequest)
        ' ContentLength must be the UTF-8 byte count rather than the character count, because
        ' non-ASCII characters encode to more than one byte.
        Dim byteArray() As Byte = System.Text.Encoding.UTF8.GetBytes(postData)
        request.ContentLength = byteArray.Length

        ' The body must be fully written and the stream closed before GetResponse is called, or
        ' the request is not complete.
        Using dataStream = request.GetRequestStream()
            dataStream.Write(byteArray, 0, byteArray.Length)
        End Using

        ' Get the response  
        Using reader As New StreamReader(request.GetResponse().GetResponseStream())
            Dim responseFromServer = reader.ReadToEnd()
            ' The JSON is mapped onto RetrieveTINMatchResultsResponse by property name, and its
            ' data list becomes the grid's rows.
            myResponse = serializer.Deserialize(Of TinMatchingModel.RetrieveTINMatchResultsResponse)(responseFromServer)
        End Using

        ' Binding the list makes the grid raise CellFormatting and RowFormatting for each row and
        ' cell it displays.
        RadGridView1.DataSource = myResponse.data
    End Sub

    ''' <summary>
    ''' Ensures exactly one "/" between the configured base and the path, so "api" plus "1099/X"
    ''' gives "api/1099/X". The path must not start with "/". A missing BrariZaAPI setting
    ''' throws on ToString.
    ''' </summary>
    Public Shared Function MakeRequestPath(path As String) As String

        Dim API As String = ConfigurationManager.AppSettings("BrariZaAPI").ToString
        If Microsoft.VisualBasic.Right(API, 1) <> "/" Then
            API += "/"
        End If
        Return API + path
    End Function

    Private Sub uxSubmitTinMatching_Click(sender As Object, e As EventArgs) Handles uxSubmitTinMatching.Click

        errorList.Clear()
        For Each response As TinMatchingModel.RetrieveTINMatchResultsResp In myResponse.data
            Dim respError As TinMatchingModel.RetrieveTINMatchResultsRespErrors = Nothing

            ' Only codes 1 to 4 produce an error entry, and codes such as 0 or 5 to 8 are skipped.
            ' For example, a row with irsCode 3 adds an entry whose irsError reads that the
            ' name/TIN combination does not match.
            Select Case response.irsCode
                Case 1, 2, 3, 4
                    respError = New TinMatchingModel.RetrieveTINMatchResultsRespErrors
                    respError.clientID = response.clientID
                    respError.titleID = response.titleID
                    respError.payeeSequenceNo = response.payeeSequenceNo
                    respError.Name = response.Name

                    ' These texts match the ones CellFormatting shows for the same codes, so a
                    ' wording change needs to be made in both places.
                    Select Case response.irsCode
                        Case 1
                            respError.irsError = "TIN was missing or TIN is not a 9 digit number"
                        Case 2
                            respError.irsError = "TIN entered is not currently issued"
                        Case 3
                            respError.irsError = "The name/TIN combination does not match IRS records"
                        Case 4
                            respError.irsError = "Invalid TIN Matching request"
                    End Select

                    errorList.Add(respError)
            End Select
        Next

    End Sub

    Private Sub RadGridView1_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles RadGridView1.CellFormatting
        ' The column name is lower-cased, so a column named "SubmissionStatus" or "IrsCode" still
        ' matches these cases.
        Select Case e.Column.Name.ToLower()
            Case "submissionstatus"

                ' A null status shows "Unprocessed", the same as 0, while a value outside 0 to 2
                ' keeps the grid's default text.
                If e.CellElement.Value IsNot Nothing Then
                    Select Case e.CellElement.Value.ToString
                        Case "0"
                            e.CellElement.Text = "Unprocessed"
                        Case "1"
                            e.CellElement.Text = "Processed, Awaiting Results"

                        Case "2"
                            e.CellElement.Text = "Processed"

                    End Select
                Else
                    e.CellElement.Text = "Unprocessed"
                End If
                Exit Sub

            Case "irscode"

                If e.CellElement.Value IsNot Nothing Then
                    Select Case e.CellElement.Value.ToString
                        Case "0"
                            e.CellElement.Text = "The name/TIN combination matches IRS records"
                        Case "1"
                            e.CellElement.Text = "TIN was missing or TIN is not a 9 digit number"
                        Case "2"
                            e.CellElement.Text = "TIN entered is not currently issued"
                        Case "3"
                            e.CellElement.Text = "The name/TIN combination does not match IRS records"
                        Case "4"
                            e.CellElement.Text = "Invalid TIN Matching request"
                        Case "5"
                            e.CellElement.Text = "Duplicate TIN Matching request"
                        Case "6"
                            e.CellElement.Text = "Matched on SSN"
                        Case "7"
                            e.CellElement.Text = "Matched on EIN"
                        Case "8"
                            e.CellElement.Text = "Matched on both EIN and SSN - matching TIN and name control is found only on both the EIN/NC and NAP DM1 databases"
                    End Select
                Else
                    ' A null IRS code is shown blank, and a code outside 0 to 8 keeps its raw
                    ' value as text.
                    e.CellElement.Text = String.Empty
                End If
        End Select
    End Sub

    Private Sub RadGridView1_Click(sender As Object, e As EventArgs) Handles RadGridView1.Click

    End Sub

    Private Sub RadGridView1_Disposed(sender As Object, e As EventArgs) Handles RadGridView1.Disposed

    End Sub

    Private Sub RadGridView1_RowFormatting(sender As Object, e As Telerik.WinControls.UI.RowFormattingEventArgs) Handles RadGridView1.RowFormatting
        ' The grid reuses row elements for different records, so every branch below either sets or
        ' resets the local style values. Without this, a red style set for one record would stay
        ' on whichever record later fills that element.
        Dim row As TinMatchingModel.RetrieveTINMatchResultsResp = TryCast(e.RowElement.Data.DataBoundItem, TinMatchingModel.RetrieveTINMatchResultsResp)

        'Data bound item might be nothing on init,
        If row IsNot Nothing Then
            ' Only rows with SubmissionStatus 2, which CellFormatting shows as "Processed", are
            ' judged. Codes 0, 6, 7 and 8 count as matches and keep the theme's colours.
            If row.SubmissionStatus = 2 Then
                'Completed
                Select Case row.irsCode
                    Case 0, 6, 7, 8
                        e.RowElement.ResetValue(LightVisualElement.ForeColorProperty, Telerik.WinControls.ValueResetFlags.Local)
                        e.RowElement.ResetValue(LightVisualElement.BackColorProperty, Telerik.WinControls.ValueResetFlags.Local)
                        e.RowElement.ResetValue(LightVisualElement.GradientStyleProperty, Telerik.WinControls.ValueResetFlags.Local)
                        e.RowElement.ResetValue(LightVisualElement.DrawFillProperty, Telerik.WinControls.ValueResetFlags.Local)
                    Case Else
                        'Error
                        If e.RowElement.VisualState = "GridDataRowElement" Then
                            e.RowElement.DrawFill = True
                            e.RowElement.GradientStyle = GradientStyles.Solid
                            e.RowElement.ForeColor = Color.White
                            e.RowElement.BackColor = Color.Red
                        Else
                            e.RowElement.ResetValue(LightVisualElement.ForeColorProperty, Telerik.WinControls.ValueResetFlags.Local)
                            e.RowElement.ResetValue(LightVisualElement.BackColorProperty, Telerik.WinControls.ValueResetFlags.Local)
                            e.RowElement.ResetValue(LightVisualElement.GradientStyleProperty, Telerik.WinControls.ValueResetFlags.Local)
                            e.RowElement.ResetValue(LightVisualElement.DrawFillProperty, Telerik.WinControls.ValueResetFlags.Local)
                        End If

                End Select
            Else
                e.RowElement.ResetValue(LightVisualElement.ForeColorProperty, Telerik.WinControls.ValueResetFlags.Local)
                e.RowElement.ResetValue(LightVisualElement.BackColorProperty, Telerik.WinControls.ValueResetFlags.Local)
                e.RowElement.ResetValue(LightVisualElement.GradientStyleProperty, Telerik.WinControls.ValueResetFlags.Local)
                e.RowElement.ResetValue(LightVisualElement.DrawFillProperty, Telerik.WinControls.ValueResetFlags.Local)

            End If
        Else
            e.RowElement.ResetValue(LightVisualElement.ForeColorProperty, Telerik.WinControls.ValueResetFlags.Local)
            e.RowElement.ResetValue(LightVisualElement.BackColorProperty, Telerik.WinControls.ValueResetFlags.Local)
            e.RowElement.ResetValue(LightVisualElement.GradientStyleProperty, Telerik.WinControls.ValueResetFlags.Local)
            e.RowElement.ResetValue(LightVisualElement.DrawFillProperty, Telerik.WinControls.ValueResetFlags.Local)

        End If


    End Sub

    ''' <summary>
    ''' Each handler sets the other button to the opposite state, which raises the other handler in
    ''' turn. That handler then assigns this button the state it already has, so the exchange stops
    ''' there.
    ''' </summary>
    Private Sub uxErrorRadioButton_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles uxErrorRadioButton.ToggleStateChanged
        If args.ToggleState = Enumerations.ToggleState.On Then
            uxAllRadioButton.ToggleState = Enumerations.ToggleState.Off
        Else
            uxAllRadioButton.ToggleState = Enumerations.ToggleState.On
        End If
    End Sub

    Private Sub uxAllRadioButton_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles uxAllRadioButton.ToggleStateChanged
        If args.ToggleState = Enumerations.ToggleState.On Then
            uxErrorRadioButton.ToggleState = Enumerations.ToggleState.Off
        Else
            uxErrorRadioButton.ToggleState = Enumerations.ToggleState.On
        End If
    End Sub
End Class
