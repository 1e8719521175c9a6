' Fills the billing report's summary labels with counts of the loaded records by status and by
' type. One routine picks a record collection from the report mode controls. It then counts the
' records whose status or type equals each fixed label value, and writes each count into its label
' along with the collection's full count. It only reads the collections, so they must already hold
' the sorted results before it runs, and calling it again after a reload refreshes every label.
#Region "Imports"
Imports dalreZa
Imports Telerik.WinControls
Imports TXTextControl
Imports DTI.ImageMan
Imports DTI.ImageMan.Core
Imports Newtonsoft.Json

#End Region


Partial Public Class ccBillingReport
    Inherits Telerik.WinControls.UI.RadForm

#Region "Functions"

    ''' <summary>
    ''' Each label gets its own filtered pass over the chosen collection, so a collection of n
    ''' records is enumerated nine times. A value outside the listed strings lands in no label, so
    ''' the eight counts need not add up to the total. For example, 10 records with 7 Opened, 2
    ''' Closed and 1 on hold show 7, 2 and 0 with a total of 10.
    ''' </summary>
    Private Sub UpdateCounts()
        ' File mode reads status and type through each record's ccmaster object, while both
        ' invoicing branches read them directly off the record.
        If uxFileReportRadio.ToggleState = Enumerations.ToggleState.On Then

            uxLabelOpenCount.Text = recordsSortedFiles.Select(Function(d) d).Where(Function(d) d.ccmaster.FILESTATUS = "Opened").Count.ToString
            uxLabelClosedCount.Text = recordsSortedFiles.Select(Function(d) d).Where(Function(d) d.ccmaster.FILESTATUS = "Closed").Count.ToString
            uxLabelCanceledCount.Text = recordsSortedFiles.Select(Function(d) d).Where(Function(d) d.ccmaster.FILESTATUS = "Canceled").Count.ToString
            uxLabelInsuredCount.Text = recordsSortedFiles.Select(Function(d) d).Where(Function(d) d.ccMaster.fileType = "Insured").Count.ToString
            uxLabelUninsuredCount.Text = recordsSortedFiles.Select(Function(d) d).Where(Function(d) d.ccMaster.fileType = "Uninsured-Other").Count.ToString
            uxLabelEmdCount.Text = recordsSortedFiles.Select(Function(d) d).Where(Function(d) d.ccMaster.fileType = "Uninsured-EMD").Count.ToString
            uxLabelQuoteCount.Text = recordsSortedFiles.Select(Function(d) d).Where(Function(d) d.ccMaster.fileType = "Quote").Count.ToString
            uxLabelSecondMtgCount.Text = recordsSortedFiles.Select(Function(d) d).Where(Function(d) d.ccMaster.fileType = "2nd Mortgage").Count.ToString

            ' The total counts every record in the collection, not just those matching a listed
            ' status or type.
            uxLabelTotalCount.Text = recordsSortedFiles.Count
        Else
            ' A dropdown index of 0 selects the recordsSortedInvoicingCurrent collection, and any
            ' other index uses recordsSortedInvoicing.
            If uxInvoicingDropDown.SelectedIndex <> 0 Then
                uxLabelOpenCount.Text = recordsSortedInvoicing.Select(Function(d) d).Where(Function(d) d.FileStatus = "Opened").Count.ToString
                uxLabelClosedCount.Text = recordsSortedInvoicing.Select(Function(d) d).Where(Function(d) d.FileStatus = "Closed").Count.ToString
                uxLabelCanceledCount.Text = recordsSortedInvoicing.Select(Function(d) d).Where(Function(d) d.FileStatus = "Cancelled").Count.ToString
                uxLabelInsuredCount.Text = recordsSortedInvoicing.Select(Function(d) d).Where(Function(d) d.FileType = "Insured").Count.ToString
                uxLabelUninsuredCount.Text = recordsSortedInvoicing.Select(Function(d) d).Where(Function(d) d.FileType = "Uninsured-Other").Count.ToString
                uxLabelEmdCount.Text = recordsSortedInvoicing.Select(Function(d) d).Where(Function(d) d.FileType = "Uninsured-EMD").Count.ToString
                uxLabelQuoteCount.Text = recordsSortedInvoicing.Select(Function(d) d).Where(Function(d) d.FileType = "Quote").Count.ToString
                uxLabelSecondMtgCount.Text = recordsSortedInvoicing.Select(Function(d) d).Where(Function(d) d.FileType = "2nd Mortgage").Count.ToString

                uxLabelTotalCount.Text = recordsSortedInvoicing.Count
            Else
                ' The same nine counts as the branch above, taken over the current-invoicing
                ' collection.
                uxLabelOpenCount.Text = recordsSortedInvoicingCurrent.Select(Function(d) d).Where(Function(d) d.FileStatus = "Opened").Count.ToString
                uxLabelClosedCount.Text = recordsSortedInvoicingCurrent.Select(Function(d) d).Where(Function(d) d.FileStatus = "Closed").Count.ToString
                uxLabelCanceledCount.Text = recordsSortedInvoicingCurrent.Select(Function(d) d).Where(Function(d) d.FileStatus = "Cancelled").Count.ToString
                uxLabelInsuredCount.Text = recordsSortedInvoicingCurrent.Select(Function(d) d).Where(Function(d) d.FileType = "Insured").Count.ToString
                uxLabelUninsuredCount.Text = recordsSortedInvoicingCurrent.Select(Function(d) d).Where(Function(d) d.FileType = "Uninsured-Other").Count.ToString
                uxLabelEmdCount.Text = recordsSortedInvoicingCurrent.Select(Function(d) d).Where(Function(d) d.FileType = "Uninsured-EMD").Count.ToString
                uxLabelQuoteCount.Text = recordsSortedInvoicingCurrent.Select(Function(d) d).Where(Function(d) d.FileType = "Quote").Count.ToString
                uxLabelSecondMtgCount.Text = recordsSortedInvoicingCurrent.Select(Function(d) d).Where(Function(d) d.FileType = "2nd Mortgage").Count.ToString

                uxLabelTotalCount.Text = recordsSortedInvoicingCurrent.Count
            End If

        End If
    End Sub

#End Region

End Class
