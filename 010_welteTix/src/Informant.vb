' Loads one file's records into this form and shows them on its tabs and lists. On Load it reads
' the master, critical-item, tracking and file-note records for the key in args(1) through data
' access objects opened on args(2). It also fetches buyer/seller info and player notes by clientId
' and ccMasterId. It then joins tracking activities to tracking masters to build _tracking, sets
' up four sorted lists, clears the labels and closes the form if the client's features do not
' permit it. Shown then runs StartInformant on the fields that Load filled and clears _loading.
Imports welteTix.ccLink
Imports Telerik.WinControls.UI

Partial Public Class Informant
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Declared WithEvents, so methods of this class can handle its events with a Handles clause.
    ''' </summary>
    Private WithEvents uxPlayersFileNotes As TXTextControl.TextControl

#Region " Entities "

#Region " Master (ccMaster) "

    'Buyer/Borrower/Lender Info

    'Tracking Info

    'Critical Items

    'File Notes

#End Region

#End Region

#Region "Launch Parameters"


#End Region

    Private Sub Informant_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        uxUser.Text = creds.userName
        ' The trimmed args(1) is both the title suffix and the key for every record read below.
        Me.Text = "Services Gateway - Informant - " + args(1).Trim
        Me.Refresh()

        'hide the player tab
        RadPageViewPage5.Item.Visibility = Telerik.WinControls.ElementVisibility.Collapsed

        ' The tab is shown only for client ids 543 and 591; both operands of And are plain
        ' comparisons, so evaluating both has no side effect.
        If clientId <> 543 And clientId <> 591 Then RadPageViewPage4.Item.Visibility = Telerik.WinControls.ElementVisibility.Collapsed

        ' The wait cursor is disposed at End Using, including when Load leaves early through a
        ' Return.
        Using New WaitCursor

            'Set up access to codebase
            Dim db As New DbRoutines

            ' Every record read depends on InitializeCodebase returning True; otherwise the entity
            ' fields keep whatever they already held.
            If db.InitializeCodebase(args(2)) = True Then

                'Master File
                'Construct a new instance of the data access object class and use it to 
                'read a single record.
                Dim accessCcMaster = New CcMasterDAL(args(2), db)
                _entCcMaster = accessCcMaster.GetRecord(args(1).Trim)
                Using client As New ccLink.TelteNexClient
                    ' This read is keyed by clientId and ccMasterId rather than args(1). ToList
                    ' enumerates the result into a list while the client is still open, before End
                    ' Using disposes it.
                    _entBsInfo = client.GetBSInfoByCCMasterID(clientId, ccMasterId).ToList()
                End Using

                'Critical Items
                'Construct a new instance of the data access object class and use it to 
                'read a single record.
                Dim accessCritItems = New CritItemsDAL(args(2), db)
                _entCritItem = accessCritItems.GetRecord(args(1).Trim)

                'Tracking Info
                Dim accessTrackAct = New TrackActDAL(args(2), db)
                _entTrackAct = accessTrackAct.GetTrackActDataLink(args(1).Trim)

                Dim accessTrackMstr = New TrackMstrDAL(args(2), db)
                _entTrackMstr = accessTrackMstr.GetTrackMstr
                'File Notes 
                Dim accessFileNotes = New FileNotesDAL(args(2), db)
                ' The same key as the other reads, with "NOTE" as a second argument.
                _entFileNotes = accessFileNotes.GetRecord(args(1).Trim, "NOTE")

            End If

            ' This guard lets the loop be skipped when the tracking read never ran or produced
            ' Nothing.
            If _entTrackAct IsNot Nothing Then
            For Each nu In _entTrackAct

                ' One TrackingInfo is appended to _tracking for each activity, in the order
                ' _entTrackAct yields them.
                Dim ti As New TrackingInfo

                ' SingleOrDefault returns Nothing when no TRACKMSTR has this code, and the code
                ' is then kept as the name; it throws if two share the code.
                Dim tMstr = (From m In _entTrackMstr
                             Where m.TRAKCODE = nu.TACTCODE
                            Select m).SingleOrDefault

                ' The name starts as the code and is replaced only on a match. For example, an
                ' activity with code "X" and no master for "X" shows "X" as its name.
                ti.TrackName = nu.TACTCODE
                If tMstr IsNot Nothing Then ti.TrackName = tMstr.TRAKNAME
                ti.Started = String.Empty
                ' A missing start or end date shows as an empty string. A present one is shown as
                ' the date part in the current culture's short format.
                If nu.TACTSTDATE IsNot Nothing Then ti.Started = nu.TACTSTDATE.Value.ToShortDateString
                ti.Completed = String.Empty
                If nu.TACTEDDATE IsNot Nothing Then ti.Completed = nu.TACTEDDATE.Value.ToShortDateString

                _tracking.Add(ti)

            Next
            End If

            ' An exception anywhere up to End Try is caught and dropped. Load then skips the
            ' remaining steps and the form stays open.
            Try

                'Buyers/Borrower/Lender List
                With uxBuyersList
                    .AllowColumnReorder = False
                    .AllowColumnResize = False
                    .AllowEdit = False
                    .AllowRemove = False
                    .AutoScroll = True
                    .EnableKineticScrolling = False
                    .SelectLastAddedItem = False
                    .AllowArbitraryItemHeight = True
                    .AllowArbitraryItemWidth = True
                    .SortDescriptors.Clear()
                    ' All four lists get the same read-only setup and sort ascending on their
                    ' "name" property.
                    .SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("name", ComponentModel.ListSortDirection.Ascending))
                    .EnableSorting = True
                End With

                With uxBuyersList2
                    .AllowColumnReorder = False
                    .AllowColumnResize = False
                    .AllowEdit = False
                    .AllowRemove = False
                    .AutoScroll = True
                    .EnableKineticScrolling = False
                    .SelectLastAddedItem = False
                    .AllowArbitraryItemHeight = True
                    .AllowArbitraryItemWidth = True
                    .SortDescriptors.Clear()
                    .SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("name", ComponentModel.ListSortDirection.Ascending))
                    .EnableSorting = True
                End With

                'Sellers List
                With uxSellersList
                    .AllowColumnReorder = False
                    .AllowColumnResize = False
                    .AllowEdit = False
                    .AllowRemove = False
                    .AutoScroll = True
                    .EnableKineticScrolling = False
                    .SelectLastAddedItem = False
                    .AllowArbitraryItemHeight = True
                    .AllowArbitraryItemWidth = True
                    .SortDescriptors.Clear()
                    .SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("name", ComponentModel.ListSortDirection.Ascending))
                    .EnableSorting = True
                End With

                With uxSellersList2
                    .AllowColumnReorder = False
                    .AllowColumnResize = False
                    .AllowEdit = False
                    .AllowRemove = False
                    .AutoScroll = True
                    .EnableKineticScrolling = False
                    .SelectLastAddedItem = False
                    .AllowArbitraryItemHeight = True
                    .AllowArbitraryItemWidth = True
                    .SortDescriptors.Clear()
                    .SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("name", ComponentModel.ListSortDirection.Ascending))
                    .EnableSorting = True
                End With

                'Master info
                uxSettlementAgent.Text = String.Empty
                ' These labels start blank.
                uxClosingDate.Text = String.Empty
                uxLocation.Text = String.Empty
                uxLender.Text = String.Empty
                uxSalesPrice.Text = String.Empty
                uxLoanNumber.Text = String.Empty
                uxLoanAmount.Text = String.Empty

                uxCustomer.Text = String.Empty
                uxCustomerPhone.Text = String.Empty
                uxCustomerEmail.Text = String.Empty

                uxListingBroker.Text = String.Empty
                uxListingAgent.Text = String.Empty
                uxListingAgentPhone.Text = String.Empty
                uxListingAgentEmail.Text = String.Empty

                uxSellingBroker.Text = String.Empty
                uxSellingAgent.Text = String.Empty
                uxSellingAgentPhone.Text = String.Empty
                uxSellingAgentEmail.Text = String.Empty

                uxInvestor.Text = String.Empty
                uxInvestorPhone.Text = String.Empty
                uxInvestorEmail.Text = String.Empty

                ' The form stays open only if isInformant is 1 or isInformantLite is True. For
                ' example, isInformant 0 with isInformantLite Nothing closes the form, and the
                ' Return skips the notes load.
                _clientFeatures = APIFunctions.GetClientFeaturesAndUpdatesOnLaunch(clientId, True)
                If _clientFeatures Is Nothing Then
                    Close()
                    Return
                Else
                    If _clientFeatures.isInformant <> 1 Then
                        If _clientFeatures.isInformantLite Is Nothing OrElse Not _clientFeatures.isInformantLite.Value Then
                            Close()
                            Return
                        End If
                    End If
                    ' Past the check, these nullable flags are set to False when they are Nothing,
                    ' so later reads of them never see Nothing.
                    If _clientFeatures.isInformantLite Is Nothing Then _clientFeatures.isInformantLite = False
                    If _clientFeatures.isClosersDocs Is Nothing Then _clientFeatures.isClosersDocs = False
                End If

                _notes_PlayerAndSettlementAgent = APIFunctions.GetAllNoteBetweenPlayerAndSettlementAgentByCCMasterID(clientId, ccMasterId)
                uxFileNotesPlayersGrid.DataSource = _notes_PlayerAndSettlementAgent
                ' A first row is made current only when there are notes, because ChildRows(0) does
                ' not exist on an empty grid.
                If _notes_PlayerAndSettlementAgent.Count > 0 Then
                    uxFileNotesPlayersGrid.ChildRows(0).IsCurrent = True

                End If
                HelperFunctions.ResizeGridColumns(uxFileNotesPlayersGrid)

            Catch ex As Exception

            End Try


        End Using

    End Sub

    ''' <summary>
    ''' Shown runs after Load has finished, so StartInformant sees whatever Load managed to fill.
    ''' Its exceptions are shown to the user.
    ''' </summary>
    Private Sub Informant_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Unlike Load, an exception here reaches the user as a message box.
        Using New WaitCursor
            Try
                StartInformant()
            Catch ex As Exception
                MessageBox.Show(Me, ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Using

        ' _loading is cleared whether StartInformant finished or its error was shown.
        _loading = False
    End Sub

End Class
