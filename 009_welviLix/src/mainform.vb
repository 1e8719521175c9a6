' Partial form class that restyles grid command cells, reacts to the days and required-item
' filters, exports grids to Excel and opens modal dialogs from menu commands; the plain data
' classes after it hold notification, bring-down and dashboard-file responses. The filter handlers
' do nothing until _isLoaded is set, and they hold back while the matching background loader is
' busy, so a filter change never starts work over a load still running. Menu handlers pass the
' form's shared state (args, dbEngine2, dataPaths, client id and number, credentials) into child
' forms, and the forms created in a Using block are disposed once their modal dialog closes.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Deployment.Application
Imports System.Net.Http
Imports System.Web.Script.Serialization
Imports System.Windows
Imports System.Windows.Forms.Form
Imports Microsoft.AspNet.SignalR.Client
Imports Newtonsoft.Json
Imports welteTix
Imports welteTix.Models.OrderTrax
Imports Telerik.Charting
Imports Telerik.WinControls
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.Export
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Data
Imports Telerik.WinControls.UI.Export
Imports Telerik.WinControls.UI.TreeMap
Imports SelectionMode = Telerik.WinControls.UI.GridViewTableElement.RowSelectionMode
Imports welteTix.Models.Credentials

Partial Public Class MainForm1
    Inherits RadForm
    ''' <summary>
    ''' Pairs a display name with a numeric id that arrives as text.
    ''' </summary>
    Private Class UtilityClass

        Private ReadOnly _id As Integer = 0
        Private ReadOnly _name As String = String.Empty

        ''' <summary>
        ''' CInt parses the id string, so "7" gives 7, while non-numeric text throws before the
        ''' object exists. A decimal string is rounded to even, so "2.5" gives 2.
        ''' </summary>
        Public Sub New(name As String, id As String)
            _id = CInt(id)
            _name = name
        End Sub

        Public ReadOnly Property Id As Integer
            Get
                Return _id
            End Get
        End Property

        Public ReadOnly Property Name As String
            Get
                Return _name
            End Get
        End Property

    End Class
    ''' <summary>
    ''' All three fields start as empty strings rather than Nothing, so callers can read them before
    ''' they are set.
    ''' </summary>
    Private Class OpenFilesParams
        Public fileNumber As String = String.Empty
        Public fileType As String = String.Empty
        Public userName As String = String.Empty
    End Class
    Public dataPaths As DataPaths

    ''' <summary>
    ''' Must be set before mnuMoveDocs is used, because that handler reads userName and userPassword
    ''' from it.
    ''' </summary>
    Private creds As LinkCredentials

    ''' <summary>
    ''' The exact type comparison matches only GridCommandCellElement itself, not subclasses. Every
    ''' command cell in this grid gets the reassign image.
    ''' </summary>
    Private Sub rgMyAssignFiles_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles _
        rgMyAssignFiles.CellFormatting
        If e.CellElement.GetType() = GetType(GridCommandCellElement) Then

            'this is how you get a reference to the cell element
            Dim cell As GridCommandCellElement = CType(e.CellElement, GridCommandCellElement)

            If cell IsNot Nothing Then
                'get a reference to the button
                Dim btnItem As RadButtonElement = CType(e.CellElement.Children(0), RadButtonElement)
                btnItem.Image = My.Resources.Reassign_button
                If Not btnItem.Image Is Nothing Then
                    ' Once an image is present, hiding the fill and border leaves only the picture
                    ' visible as the button.
                    cell.CommandButton.ButtonFillElement.Visibility = ElementVisibility.Collapsed
                    cell.CommandButton.BorderElement.Visibility = ElementVisibility.Collapsed
                End If

            End If
        End If
    End Sub

    Private Sub uxSupervisorgrid_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles _
        uxSupervisorgrid.CellFormatting
        If e.CellElement.GetType() = GetType(GridCommandCellElement) Then

            'this is how you get a reference to the cell element
            Dim cell As GridCommandCellElement = CType(e.CellElement, GridCommandCellElement)

            If cell IsNot Nothing Then
                'get a reference to the button
                Dim btnItem As RadButtonElement = CType(e.CellElement.Children(0), RadButtonElement)

                ' Only the Assign column is given an image. It shows assign while
                ' uxShowUnassignedFiles is checked and reassign otherwise, so the icon matches
                ' which list is on screen.
                Select Case e.Column.Name
                    Case "Assign"
                        If uxShowUnassignedFiles.IsChecked Then
                            btnItem.Image = My.Resources.assign_button
                        Else
                            btnItem.Image = My.Resources.Reassign_button
                        End If
                End Select
                If Not btnItem.Image Is Nothing Then
                    cell.CommandButton.ButtonFillElement.Visibility = ElementVisibility.Collapsed
                    cell.CommandButton.BorderElement.Visibility = ElementVisibility.Collapsed
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' The chosen index is stored in LastIndex even before load. The refresh runs only after
    ''' _isLoaded, so setting the index during startup does not trigger a reload.
    ''' </summary>
    Private Sub uxDaysFilter_SelectedIndexChanged(sender As Object, e As PositionChangedEventArgs) _
        Handles uxDaysFilter.SelectedIndexChanged
        LastIndex = uxDaysFilter.SelectedIndex

        If _isLoaded Then uxRefresh.PerformClick()
    End Sub

    Private Sub uxDaysFilter_SelectedIndexChanging(sender As Object, e As PositionChangingCancelEventArgs) _
        Handles uxDaysFilter.SelectedIndexChanging
        ' Cancelling here while FilesOpenThread is busy keeps the selection, and therefore
        ' LastIndex, on the value the running load was started with.
        If _isLoaded Then
            If FilesOpenThread.IsBusy Then e.Cancel = True
        End If

    End Sub

    Private Sub BtnExporttoExcel_Click(sender As Object, e As EventArgs) Handles btnExporttoExcel.Click
        ' The suggested name is filesList, and the first filter entry offers only .xlsx files.
        Dim FileDialog As New SaveFileDialog With {.FileName = "filesList", .Filter = "xlsx files (*.xlsx)|*.xlsx|All files (*.*)|*.*"}
        If FileDialog.ShowDialog() = DialogResult.OK Then
            Dim renderer As SpreadExportRenderer = New SpreadExportRenderer()
            Dim exporter As GridViewSpreadExport =
                    New GridViewSpreadExport(uxFileNumberGridView) With {
                        .ExportHierarchy = True, .FreezeHeaderRow = True, .FreezePinnedColumns = True,
                        .FreezePinnedRows = True, .ExportVisualSettings = True, .SheetMaxRows = ExcelMaxRows._1048576,
                        .ExportFormat = SpreadExportFormat.Xlsx, .FileExportMode = FileExportMode.CreateOrOverrideFile
                    }
            exporter.RunExport(FileDialog.FileName, renderer)
            ' Opens the new workbook with whatever program the system associates with its
            ' extension.
            System.Diagnostics.Process.Start(FileDialog.FileName)
        End If
    End Sub

    Private Sub mnuMoveDocs_Click(sender As Object, e As EventArgs) Handles mnuMoveDocs.Click
        Using frm As New frmMoveDocs()
            frm.dataPaths = Me.dataPaths
            frm.dbEngine = Me.dbEngine2
            ' The child gets a new LinkCredentials holding copies of the two fields, not a
            ' reference to this form's creds object.
            frm.creds = New LinkCredentials() With {.userName = creds.userName, .userPassword = creds.userPassword}
            frm.clientID = _clientId
            frm.clientNo = _clientNo
            frm.docsInCloud = _docsInCloud

            ' ShowDialog blocks until the dialog closes, and the Using block then disposes the
            ' form.
            frm.ShowDialog()
        End Using
    End Sub

    Private Sub mnuRONAck_Click(sender As Object, e As EventArgs) Handles mnuRONAck.Click
        Using frm As New frmRONAck()
            frm.args = args
            frm.ShowDialog()
        End Using
    End Sub

    Private Sub mnuEscrowTrax_Click(sender As Object, e As EventArgs) Handles mnuEscrowTrax.Click
        Dim ccData As New ccData
        ccData.ShowEscrowTrax(_clientNo, dataPaths.DatabasesPath)

    End Sub

    Private Sub mnuAddBook_Click(sender As Object, e As EventArgs) Handles mnuAddressBook.Click
        Using frm As New ImportFiles()
            frm.args = args
            frm.formType = ImportFileType.AddressBook
            frm.dbEngine = dbEngine2
            frm.ShowDialog()
        End Using
    End Sub

    Private Sub mnuePay_Click(sender As Object, e As EventArgs) Handles mnuePay.Click
        Dim ccData As New ccData
        ccData.StartProgram(41, args)
    End Sub

    Private Sub uxAllTasks_Click(sender As Object, e As EventArgs) Handles uxAllTasks.Click
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Dim FileDialog As New SaveFileDialog With {.FileName = "filesList", .Filter = "xlsx files (*.xlsx)|*.xlsx|All files (*.*)|*.*"}
        If FileDialog.ShowDialog() = DialogResult.OK Then
            Dim renderer As SpreadExportRenderer = New SpreadExportRenderer()
            Dim exporter As GridViewSpreadExport = Nothing

            ' Three options export the task grid, by-file and completed-files export the file
            ' grid, and reassign exports rgMyAssignFiles. If none is checked, exporter stays
            ' Nothing and nothing is written even though a file name was chosen.
            If uxByTask.IsChecked Then
                exporter = New GridViewSpreadExport(uxMyAssignedTasks)
            ElseIf uxByFile.IsChecked Then
                exporter = New GridViewSpreadExport(uxMyAssignedFiles)
            ElseIf uxTasksCreatedbyme.IsChecked Then
                exporter = New GridViewSpreadExport(uxMyAssignedTasks)
            ElseIf uxMyCompletedFiles.IsChecked Then
                exporter = New GridViewSpreadExport(uxMyAssignedFiles)
            ElseIf uxReassignFiles.IsChecked Then
                exporter = New GridViewSpreadExport(rgMyAssignFiles)
            ElseIf uxAllTasks.IsChecked Then
                exporter = New GridViewSpreadExport(uxMyAssignedTasks)
            End If
            ' Parsed as (exporter Is Nothing) = False, which means an exporter was selected.
            If exporter Is Nothing = False Then
                exporter.ExportHierarchy = True
                exporter.FreezeHeaderRow = True
                exporter.FreezePinnedColumns = True
                exporter.FreezePinnedRows = True
                exporter.ExportVisualSettings = True
                exporter.SheetMaxRows = ExcelMaxRows._1048576
                exporter.ExportFormat = SpreadExportFormat.Xlsx
                exporter.FileExportMode = FileExportMode.CreateOrOverrideFile

                exporter.RunExport(FileDialog.FileName, renderer)
                System.Diagnostics.Process.Start(FileDialog.FileName)
            End If
        End If
    End Sub

    Private Sub mnuEscrowOffReport_Click(sender As Object, e As EventArgs) Handles mnuEscrowOffReport.Click
        Using frm As New frmEscrowOffReport()
            frm.ClientID = _clientId
            frm.args = args
            ' The same report form serves both menu items; only reportType differs, ClosingOfficer
            ' here and Realtor in mnuCustTracker_Click.
            frm.reportType = welteTix.ReportType.ClosingOfficer
            frm.ShowDialog()
        End Using
    End Sub

    Private Sub mnuCustTracker_Click(sender As Object, e As EventArgs) Handles mnuCustTracker.Click
        Using frm As New frmEscrowOffReport()
            frm.ClientID = _clientId
            frm.args = args
            frm.reportType = welteTix.ReportType.Realtor
            frm.ShowDialog()
        End Using
    End Sub

    Private Sub RadMenuItem3_Click(sender As Object, e As EventArgs) Handles RadMenuItem3.Click
        Dim FindDocs As New FindDocuments() With {.clientiD = _clientId, .dbEngine = dbEngine2, .dataPaths = dataPaths}
        FindDocs.ShowDialog()
    End Sub

    Private Sub uxRequiredFilter_SelectedIndexChanged(sender As Object, e As PositionChangedEventArgs) _
        Handles uxRequiredFilter.SelectedIndexChanged
        If _isLoaded Then
            ' If the critical-items loader is still running, the new filter is ignored rather than
            ' applied to a partial result.
            If CriticalItemsOpenThread.IsBusy Then Return

            ' The timer is stopped before filtering and started again afterward, so it resumes
            ' only once the new filter is in place.
            uxCriticalItemsAllTimer.Stop()

            ApplyCriticalItemsFiltering()

            uxCriticalItemsAllTimer.Start()
        End If
    End Sub
End Class

''' <summary>
''' Notification record; CreatedDatetime is a plain Date, so unlike the nullable dates below it
''' always holds a value.
''' </summary>
Public Class Notification
    Public Property NotificationID As Long
    Public Property Title As String
    Public Property Message As String
    Public Property ClientID As Integer
    Public Property CreatedDatetime As Date
    Public Property CCMasterID As Long

End Class

''' <summary>
''' Wraps a list of notifications with a success flag and error text. It also carries
''' showNotification, kept separate from success.
''' </summary>
Public Class NotificationResponse
    Public Property notifications As List(Of Notification)
    Public Property success As Boolean
    Public Property errormessage As String
    Public Property showNotification As Boolean

End Class

''' <summary>
''' Exposes public fields rather than properties; bringDown may be Nothing when only Message is
''' filled.
''' </summary>
Public Class BringDownResponse
    Public Message As String
    Public bringDown As BringDown

End Class

Public Class BringDown
    Public Property ccMasterID As Long
    Public Property fileNo As String
    ''' <summary>
    ''' CloseDate and BringDownOrderDate are nullable, so code reading them must handle Nothing when
    ''' no date exists.
    ''' </summary>
    Public Property CloseDate As Date?
    Public Property partnerName As String
    Public Property orderID As String
    Public Property BringDownOrderDate As DateTime?
    Public Property bringDownOrdered As Boolean
    Public Property TrackingName As String
    Public Property PropertyAddress As String

End Class
Public Class DashboardFiles
    Public Property fileNo As String
    Public Property TRACKNAME As String
    Public Property CloseDate As Date?
    ''' <summary>
    ''' FILELOCKED is a nullable Boolean, so it has three states: True, False and Nothing for
    ''' unknown.
    ''' </summary>
    Public Property FILELOCKED As Boolean?

End Class
''' <summary>
''' Dashboard file list plus success flag and ErrorMessage; files may be Nothing when the request
''' failed.
''' </summary>
Public Class DashboardFilesResponse
    Public Property files As List(Of DashboardFiles)
    Public Property success As Boolean
    Public Property ErrorMessage As String

End Class
