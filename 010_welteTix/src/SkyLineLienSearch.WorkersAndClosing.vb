' Background workers for the lien search form fill its controls: documents into a grid, a property
' record into address boxes, and buyer and seller emails into two text boxes. Each DoWork reads
' from the form-level args array and passes its result through e.Result or the shared bEmail and
' sEmail fields. The matching RunWorkerCompleted then writes to the controls on the UI thread.
' Closing is refused while any of the five workers is busy. Order type and estoppel toggles both
' set the association group box's visibility, so the last event to fire wins.
Imports MailBee.HtmlToText
Imports System.ComponentModel
Imports welteTix.ccLink
Imports Telerik.WinControls
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.Enumerations
Imports Telerik.WinControls.UI.TextHighlighting
Imports Telerik.WinControls.UI

Partial Public Class SkyLineLienSearch
    Inherits Telerik.WinControls.UI.RadForm

    Private Sub _lienSearchDocuments_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _lienSearchDocuments.RunWorkerCompleted
        ' Columns are hidden before binding, and AutoGenerateColumns is off, so only the grid's
        ' predefined columns are shown.
        uxLienSearchDocumentsGridView.Columns("PartnerOrderId").IsVisible = False
        uxLienSearchDocumentsGridView.Columns("Hold").IsVisible = False

        If partner = "Elite Property Research" Then uxLienSearchDocumentsGridView.Columns("AddDocument").IsVisible = True

        ' BeginUpdate and EndUpdate batch the binding and formatting into one repaint.
        uxLienSearchDocumentsGridView.TableElement.BeginUpdate()
        uxLienSearchDocumentsGridView.AutoGenerateColumns = False
        uxLienSearchDocumentsGridView.DataSource = e.Result

        ' The rule is added disabled, so View cells get no highlight until something sets Enabled
        ' to True.
        Dim formatObject As New ExpressionFormattingObject("MyCondition", "Documentname = string.empty", False)
        formatObject.Enabled = False
        formatObject.CellBackColor = Color.SkyBlue
        uxLienSearchDocumentsGridView.Columns("View").ConditionalFormattingObjectList.Add(formatObject)

        ' Row 0 exists only for a non-empty result; skipping the call on Nothing or zero rows
        ' avoids an index error.
        If (Not e.Result Is Nothing) AndAlso (e.Result.Count > 0) Then uxLienSearchDocumentsGridView.ChildRows.Item(0).IsCurrent = True

        uxLienSearchDocumentsGridView.TableElement.EndUpdate()
        HelperFunctions.ResizeGridColumns(uxLienSearchDocumentsGridView)

        ' The waiting bar is stopped and hidden here because this runs after the document load
        ' ends.
        uxFilesWaitingBar.StopWaiting()

        uxFilesWaitingBar.Visible = False
    End Sub

    Private Sub _propertyThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _propertyThread.DoWork
        ' args(2) goes to the data layer and args(1), trimmed, is the lookup key, so stray spaces
        ' in the key do not cause a missed record.
        Dim dal As New PropertyDAL(args(2), dbEngine)

        Dim p As [PROPERTY] = dal.GetRecord(args(1).Trim, 1)
        If p Is Nothing Then
            Console.WriteLine("")
        End If
        e.Result = p
    End Sub

    ''' <summary>
    ''' Reading Result rethrows if DoWork failed, and the catch then shows e.Error's message in
    ''' place of the wrapper's.
    ''' </summary>
    Private Sub _propertyThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _propertyThread.RunWorkerCompleted
        Try

            ' A missing record leaves the address fields empty.
            If e.Result Is Nothing Then
            Else
                uxStreetTextBox.Text = e.Result.PROPSTREET
                uxCityTextBox.Text = e.Result.PROPCITY
                uxStateTextBox.Text = e.Result.PROPSTATE
                uxZipTextBox.Text = e.Result.PROPZIP
                uxCountyTextBox.Text = e.Result.PROPCOUNTY
                uxSubcondoTextBox.Text = e.Result.SUBDCONDO
                uxParcelIdTextBox.Text = e.Result.PARCELID
                uxLegalTextBox.Text = e.Result.SHORTLEGAL
            End If

        Catch ex As Exception
            MessageBox.Show(If(e.Error, ex).Message)
        End Try
    End Sub

    Private Sub _bsThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _bsThread.DoWork
        Dim dal As New BsInfoDAL(args(2), dbEngine)

        ' Rows are sorted by BSFLAG: "B" feeds bEmail, "S" feeds sEmail, and other flags are
        ' skipped.
        Dim bsinfos As List(Of BSINFO) = dal.GetRecord(args(1).Trim)

        For Each bsinfo As BSINFO In bsinfos

            Select Case bsinfo.BSFLAG
                Case "B"
                    ' The nesting means a second email is added only when the first is present,
                    ' and a third only when the second is. In VB a Nothing email compares equal to
                    ' String.Empty, so it counts as missing.
                    If bsinfo.BSEMAIL1 <> String.Empty Then
                        bEmail += bsinfo.BSEMAIL1 + ", "
                        If bsinfo.BSEMAIL2 <> String.Empty Then
                            bEmail += bsinfo.BSEMAIL2 + ", "
                            If bsinfo.BSEMAIL3 <> String.Empty Then
                                bEmail += bsinfo.BSEMAIL3 + ", "
                            End If
                        End If
                    End If
                Case "S"
                    If bsinfo.BSEMAIL1 <> String.Empty Then
                        sEmail += bsinfo.BSEMAIL1 + ", "
                        If bsinfo.BSEMAIL2 <> String.Empty Then
                            sEmail += bsinfo.BSEMAIL2 + ", "
                            If bsinfo.BSEMAIL3 <> String.Empty Then
                                sEmail += bsinfo.BSEMAIL3 + ", "
                            End If
                        End If
                    End If

            End Select
        Next
        ' Each address is appended with ", ". Trimming and dropping the last comma turns "a@x,
        ' b@y, " into "a@x, b@y". With no commas, LastIndexOf gives -1 and the string is left
        ' unchanged.
        bEmail = bEmail.Trim
        Dim buyerIdx As Integer = bEmail.LastIndexOf(",")
        If buyerIdx <> -1 Then bEmail = bEmail.Remove(buyerIdx, 1).Insert(buyerIdx, String.Empty)

        sEmail = sEmail.Trim
        Dim sellerIdx As Integer = sEmail.LastIndexOf(",")
        If sellerIdx <> -1 Then sEmail = sEmail.Remove(sellerIdx, 1).Insert(sellerIdx, String.Empty)
    End Sub

    ''' <summary>
    ''' The emails are built in shared fields, not e.Result, so this handler reads them directly.
    ''' This method does not clear them.
    ''' </summary>
    Private Sub _bsThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _bsThread.RunWorkerCompleted
        uxBuyerEmail.Text = bEmail
        uxSellerEmail.Text = sEmail

    End Sub

    Private Sub uxOrderTypesDropDown_VisualListItemFormatting(sender As Object, args As Telerik.WinControls.UI.VisualItemFormattingEventArgs) Handles uxOrderTypesDropDown.VisualListItemFormatting
        args.VisualItem.Font = uxOrderTypesDropDown.Font
    End Sub

    Private Sub uxVideo_Click(sender As Object, e As EventArgs) Handles uxVideo.Click
        System.Diagnostics.Process.Start("https://attendee.gotowebinar.com/recording/411012133530993155")
    End Sub

    ''' <summary>
    ''' Setting e.Cancel keeps the form open while any worker still runs, so no completed handler
    ''' writes to controls that were disposed.
    ''' </summary>
    Private Sub LienSearch_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        If _
             _orderTypesThread.IsBusy OrElse
             _lienSearchDocuments.IsBusy OrElse
             _savedDocumentsThread.IsBusy OrElse
             _propertyThread.IsBusy OrElse
            _bsThread.IsBusy Then
            e.Cancel = True
        End If
    End Sub

    Private Sub LienSearch_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If isThreadRunning() Then
            While Not isThreadRunning()
                System.Threading.Thread.Sleep(20)
            End While
        End If
    End Sub

    ''' <summary>
    ''' Checks the same five workers as the Closing handler.
    ''' </summary>
    Private Function isThreadRunning() As Boolean
        Dim runningThread As Boolean = False
        If _
        _orderTypesThread.IsBusy OrElse
        _lienSearchDocuments.IsBusy OrElse
        _savedDocumentsThread.IsBusy OrElse
        _propertyThread.IsBusy OrElse
        _bsThread.IsBusy Then runningThread = True
        Return runningThread
    End Function

    Private Sub uxOrderTypesDropDown_SelectedValueChanged(sender As Object, e As EventArgs) Handles uxOrderTypesDropDown.SelectedValueChanged
        ' Only for this one partner: order type 4 shows the association box, and 1, 2 or any other
        ' value hide it. For other partners the box is left as it is.
        If partner = "Elite Property Research" Then
            Select Case Me.uxOrderTypesDropDown.SelectedValue
                Case 1, 2
                    uxAssociationGroupBox.Visible = False
                Case 4
                    uxAssociationGroupBox.Visible = True
                Case Else
                    uxAssociationGroupBox.Visible = False
            End Select
        End If
    End Sub

    Private Sub uxAddEstoppelCheckBox_ToggleStateChanged(sender As Object, args As StateChangedEventArgs)
        ' Only Off hides the box; On and Indeterminate both show it.
        If args.ToggleState = ToggleState.Off Then
            uxAssociationGroupBox.Visible = False
        Else
            uxAssociationGroupBox.Visible = True
        End If
    End Sub

    Private Sub uxJacketEndorsementsRadGridView_Click(sender As Object, e As EventArgs) Handles uxJacketEndorsementsRadGridView.Click

    End Sub

    ''' <summary>
    ''' The type-specific services are reloaded on every index change, including changes made in
    ''' code.
    ''' </summary>
    Private Sub uxOrderTypesDropDown_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxOrderTypesDropDown.SelectedIndexChanged
        GetLienOrderTypeServices()
    End Sub
End Class
