' Each test builds one dialog on the test thread, sets its inputs through public members, and then
' drives it in one of two ways. Either a Windows Forms timer acts inside the dialog's modal loop,
' or the test invokes the dialog's private event handlers by reflection. The test then checks what
' the dialog handed back. Member reads a control from a non-public property, and Answer shows the
' rejection dialog and answers it once it is visible.
Imports System.ComponentModel
Imports System.Reflection
Imports Telerik.WinControls.UI

''' <summary>
''' 010's forms as a user drives them: RejectForm, a dialog its own buttons hide, hands back what was
''' typed and gives the calling window back; PropLogixLienSearch picks its default order type in the
''' list it binds under BeginUpdate; NextDealReplace closed by its close box counts as cancel;
''' NexsysParticipant updated keeps the stored values it shows; SytatoApprovedAtty hands back the settlement company
''' picked among the favourites; SimplifileDocument hands back the documents picked beside a package that names one
''' document twice.
''' </summary>
<Collection("Forms")>
Public Class DialogTests

    ''' <summary>
    ''' Only non-public instance properties are searched, so a public control would not be found and
    ''' GetValue would throw.
    ''' </summary>
    Private Shared Function Member(o As Object, name As String) As Object
        Return o.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(o)
    End Function

    ''' <summary>Shows the dialog over the caller; once it is up, types the reason and clicks the button.</summary>
    Private Shared Sub Answer(caller As Form, dialog As welteTix.RejectForm, reason As String, button As String)
        ' ShowDialog blocks this thread, so the answer must come from a timer. Its ticks still run
        ' in the dialog's modal message loop.
        Using typist As New Timer With {.Interval = 50}
            AddHandler typist.Tick,
                Sub()
                    ' Ticks that come before the dialog is shown do nothing.
                    If Not dialog.Visible Then Return
                    ' Stopped before acting, so the answer is given once even if the click handler
                    ' pumps messages.
                    typist.Stop()
                    CType(Member(dialog, "uxRejectReason"), RadTextBoxControl).Text = reason
                    CType(Member(dialog, button), RadButton).PerformClick()
                End Sub
            typist.Start()
            ' Returns once the clicked button hides the dialog.
            dialog.ShowDialog(caller)
        End Using
    End Sub

    <Fact>
    Public Sub RejectFormHiddenByItsButtonsHandsBackTheReasonAndTheCallingWindow()
        ' The caller is shown so it can own the dialog. A modal dialog disables its owner while it
        ' is up, and the test checks that the owner is enabled again afterwards.
        Using caller As New Form, dialog As New welteTix.RejectForm
            caller.Show()
            ' The reason is given with surrounding spaces and expected back trimmed.
            Answer(caller, dialog, " Buyer backed out ", "uxReject")
            ' Converted to strings so that one Equal compares all three results.
            Assert.Equal({"False", "Buyer backed out", "True"}, {dialog.cancel.ToString(), dialog.reason, caller.Enabled.ToString()})

            ' The same dialog shown again and cancelled.
            Answer(caller, dialog, "", "uxCancel")
            ' With an empty reason and Cancel, the cancel flag is set and the caller is re-enabled
            ' again.
            Assert.Equal({"True", "True"}, {dialog.cancel.ToString(), caller.Enabled.ToString()})
        End Using
    End Sub

    <Fact>
    Public Sub PropLogixLienSearchSelectsTheDefaultOrderTypeOfTheListItBinds()
        ' The test expects the selection value 1 to land on the pair with id 31, the second of the
        ' three pairs as they were added.
        Using form As New welteTix.PropLogixLienSearch With {.PropLogixSelection = 1}
            ' Each order type's display name maps to its id.
            Dim orderTypes As New Dictionary(Of String, String) From {{"Lien Search", "1"}, {"HOA ID", "31"}, {"Tax Lookup", "29"}}
            Dim shown As New List(Of String)
            Using answerer As New Timer With {.Interval = 50}
                ' Any other open form, such as a message box, has its controls' texts recorded and
                ' is then closed, so an empty list means no box appeared.
                AddHandler answerer.Tick,
                    Sub()
                        For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot form).ToList()
                            shown.Add(String.Join(" ", box.Controls.Cast(Of Control)().Select(Function(c) c.Text)))
                            box.Close()
                        Next
                    End Sub
                answerer.Start()
                ' The completion handler is called directly with a result, no error and no
                ' cancellation, as a finished worker would raise it, but without running a worker.
                form.GetType().GetMethod("_orderTypesPropLogix_RunWorkerCompleted", BindingFlags.Instance Or BindingFlags.NonPublic).
                    Invoke(form, {Nothing, New RunWorkerCompletedEventArgs(orderTypes, Nothing, False)})
            End Using
            Assert.Empty(shown)
            Dim list = CType(Member(form, "uxOrderTypesDropDown"), RadDropDownList)
            ' Both the bound value and the shown text are checked for the selected entry.
            Assert.Equal({"31", "HOA ID"}, {CStr(list.SelectedValue), list.Text})
        End Using
    End Sub

    <Fact>
    Public Sub NextDealReplaceClosedByItsCloseBoxCountsAsCancelNotAsAddAsNew()
        ' A buyer entity with an empty list, so the dialog has nothing to offer for replacing.
        Using dialog As New welteTix.NextDealReplace With {.entityType = "B", .buyersSellers = New List(Of welteTix.ccLink.BSINFO)}
            Using closer As New Timer With {.Interval = 50}
                AddHandler closer.Tick, Sub()
                                            If Not dialog.Visible Then Return
                                            closer.Stop()
                                            ' Close is what the close box does, so no button of
                                            ' the dialog is used.
                                            dialog.Close()
                                        End Sub
                closer.Start()
                dialog.ShowDialog()
            End Using
            Assert.True(dialog.cancel)
        End Using
    End Sub

    <Fact>
    Public Sub NexsysParticipantUpdatedWithoutPickingAPartyKeepsItsStoredSsn()
        ' The participant already holds a PIN and an SSN that the form must not lose.
        Dim participant As New welteTix.Models.Nexsys.Participant With {.role = "WITNESS", .firstName = "Ann", .signatureName = "Ann Witness", .email = "ann@example.com", .pin = "1234", .ssn = "6789"}
        Using form As New welteTix.NexsysParticipant With {.selected = participant}
            form.Show()
            ' Add is clicked without any party being picked in the form.
            CType(Member(form, "btnAdd"), RadButton).PerformClick()
        End Using
        ' The assertions read the same object that was passed in as selected, so they see whatever
        ' the form wrote to it.
        Assert.Equal({"1234", "6789"}, {participant.pin, participant.ssn})
    End Sub

    <Fact>
    Public Sub SytatoSettlementCompanySelectedAmongTheFavouritesIsHandedBack()
        Dim favourite As New welteTix.sytatoSettlementCompany With {.Name = "Bay Settlements", .City = "Tampa"}
        ' Opened in settlement-company mode for one state, with one favourite.
        Using dialog As New welteTix.SytatoApprovedAtty With {.form = welteTix.SytatoApprovedAtty.FormType.settlementCompany, .propState = "FL",
                                                             .Favsettlement = New List(Of welteTix.sytatoSettlementCompany) From {favourite}}
            dialog.Show()
            Dim grid = CType(Member(dialog, "uxApprovedAttorney"), RadGridView)
            ' The handler is invoked with the first row and the Select column, as a click in that
            ' command cell would raise it.
            dialog.GetType().GetMethod("uxApprovedAttorney_CommandCellClick", BindingFlags.Instance Or BindingFlags.NonPublic).
                Invoke(dialog, {grid, New GridViewCellEventArgs(grid.Rows(0), grid.Columns("Select"), Nothing)})
            ' Assert.Same requires the very object from the favourites, not an equal copy.
            Assert.Same(favourite, dialog.Selsettlement)
        End Using
    End Sub

    <Fact>
    Public Sub SimplifileDocumentsPickedBesideAPackageNamingOneDocumentTwiceAreHandedBack()
        Dim note As New welteTix.Models.Simplifile.Documents With {.Name = "Note.pdf", .Selected = True}
        Dim deed As New welteTix.Models.Simplifile.Documents With {.Name = "Deed.pdf"}
        ' The package names the deed twice, the two names differing only in case, while only the
        ' note is selected.
        Using dialog As New welteTix.SimplifileDocument With {.myDocs = New List(Of welteTix.Models.Simplifile.Documents) From {deed, note},
                                                          .packageDocs = New List(Of welteTix.Models.Simplifile.PackageDocuments) From {
                                                              New welteTix.Models.Simplifile.PackageDocuments With {.name = "Deed.pdf"},
                                                              New welteTix.Models.Simplifile.PackageDocuments With {.name = "DEED.PDF"}}}
            dialog.Show()
            ' Lets the load handlers finish binding before Select is invoked.
            Application.DoEvents()
            ' The Select button's click handler is invoked directly.
            dialog.GetType().GetMethod("uxSelect_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(dialog, {Nothing, EventArgs.Empty})
            ' The package's Deed row is shown as in it, and only the new pick comes back.
            Assert.True(deed.Opened)
            Assert.Equal({note}, dialog.selDocs)
        End Using
    End Sub

End Class
