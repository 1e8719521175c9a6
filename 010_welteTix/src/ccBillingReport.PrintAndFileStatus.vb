' Prints the billing report form's grids and filters its file list by status and type. The file
' report and the invoice report are each printed from their own grid, with a header of client
' name, title and date range or invoicing choice, and footers of per-category counts read from the
' count labels. Status radio changes rebuild recordsSortedFiles from recordsAllFiles in two
' stages, status first and then type, and rebind the file grid to the result. Filtering only
' happens while the file report radio is on.
Imports System.ComponentModel
Imports System.IO
Imports dalreZa
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Enumerations

Partial Public Class ccBillingReport
    Inherits Telerik.WinControls.UI.RadForm

    'Filters ALL call from client for ALL currently open files with the chosen Operating company
    'Receives recordsAllfiles filtered by status and typeS

    Private Sub uxPrintReport_Click(sender As Object, e As EventArgs) Handles uxPrintReport.Click
        'Creates a new object from the RadPrintDocument
        '1) Provides the client name and cc operating company name on the margin of the pages
        'Assign Print directives to Print Documents


        'PRINT Open File Report
        Dim reportTitle As String = String.Empty

        ' Any state other than the file report radio being On yields the invoice title, even if
        ' the invoice radio is also off.
        If uxFileReportRadio.ToggleState = ToggleState.On Then
            reportTitle = "File Report"
        Else
            reportTitle = "Invoice Report"
        End If


        ' Matching the constant On against each radio's state picks the first radio that is On. If
        ' neither report radio is On, no case matches and nothing is printed.
        Select Case ToggleState.On


            Case uxFileReportRadio.ToggleState
                Dim datePrintDocument As Telerik.WinControls.UI.RadPrintDocument = New RadPrintDocument
                ' Margins take left, right, top and bottom in that order, so the right margin is
                ' three times the others.
                datePrintDocument.Margins = New System.Drawing.Printing.Margins(25, 75, 25, 25)
                datePrintDocument.DocumentName = reportTitle
                datePrintDocument.HeaderHeight = 100
                datePrintDocument.FooterHeight = 100
                ' The header's third line is the notification date range as the two date boxes
                ' display it, e.g. "01/01 - 01/31".
                datePrintDocument.MiddleHeader = clientName & vbNewLine & reportTitle & vbNewLine & uxNotificationFromDate.Text & " - " & uxNotificationThruDate.Text

                ' The file report's left footer omits the total count that the invoice footer
                ' adds.
                datePrintDocument.LeftFooter = "Open Files: " & uxLabelOpenCount.Text & vbNewLine &
                "Closed Files: " & uxLabelClosedCount.Text & vbNewLine &
                "Canceled Files: " & uxLabelCanceledCount.Text

                Dim insuredBuffer As New String(" "c, 25)
                insuredBuffer = "Insured Files: " & uxLabelInsuredCount.Text

                Dim uninsuredBuffer As New String(" "c, 25)
                uninsuredBuffer = "Uninsured Files: " & uxLabelUninsuredCount.Text

                Dim quoteBuffer As New String(" "c, 25)
                quoteBuffer = "Quote Files: " & uxLabelQuoteCount.Text

                Dim emdBuffer As New String(" "c, 25)
                emdBuffer = "EMD Files: " & uxLabelEmdCount.Text

                Dim scMtgBuffer As New String(" "c, 25)
                scMtgBuffer = "2nd Mtg Files: " & uxLabelSecondMtgCount.Text

                ' The five type counts are stacked one per line in the middle footer.
                datePrintDocument.MiddleFooter = insuredBuffer & vbNewLine & uninsuredBuffer & vbNewLine & quoteBuffer & vbNewLine & emdBuffer & vbNewLine & scMtgBuffer

                ' Now is converted with the current culture, so the footer's time format follows
                ' the machine's regional settings.
                datePrintDocument.RightFooter = CStr(Now)
                datePrintDocument.HeaderFont = New Drawing.Font(New FontFamily("Segoe UI"), 12, FontStyle.Regular)
                ' Columns are scaled so the whole grid width fits one page.
                uxFileGrid.PrintStyle.FitWidthMode = PrintFitWidthMode.FitPageWidth
                ' The first argument asks the grid to show its print settings before printing the
                ' prepared document.
                uxFileGrid.Print(True, datePrintDocument)
            Case uxInvoiceReportRadio.ToggleState

                Dim billingPrintDocument As Telerik.WinControls.UI.RadPrintDocument = New RadPrintDocument
                billingPrintDocument.Margins = New System.Drawing.Printing.Margins(25, 75, 25, 25)
                billingPrintDocument.DocumentName = reportTitle
                billingPrintDocument.HeaderHeight = 100
                billingPrintDocument.FooterHeight = 100
                ' The header's third line is the text of the invoicing drop-down's selected item
                ' rather than a date range.
                billingPrintDocument.MiddleHeader = clientName & vbNewLine & reportTitle & vbNewLine & uxInvoicingDropDown.SelectedItem.Text

                ' The invoice footer adds a fourth line with the total file count.
                billingPrintDocument.LeftFooter = "Open Files: " & uxLabelOpenCount.Text & vbNewLine &
                "Closed Files: " & uxLabelClosedCount.Text & vbNewLine &
                "Canceled Files: " & uxLabelCanceledCount.Text & vbNewLine &
                "Total Files: " & uxLabelTotalCount.Text


                Dim insuredBuffer As New String(" "c, 25)
                insuredBuffer = "Insured Files: " & uxLabelInsuredCount.Text

                Dim uninsuredBuffer As New String(" "c, 25)
                uninsuredBuffer = "Uninsured Files: " & uxLabelUninsuredCount.Text

                Dim quoteBuffer As New String(" "c, 25)
                quoteBuffer = "Quote Files: " & uxLabelQuoteCount.Text

                Dim emdBuffer As New String(" "c, 25)
                emdBuffer = "EMD Files: " & uxLabelEmdCount.Text

                Dim scMtgBuffer As New String(" "c, 25)
                scMtgBuffer = "2nd Mtg Files: " & uxLabelSecondMtgCount.Text

                billingPrintDocument.MiddleFooter = insuredBuffer & vbNewLine & uninsuredBuffer & vbNewLine & quoteBuffer & vbNewLine & emdBuffer & vbNewLine & scMtgBuffer

                billingPrintDocument.RightFooter = CStr(Now)
                billingPrintDocument.HeaderFont = New Drawing.Font(New FontFamily("Segoe UI"), 12, FontStyle.Regular)
                uxInvoicingGrid.PrintStyle.FitWidthMode = PrintFitWidthMode.FitPageWidth
                ' The invoice report prints the invoicing grid, not the file grid, with the same
                ' fit-to-width scaling.
                uxInvoicingGrid.Print(True, billingPrintDocument)

        End Select

    End Sub

    ''' <summary>
    ''' Each status radio change fires this handler, and it rebuilds the list from the radios'
    ''' current states. When one radio turns off before another turns on, no status case may match,
    ''' and the earlier contents of recordsSortedFiles then pass through the type filter again.
    ''' </summary>
    Private Sub uxFileStatus_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) _
        Handles uxFileStatusOpen.ToggleStateChanged, uxFileStatusClosed.ToggleStateChanged, uxFileStatusCanceled.ToggleStateChanged, uxFileStatusAll.ToggleStateChanged


        ' While the invoice report is selected, status changes leave the file grid untouched.
        If uxFileReportRadio.ToggleState = ToggleState.On Then

            'Sort By Status
            Select Case ToggleState.On
                Case uxFileStatusOpen.ToggleState
                    'Sorts on Status= open-default 
                    recordsSortedFiles = New BindingList(Of OpenFilesReportByClientResponse)((From record In recordsAllFiles Select record Where record.ccmaster.FILESTATUS = "Opened").ToList)

                Case uxFileStatusClosed.ToggleState
                    recordsSortedFiles = New BindingList(Of OpenFilesReportByClientResponse)((From record In recordsAllFiles Select record Where record.ccmaster.FILESTATUS = "Closed").ToList)


                Case uxFileStatusCanceled.ToggleState
                    recordsSortedFiles = New BindingList(Of OpenFilesReportByClientResponse)((From record In recordsAllFiles Select record Where record.ccmaster.FILESTATUS = "Canceled").ToList)

                ' Choosing All shares the recordsAllFiles list itself instead of a copy, and the
                ' type filter below then replaces that reference with a new list.
                Case uxFileStatusAll.ToggleState
                    'Set to all files
                    recordsSortedFiles = recordsAllFiles
            End Select

            'Sort by Type


            Select Case ToggleState.On

                ' The type filter runs on the status result, so Closed plus Insured keeps only
                ' records whose FILESTATUS is "Closed" and whose fileType is "Insured".
                Case uxFileTypeInsured.ToggleState

                    recordsSortedFiles = New BindingList(Of OpenFilesReportByClientResponse)((From record In recordsSortedFiles Select record Where record.ccmaster.fileType = "Insured").ToList)

                Case uxFileTypeUninsured.ToggleState

                    ' The Uninsured radio matches only the exact fileType "Uninsured-Other"; EMD
                    ' files have their own value below.
                    recordsSortedFiles = New BindingList(Of OpenFilesReportByClientResponse)((From record In recordsSortedFiles Select record Where record.ccmaster.fileType = "Uninsured-Other").ToList)

                Case uxFileTypeEmd.ToggleState

                    recordsSortedFiles = New BindingList(Of OpenFilesReportByClientResponse)((From record In recordsSortedFiles Select record Where record.ccmaster.fileType = "Uninsured-EMD").ToList)

                Case uxFileTypeQuote.ToggleState

                    recordsSortedFiles = New BindingList(Of OpenFilesReportByClientResponse)((From record In recordsSortedFiles Select record Where record.ccmaster.fileType = "Quote").ToList)

                Case uxFileTypeSecongMtg.ToggleState

                    recordsSortedFiles = New BindingList(Of OpenFilesReportByClientResponse)((From record In recordsSortedFiles Select record Where record.ccmaster.fileType = "2nd Mortgage").ToList)

                ' With All types selected, the status result is left as it is.
                Case uxFileTypeAll.ToggleState
                    'Reset to all files...valid on subsequent changes to filters

            End Select
            ' Clearing the source first makes the grid drop its old binding before the new list is
            ' bound, including when the same list object is assigned again.
            uxFileGrid.DataSource = Nothing
            uxFileGrid.DataSource = recordsSortedFiles

        End If
    End Sub

End Class
