' Code-behind for the billing report form that switches between a file report and an invoicing
' report and exports the visible one to Excel. The export handler and both radio handlers read the
' file-report radio's toggle state to decide which grid and which group boxes apply. Each radio
' handler calls UpdateCounts after any toggle change. Two small data-holder classes for
' client-based open-file queries follow the form.
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Export
Imports System.ComponentModel

Partial Public Class ccBillingReport
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' The file-report radio is checked twice, once for the default file name and again for the
    ''' grid, so the suggested name always matches the grid that gets exported.
    ''' </summary>
    Private Sub uxExportExcel_Click(sender As Object, e As EventArgs) Handles uxExportExcel.Click
        SaveFileDialog1.Filter = "Excel spreadsheet (.xlsx)|*.xlsx"
        SaveFileDialog1.CheckPathExists = True
        SaveFileDialog1.DefaultExt = ".xlsx"
        SaveFileDialog1.AddExtension = True
        SaveFileDialog1.Title = "Export to Excel"
        SaveFileDialog1.OverwritePrompt = True

        If uxFileReportRadio.ToggleState = Enumerations.ToggleState.On Then
            SaveFileDialog1.FileName = "FileReport.xlsx"
        Else
            SaveFileDialog1.FileName = "InvoiceReport.xlsx"
        End If
        

        ' Cancelling the dialog exports nothing; on OK the workbook is written and then opened
        ' through Process.Start with whatever application the shell associates with .xlsx.
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim obj As GridViewSpreadExport = Nothing

            If uxFileReportRadio.ToggleState = Enumerations.ToggleState.On Then
                obj = New GridViewSpreadExport(Me.uxFileGrid)
            Else
                obj = New GridViewSpreadExport(Me.uxInvoicingGrid)
            End If

            Dim renderer As New SpreadExportRenderer

            obj.ExportHierarchy = True
            obj.FreezeHeaderRow = True
            obj.FreezePinnedColumns = True
            obj.FreezePinnedRows = True
            obj.ExportVisualSettings = True
            obj.ExportViewDefinition = True
            obj.ExportVisualSettings = True
            ' Caps each sheet at 1,048,576 rows, the xlsx worksheet row limit.
            obj.SheetMaxRows = Telerik.WinControls.UI.Export.ExcelMaxRows._1048576
            obj.ExportFormat = SpreadExportFormat.Xlsx
            obj.FileExportMode = FileExportMode.CreateOrOverrideFile
            obj.RunExport(SaveFileDialog1.FileName, renderer)
            System.Diagnostics.Process.Start(SaveFileDialog1.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Visibility changes only when this radio turns On; UpdateCounts still runs on the Off
    ''' transition.
    ''' </summary>
    Private Sub uxFileReportRadio_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles uxFileReportRadio.ToggleStateChanged
        If uxFileReportRadio.ToggleState = Enumerations.ToggleState.On Then
            uxFileReportGroupBox.Visible = True
            uxInvoicingReportGroup.Visible = False
            uxFileGrid.Visible = True
            uxInvoicingGrid.Visible = False
            uxInvoicingNoteLabel.Visible = False
            uxFileStatusGroupBox.Visible = True
            uxFileTypeGroupBox.Visible = True
        End If
        UpdateCounts()

    End Sub

    Private Sub uxInvoiceReportRadio_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles uxInvoiceReportRadio.ToggleStateChanged
        If uxInvoiceReportRadio.ToggleState = Enumerations.ToggleState.On Then
            uxInvoicingReportGroup.Visible = True
            uxFileReportGroupBox.Visible = False
            uxInvoicingGrid.Visible = True
            uxFileGrid.Visible = False
            uxFileStatusGroupBox.Visible = False
            uxFileTypeGroupBox.Visible = False

            ' The note label depends only on the first invoicing record: "On Close" lowercases to
            ' "on close" and shows it, any other value hides it, and an empty list also hides it.
            If recordsSortedInvoicing.Count > 0 Then

                If recordsSortedInvoicing(0).billOnType.ToLower <> "on close" Then
                    uxInvoicingNoteLabel.Visible = False
                Else
                    uxInvoicingNoteLabel.Visible = True
                End If
            Else
                uxInvoicingNoteLabel.Visible = False
            End If
        End If

        UpdateCounts()

    End Sub

End Class

#Region "Supporting Classes"
''' <summary>
''' Public fields carry a client id and a from/to date range.
''' </summary>
Public Class OpenFilesByClientRequest
    Public clientId As Integer
    Public fromDate As Date
    Public toDate As Date
End Class

''' <summary>
''' Pairs a CCMASTERsAdmin record with its ccLink.PROPERTY.
''' </summary>
Public Class OpenFilesReportByClientResponse
    Public Property ccmaster As CCMASTERsAdmin
    Public Property prop As ccLink.PROPERTY
End Class

#End Region
