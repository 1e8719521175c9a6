''' <summary>
''' A form that shows either a personnel list or a property search from the Darwin web service,
''' depending on reportType, and returns the row the user picks through selectedPerson or
''' selProperty when it closes. For personnel, Load starts a background worker that fetches the
''' whole list for ClientID once. Its completion handler fills the grid and a type filter headed by
''' "--All--", and Rebind then filters that cached list locally without calling the service again.
''' For property, each search of at least four characters starts a second worker that queries by
''' street, and clicking a result's command cell fetches that property's full details before the
''' form closes. The form refuses to close while the initial load is still running.
''' </summary>
Public Class DarwinReport


    ''' <summary>
    ''' Cached full personnel list from the initial load. Rebind and Clear filter or rebind from it,
    ''' so until the load finishes they show an empty grid.
    ''' </summary>
    Dim persons As New List(Of Personnal)
    Public ClientID As Integer?
    ''' <summary>
    ''' Left Nothing unless a person row's command cell is clicked, which sets it just before the
    ''' form closes.
    ''' </summary>
    Public selectedPerson As Personnal
    ''' <summary>
    ''' Set only when the details request for a clicked property succeeds, otherwise it keeps its
    ''' previous value.
    ''' </summary>
    Public selProperty As PropertyReport

    ''' <summary>
    ''' The section type for the report
    ''' </summary>
    Public reportType As reportType

    Private WithEvents _InitialLoadThread As New System.ComponentModel.BackgroundWorker

    ''' <summary>
    ''' Runs off the UI thread. e.Result stays Nothing when the request or parsing throws, or when
    ''' the type is not Personnel, and the completion handler treats that as nothing to show.
    ''' </summary>
    Private Sub _InitialLoadThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _InitialLoadThread.DoWork
        Try
            If reportType = reportType.Personnel Then
                e.Result = Newtonsoft.Json.JsonConvert.DeserializeObject(Of DarwinReportResponse)(Helper.SendBrariZaWebRequest(WebMethods.GETMethod, $"client/Darwin/getPersonReport?ClientID={ClientID}", ""))
            Else

            End If
        Catch ex As Exception
            MsgBox("Error getting report from Darwin: " & ex.Message, vbCritical, "Personnal Report")
        End Try
    End Sub

    Private Sub _InitialLoadThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _InitialLoadThread.RunWorkerCompleted
        reportWaitingBar.Visible = False
        reportWaitingBar.StopWaiting()
        Dim results As DarwinReportResponse = e.Result
        ' Nothing here means the load already failed and was reported, or there was nothing to
        ' load.
        If results Is Nothing Then Return
        If results.success Then
            If reportType = reportType.Personnel Then
                persons = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of Personnal))(results.report)
                uxPersonnalInfo.DataSource = persons

                txtName.Focus()


                ' Builds the filter list from the distinct person types in the loaded data. For
                ' example, types Agent, Agent and Owner give "--All--", Agent, Owner.
                Dim toShow As List(Of String) = persons.Select(Function(i) i.personType).Distinct().ToList()
                toShow.Insert(0, "--All--")
                uxAgentType.DataSource = toShow


            Else

            End If
        Else
            MsgBox(results.errormessage, vbCritical, "Personnal Report")
        End If
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        If reportType = reportType.Personnel Then
            Rebind()
        Else

        End If
    End Sub

    Private Sub DarwinReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If reportType = reportType.Personnel Then
            Me.Text = "Darwin Personnal Report"
            pnlPersonnal.Visible = True
            pnlProperty.Visible = False

            ' BackgroundWorker throws if RunWorkerAsync is called while it is busy, so the guard
            ' makes a repeated Load do nothing.
            If Not _InitialLoadThread.IsBusy() Then
                'Make the report live
                reportWaitingBar.Visible = True
                reportWaitingBar.StartWaiting()
                _InitialLoadThread.RunWorkerAsync()
            End If
        Else
            Me.Text = "Darwin Property Report"
            pnlPersonnal.Visible = False
            pnlProperty.Visible = True
            txtPropertySearch.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Only the grid is reset. The name text and type selection are kept, so the next search
    ''' reapplies them.
    ''' </summary>
    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        uxPersonnalInfo.DataSource = persons
    End Sub


    Private Sub uxPersonnalInfo_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxPersonnalInfo.CommandCellClick
        selectedPerson = e.Row.DataBoundItem
        Me.Close()

    End Sub

    Private Sub DarwinReport_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnSearch_Click(btnSearch, New EventArgs())
        End If
    End Sub

    Private Sub txtName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtName.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnSearch_Click(btnSearch, New EventArgs())
        End If
    End Sub

    ''' <summary>
    ''' Matching is a case-insensitive substring test on the trimmed name, so "smi" matches "John
    ''' Smith". With a specific type and an empty name, IndexOf of an empty string returns 0, so
    ''' every person of that type is kept.
    ''' </summary>
    Private Sub Rebind()
        If uxAgentType.Text = "--All--" Then
            If String.IsNullOrEmpty(txtName.Text) = True Then
                uxPersonnalInfo.DataSource = persons
            Else
                uxPersonnalInfo.DataSource = persons.Where(Function(i) i.personName.IndexOf(txtName.Text.Trim(), StringComparison.OrdinalIgnoreCase) <> -1).ToList()
            End If
        Else
            uxPersonnalInfo.DataSource = persons.Where(Function(i) i.personType = uxAgentType.Text AndAlso
                                                           i.personName.IndexOf(txtName.Text.Trim(), StringComparison.OrdinalIgnoreCase) <> -1).ToList()
        End If

    End Sub

    Private Sub uxAgentType_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxAgentType.SelectedIndexChanged
        Rebind()
    End Sub

    ''' <summary>
    ''' Keeps the form open until the load's completion handler has run against its controls.
    ''' </summary>
    Private Sub DarwinReport_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If _InitialLoadThread.IsBusy Then e.Cancel = True
    End Sub

    Private Sub txtPropertySearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPropertySearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnpropSearch_Click(btnpropSearch, New EventArgs())
        End If
    End Sub

    Private WithEvents _PropertyThread As New System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' The query uses the search text exactly as typed. If the call or the parsing fails, e.Result
    ''' stays Nothing.
    ''' </summary>
    Private Sub _PropertyThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _PropertyThread.DoWork
        Try
            Dim report As DarwinReportResponse = Newtonsoft.Json.JsonConvert.DeserializeObject(Of DarwinReportResponse)(Helper.SendBrariZaWebRequest(WebMethods.GETMethod, $"client/Darwin/getPropertyReport?ClientID={ClientID}&propertystreet={txtPropertySearch.Text}", ""))
            e.Result = report
        Catch ex As Exception
            MsgBox("Error getting report from Darwin: " & ex.Message, vbCritical, "Property Report")
        End Try
    End Sub

    Private Sub _PropertyThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _PropertyThread.RunWorkerCompleted
        WaitingBar.Visible = False
        WaitingBar.StopWaiting()
        Dim results As DarwinReportResponse = e.Result
        If results Is Nothing Then Return
        If results.success Then
            Dim props As List(Of PropReport) = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of PropReport))(results.report)
            uxPropertyreport.DataSource = props
            ' An empty list is still bound, so results from an earlier search are cleared before
            ' the message is shown.
            If props.Count() = 0 Then MsgBox("No Property with this address found", vbCritical, "Property Report")

        Else
            MsgBox(results.errormessage, vbCritical, "Property Report")
        End If
    End Sub

    Private Sub btnpropSearch_Click(sender As Object, e As EventArgs) Handles btnpropSearch.Click

        ' Only the trimmed length is checked. For example, " 12 " has two characters after
        ' trimming and is rejected.
        If txtPropertySearch.Text.Trim().Length() < 4 Then
            MsgBox("Please enter atleast 4 characters Of the property you would like to search ", vbCritical, "Property Report")
            Return
        End If

        ' A search started while another is running is dropped, not queued.
        If _PropertyThread.IsBusy Then Return

        WaitingBar.Visible = True
        WaitingBar.StartWaiting()
        _PropertyThread.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' The details request runs on the UI thread and blocks the form until it returns.
    ''' </summary>
    Private Sub uxPropertyreport_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxPropertyreport.CommandCellClick
        Dim selPropReport As PropReport = e.Row.DataBoundItem

        'get the full property details 
        ' A reply that can't be read is shown, as in the searches' workers; no reply (a failed
        ' call, which SendBrariZaWebRequest shows) picks nothing.
        Try
            Dim results As DarwinReportResponse = Newtonsoft.Json.JsonConvert.DeserializeObject(Of DarwinReportResponse)(Helper.SendBrariZaWebRequest(WebMethods.GETMethod, $"client/Darwin/getPropertyByID?ClientID={ClientID}&PropertyID={selPropReport.propertyId}", ""))
            If results?.success = True Then
                selProperty = Newtonsoft.Json.JsonConvert.DeserializeObject(Of PropertyReport)(results.report)
            ElseIf results IsNot Nothing Then
                MsgBox(results.errormessage, vbCritical, "Property Report")
            End If
        Catch ex As Exception
            MsgBox("Error getting report from Darwin: " & ex.Message, vbCritical, "Property Report")
        End Try
        ' The form closes whatever the outcome, so a failed lookup returns with selProperty
        ' unchanged.
        Me.Close()

    End Sub

End Class
