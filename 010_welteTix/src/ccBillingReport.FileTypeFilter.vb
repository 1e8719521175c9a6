' Narrows the file report grid whenever a file-type toggle changes, but only while the file report
' radio is on. It first filters the full record set by the chosen file status, then filters that
' result by the chosen file type, and binds the outcome to the grid. The field recordsSortedFiles
' carries the status result into the type filter, so the two Select Case blocks must run in this
' order.
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports System.Linq
Imports Telerik.WinControls.Data
Imports System.ComponentModel

Partial Public Class ccBillingReport
    Inherits RadForm

#Region " File Report "

    Private Sub uxFileType_ToggleStateChanged(ByVal sender As Object, ByVal args As StateChangedEventArgs) Handles uxFileTypeEmd.ToggleStateChanged, uxFileTypeQuote.ToggleStateChanged, uxFileTypeUninsured.ToggleStateChanged, uxFileTypeInsured.ToggleStateChanged, uxFileTypeAll.ToggleStateChanged, uxFileTypeSecongMtg.ToggleStateChanged
        If uxFileReportRadio.ToggleState = Enumerations.ToggleState.On Then
            ' Matching the constant On against each toggle picks the first toggle that is on; if
            ' none is on, recordsSortedFiles keeps its earlier value.
            Select Case Enumerations.ToggleState.On
                Case uxFileStatusOpen.ToggleState
                    ' Each status case builds a new BindingList from only the records whose
                    ' FILESTATUS equals the given text.
                    recordsSortedFiles = New BindingList(Of OpenFilesReportByClientResponse)(recordsAllFiles.Select(Function(d) d).Where(Function(d) d.ccmaster.FILESTATUS = "Opened").ToList())
                Case uxFileStatusClosed.ToggleState
                    recordsSortedFiles = New BindingList(Of OpenFilesReportByClientResponse)(recordsAllFiles.Select(Function(d) d).Where(Function(d) d.ccmaster.FILESTATUS = "Closed").ToList())
                Case uxFileStatusCanceled.ToggleState
                    recordsSortedFiles = New BindingList(Of OpenFilesReportByClientResponse)(recordsAllFiles.Select(Function(d) d).Where(Function(d) d.ccmaster.FILESTATUS = "Canceled").ToList())
                Case uxFileStatusAll.ToggleState
                    ' The All status case points recordsSortedFiles at the same list as
                    ' recordsAllFiles; the type cases below build new lists, so the full set is
                    ' left as it was.
                    recordsSortedFiles = recordsAllFiles
            End Select

            Select Case Enumerations.ToggleState.On
                Case uxFileTypeInsured.ToggleState
                    recordsSortedFiles = New BindingList(Of OpenFilesReportByClientResponse)(recordsSortedFiles.Select(Function(d) d).Where(Function(d) d.ccmaster.fileType = "Insured").ToList())
                Case uxFileTypeUninsured.ToggleState
                    recordsSortedFiles = New BindingList(Of OpenFilesReportByClientResponse)(recordsSortedFiles.Select(Function(d) d).Where(Function(d) d.ccmaster.fileType = "Uninsured-Other").ToList())
                Case uxFileTypeEmd.ToggleState
                    recordsSortedFiles = New BindingList(Of OpenFilesReportByClientResponse)(recordsSortedFiles.Select(Function(d) d).Where(Function(d) d.ccmaster.fileType = "Uninsured-EMD").ToList())
                Case uxFileTypeQuote.ToggleState
                    recordsSortedFiles = New BindingList(Of OpenFilesReportByClientResponse)(recordsSortedFiles.Select(Function(d) d).Where(Function(d) d.ccmaster.fileType = "Quote").ToList())
                Case uxFileTypeSecongMtg.ToggleState
                    recordsSortedFiles = New BindingList(Of OpenFilesReportByClientResponse)(recordsSortedFiles.Select(Function(d) d).Where(Function(d) d.ccmaster.fileType = "2nd Mortgage").ToList())
                ' The All file type case applies no filter, so the status result is shown
                ' unchanged.
                Case uxFileTypeAll.ToggleState
            End Select

            ' The grid's DataSource is cleared before the new list is set, including when it is
            ' the same list as before.
            uxFileGrid.DataSource = Nothing
            uxFileGrid.DataSource = recordsSortedFiles

        End If

    End Sub


#End Region


End Class
