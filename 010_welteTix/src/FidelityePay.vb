' Runs a Fidelity ePay window: the user picks a state, then a jacket agent, then ticks pending
' files and a bank, and pays the selected files. Choosing a state starts the agent lookup.
' Choosing an agent starts two loads in parallel: the agent's pending files and the agent's banks.
' The banks and agents lookups share one background worker, whose completion handler tells them
' apart by the result's type. Paying posts the selected files and the bank token, reloads the
' pending files, and shows the returned confirmations in a dialog.
Imports Newtonsoft.Json
Imports Telerik.WinControls.UI

Public Class FidelityePay
    ''' <summary>
    ''' Supplies the user name sent as the email address on every API call and in the pay request.
    ''' </summary>
    Public creds As welteTix.Models.Credentials.LinkCredentials = Nothing
    Public clientId As Integer = 0
    Dim _docs As New List(Of AttachDocuments)

    ''' <summary>
    ''' Worker that loads the selected agent's pending files.
    ''' </summary>
    Private WithEvents _filesThread As New System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Worker shared by the agents load (argument 1) and the banks load (argument 2).
    ''' </summary>
    Private WithEvents _initializeThread As New System.ComponentModel.BackgroundWorker

    Private Sub FidelityePay_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Text = "Services Gateway - Fidelity ePay"
        uxState.DisplayMember = "name" : uxState.ValueMember = "abbreviation"
        uxState.DataSource = StateRoutinesClass.LoadStates(True)
        ' Setting the default selection raises uxState_SelectedIndexChanged, which starts the
        ' first agents load.
        uxState.SelectedValue = "FL"
    End Sub
    Private Sub uxState_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxState.SelectedIndexChanged
        ' RunWorkerAsync throws while the worker is running, so a state change made during a load
        ' is ignored rather than queued.
        If uxState.SelectedItem IsNot Nothing AndAlso Not String.IsNullOrEmpty(uxState.SelectedValue) AndAlso Not _initializeThread.IsBusy Then
            AgentsWaitingBar.Visible = True
            AgentsWaitingBar.StartWaiting()

            ' Send 1 for Jacket Agents
            _initializeThread.RunWorkerAsync(1)
        End If
    End Sub

#Region "Load the Initial Dropdown Controls"


    Private Sub _initializeThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _initializeThread.DoWork
        Try

            ' The argument selects the lookup: 1 loads agents for the chosen state, 2 loads banks
            ' for the chosen agent.
            Dim _responseType As Integer = CInt(e.Argument)

            If _responseType = 1 Then
                ' The user name is URI-escaped so characters such as '@' or '+' survive in the
                ' query string.
                e.Result = JsonConvert.DeserializeObject(Of GetJacketAgentsResponse)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, $"Fidelity/EscrowTrax/GetJacketAgents?state={uxState.Text}&emailAddress={Uri.EscapeDataString(creds.userName)}", String.Empty))
            ElseIf _responseType = 2 Then
                e.Result = JsonConvert.DeserializeObject(Of BanksePayResponse)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, $"Fidelity/ePay/GetBanksForePay?agentNumber={uxJacketAgent.SelectedItem.Value}&emailAddress={Uri.EscapeDataString(creds.userName)}", String.Empty))
            End If

        Catch ex As Exception
            ' A failed call or parse leaves e.Result as Nothing, which the completion handler
            ' treats as nothing to show.
            Console.WriteLine(ex.Message)
        End Try

    End Sub

    Private Sub _initializeThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _initializeThread.RunWorkerCompleted
        AgentsWaitingBar.Visible = False
        AgentsWaitingBar.StopWaiting()

        If e.Result Is Nothing Then Exit Sub

        ' Any result that is not a banks response is taken to be the agents response.
        If e.Result.GetType Is GetType(BanksePayResponse) Then
            'load banks drop down.
            Dim resp As BanksePayResponse = CType(e.Result, BanksePayResponse)
            If resp.success Then
                ' The bank shows its TokenTruc text. btnPay_Click reads the Token from the bound
                ' bank object, not from this value member.
                uxBanks.DisplayMember = "TokenTruc" : uxBanks.ValueMember = "AccountNumber"
                uxBanks.DataSource = resp.banks
            Else
                MsgBox("Error getting Banks : " & resp.ErrorMessage, vbCritical, Me.Text)
                uxBanks.DataSource = Nothing
            End If
        Else
            Dim resp As GetJacketAgentsResponse = CType(e.Result, GetJacketAgentsResponse)
            If resp.success Then
                uxJacketAgent.DisplayMember = "Display" : uxJacketAgent.ValueMember = "agentNumber"
                ' Binding a new agents list can raise uxJacketAgent_SelectedIndexChanged, which
                ' starts the files and banks loads.
                uxJacketAgent.DataSource = resp.agents
            Else
                uxJacketAgent.DataSource = Nothing
                MsgBox("Error getting Agents : " & resp.ErrorMessage, vbCritical, Me.Text)
            End If
        End If
    End Sub

#End Region

#Region "Load the Pending Files"


    Private Sub uxJacketAgent_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxJacketAgent.SelectedIndexChanged
        ' An agent change made while files, agents or banks are loading starts no new load.
        If uxJacketAgent.SelectedItem IsNot Nothing AndAlso Not uxJacketAgent.SelectedValue = String.Empty AndAlso Not _filesThread.IsBusy AndAlso Not _initializeThread.IsBusy Then
            ordersWaitingBar.Visible = True : ordersWaitingBar.StartWaiting()
            _filesThread.RunWorkerAsync()
            ' The guard above already checked that this worker is idle, so both loads can start
            ' without throwing.
            _initializeThread.RunWorkerAsync(2)
        End If
    End Sub
    Private Sub _filesThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _filesThread.DoWork
        Try
            ' Runs on the worker thread and reads the agent number straight from the dropdown's
            ' selected item.
            e.Result = JsonConvert.DeserializeObject(Of FileInfoForEpayResponse)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, $"Fidelity/ePay/GetFileBalancesForEPay?agentNumber={uxJacketAgent.SelectedItem.Value}&emailAddress={Uri.EscapeDataString(creds.userName)}", String.Empty))

        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try

    End Sub
    Private Sub _filesThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _filesThread.RunWorkerCompleted
        ' A new list has no ticked files yet, so the totals are reset before the list is bound.
        lblePayAmt.Text = 0
        lblTotalFiles.Text = 0

        ordersWaitingBar.Visible = False : ordersWaitingBar.StopWaiting()
        If e.Result IsNot Nothing Then
            Dim resp As FileInfoForEpayResponse = e.Result
            If resp.success Then
                If resp.fileInfo IsNot Nothing Then
                    uxPendingFiles.DataSource = resp.fileInfo
                Else
                    uxPendingFiles.DataSource = Nothing
                End If
            Else
                ' On failure the previous grid contents stay in place.
                MsgBox(resp.ErrorMessage, vbCritical, Me.Text)
            End If
        End If

    End Sub

#End Region

    Private Sub btnPay_Click(sender As Object, e As EventArgs) Handles btnPay.Click
        Dim filesForEPay As New List(Of FileInfoForEpay)

        Dim list As List(Of FileInfoForEpay) = CType(uxPendingFiles.DataSource, List(Of FileInfoForEpay))
        ' An empty grid is treated as an empty list, so the next check reports that no file is
        ' selected.
        If list Is Nothing Then list = New List(Of FileInfoForEpay)

        filesForEPay = list.Where(Function(i) i.Selected = True).ToList

        If filesForEPay.Count = 0 Then
            MsgBox("Please select a file to ePay")
            Exit Sub
        End If

        ' A bank list that failed to load or is empty has no selected bank to pay from.
        If uxBanks.SelectedItem Is Nothing Then
            MsgBox("Please select a bank to ePay")
            Exit Sub
        End If

        Dim ePayData As New EPayRequest
        ' The bank token comes from the bound BanksForEPay object rather than from the dropdown's
        ' AccountNumber value.
        Dim _bank As BanksForEPay = CType(uxBanks.SelectedItem.DataBoundItem, BanksForEPay)
        ePayData.BankToken = _bank.Token
        ' Each ticked file contributes its possibly edited ePayAmount as the amount sent for that
        ' file number.
        ePayData.FileAllocations = filesForEPay.Select(Function(i) New EPayFileInEPayRequest() With {.FileAmount = i.ePayAmount, .FileNumber = i.FileNumber}).ToList
        ePayData.emailAddress = creds.userName
        ePayData.ClientID = clientId

        ' The post runs on the UI thread, so the window does not respond until the API returns.
        Dim result As EPayResponse = JsonConvert.DeserializeObject(Of EPayResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Fidelity/ePay/PayThroughEPay", JsonConvert.SerializeObject(ePayData)))

        If result.success Then
            ordersWaitingBar.Visible = True : ordersWaitingBar.StartWaiting()
            ' Reloads the pending files so the grid shows their state after payment.
            _filesThread.RunWorkerAsync()
            Dim newForm As New Telerik.WinControls.UI.RadForm
            newForm.Font = New Font(newForm.Font.FontFamily, 10, FontStyle.Regular)
            newForm.Width = 600
            newForm.Height = 400
            newForm.Text = "ePay Response"
            Dim _grid As New RadGridView
            ' Only the four columns defined below are shown, each bound by FieldName to properties
            ' of the returned file list.
            _grid.AutoGenerateColumns = False
            Dim g2 As New GridViewTextBoxColumn()
            g2.FieldName = "FileNumber"
            g2.HeaderText = "File Number"
            g2.Name = "FileNumber"
            _grid.Columns.Add(g2)
            Dim g4 As New GridViewDecimalColumn()
            g4.FormatString = "{0:C}"
            g4.FieldName = "FileAmount"
            g4.HeaderText = "ePay Amount"
            g4.Name = "FileAmount"
            _grid.Columns.Add(g4)
            Dim g6 As New GridViewTextBoxColumn()
            g6.FieldName = "ConfirmationCode"
            g6.HeaderText = "Confirmation Code"
            g6.Name = "ConfirmationCode"
            _grid.Columns.Add(g6)
            Dim g10 As New GridViewTextBoxColumn()
            g10.FieldName = "Status"
            g10.HeaderText = "Status"
            g10.Name = "Status"
            _grid.Columns.Add(g10)
            _grid.DataSource = result.respFileList

            _grid.Dock = DockStyle.Fill
            _grid.EnableGrouping = False
            _grid.AllowEditRow = False
            _grid.AllowAddNewRow = False

            _grid.Font = New Font(newForm.Font.FontFamily, 10, FontStyle.Regular)
            _grid.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
            newForm.StartPosition = FormStartPosition.CenterParent
            newForm.Controls.Add(_grid)
            Dim _btn As New RadButton


            newForm.ShowDialog()
            newForm = Nothing
        Else
            MsgBox(result.ErrorMessage, vbCritical, Me.Text)
        End If
    End Sub

    Private Sub uxPendingFiles_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxPendingFiles.CommandCellClick
        If e.Column.Name = "Edit" Then
            ' Starts editing the fifth cell of the clicked row, so this depends on the column
            ' order of uxPendingFiles.
            e.Row.Cells(4).BeginEdit()
        End If
    End Sub

    Private Sub uxPendingFiles_RowFormatting(sender As Object, e As RowFormattingEventArgs) Handles uxPendingFiles.RowFormatting
        Dim _File As FileInfoForEpay = e.RowElement.Data.DataBoundItem
        ' Pending-payment files are filled solid coral. The else branch clears the local fill,
        ' because grid row elements are reused as the grid scrolls and would otherwise keep a
        ' previous row's colour.
        If _File.PaymentPending Then
            e.RowElement.DrawFill = True
            e.RowElement.GradientStyle = Telerik.WinControls.GradientStyles.Solid
            e.RowElement.BackColor = System.Drawing.Color.Coral
        Else
            e.RowElement.ResetValue(LightVisualElement.BackColorProperty, Telerik.WinControls.ValueResetFlags.Local)
            e.RowElement.ResetValue(LightVisualElement.GradientStyleProperty, Telerik.WinControls.ValueResetFlags.Local)
            e.RowElement.ResetValue(LightVisualElement.DrawFillProperty, Telerik.WinControls.ValueResetFlags.Local)

        End If
    End Sub

    Private Sub uxJacketAgent_PopupOpened(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxJacketAgent.PopupOpened
        HelperFunctions.ResizeDropDownWindow(sender)
    End Sub

    Private Sub uxPendingFiles_CellEditorInitialized(sender As Object, e As GridViewCellEventArgs) Handles uxPendingFiles.CellEndEdit
        Dim list As List(Of FileInfoForEpay) = CType(uxPendingFiles.DataSource, List(Of FileInfoForEpay))
        ' Runs after every cell edit. It counts the ticked files and sums their ePayAmount; for
        ' example, two ticked files of 100 and 250 show 2 and $350.
        lblTotalFiles.Text = list.Where(Function(i) i.Selected = True).Select(Function(p) 1).Sum(Function(i) i)
        lblePayAmt.Text = "$" & list.Where(Function(i) i.Selected = True).Select(Function(p) p.ePayAmount).Sum(Function(i) i).ToString
    End Sub

    Private Sub uxPendingFiles_ValueChanged(sender As Object, e As EventArgs) Handles uxPendingFiles.ValueChanged
        ' Committing the edit as soon as the value changes raises CellEndEdit at once, so ticking
        ' a file updates the totals without leaving the cell.
        uxPendingFiles.EndEdit()
    End Sub
End Class
