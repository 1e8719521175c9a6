' Loads endorsement records from two DBF folders, a standard set and a client set, and lets the
' user narrow each set by code, state and area through chained drop-downs. Picking a code fills
' that side's state list from the records already loaded, and picking a state fills its area list.
' Start matches each chosen standard record by NAME against the chosen client code, state and
' area. It marks each match with RNDFACTOR -1, or makes a marked copy where there is no match, and
' writes them all to the client folder in one call. Both sides share one DbRoutines instance,
' created by whichever browse runs first.
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

Public Class MainForm
  ''' <summary>
  ''' All standard records from the chosen folder; the drop-downs and Start query this list in
  ''' memory rather than rereading the file.
  ''' </summary>
  Dim standardEnds As New List(Of EndorsementDAL.Endorsement)
  ''' <summary>
  ''' All client records, queried the same way and extended by Start with the copies it writes.
  ''' </summary>
  Dim clientEnds As New List(Of EndorsementDAL.Endorsement)
  ''' <summary>
  ''' Created on the first browse of either side and initialized with that folder only; later
  ''' browses reuse it without calling InitializeCodebase again.
  ''' </summary>
  Dim dbEngine As DbRoutines = Nothing

  Private Sub uxStandardBrowse_Click(sender As Object, e As EventArgs) Handles uxStandardBrowse.Click
    Using openFile = New OpenFileDialog() With {.Filter = "DBF Files|*.dbf"}
      If openFile.ShowDialog() = DialogResult.OK Then
        ' GetDirectoryName gives "C:\data" for "C:\data\end.dbf", so a backslash is added (under Mono
        ' its "/" become "\", the separator DbRoutines looks for; MONO_IOMAP reads them back). A file
        ' at a drive root already gives "C:\", which is left as it is.
        Dim basePath As String = IO.Path.GetDirectoryName(openFile.FileName).Replace("/"c, "\"c)
        If Not basePath.EndsWith("\") Then
          basePath &= "\"
        End If
        ' Start never reads this folder back; only the client path box is used when writing.
        uxStandardPath.Text = basePath

        If dbEngine Is Nothing Then
          dbEngine = New DbRoutines()
          dbEngine.InitializeCodebase(basePath)
        End If
        Dim stdEndDAL As New EndorsementDAL(basePath, Me.dbEngine)
        standardEnds = stdEndDAL.GetRecord
        uxStandardCodes.DisplayMember = "UWCODE"
        uxStandardCodes.ValueMember = "UWCODE"
        ' Grouping by UWCODE and keeping the first record of each group gives one item per code;
        ' records coded A, A, B give two items, A and B.
        uxStandardCodes.DataSource = (From grp In standardEnds
                                      Group By grp.UWCODE
                                      Into Group).Select(Function(grp) grp.Group.First).ToList
      End If
    End Using
  End Sub

  ''' <summary>
  ''' Each code change rebuilds the state list from standardEnds, so the areas must then follow the
  ''' newly chosen state.
  ''' </summary>
  Private Sub uxStandardCodes_SelectedValueChanged(sender As Object, e As EventArgs) Handles uxStandardCodes.SelectedValueChanged
    'Return only records for this code
    If uxStandardCodes.SelectedItem Is Nothing Then
      uxStandardAreas.DataSource = Nothing
      uxStandardStates.DataSource = Nothing
    End If
    uxStandardStates.DisplayMember = "STATE"
    uxStandardStates.ValueMember = "STATE"
    ' Distinct lists a state once even when several records under the code share it.
    uxStandardStates.DataSource = (From i As EndorsementDAL.Endorsement In standardEnds
                                   Where i.UWCODE = uxStandardCodes.SelectedValue
                                   Select i.STATE).Distinct.ToList

  End Sub

  Private Sub uxStandardStates_SelectedValueChanged(sender As Object, e As EventArgs) Handles uxStandardStates.SelectedValueChanged
    If uxStandardStates.SelectedItem Is Nothing Then
      uxStandardAreas.DataSource = Nothing
    End If
    uxStandardAreas.DisplayMember = "AREA"
    uxStandardAreas.ValueMember = "AREA"
    ' Areas are filtered by both the current code and the current state, so the same area under
    ' another state is not offered.
    uxStandardAreas.DataSource = (From i As EndorsementDAL.Endorsement In standardEnds
                                  Where i.UWCODE = uxStandardCodes.SelectedValue AndAlso
                                    i.STATE = uxStandardStates.SelectedValue
                                  Select i.AREA).Distinct.ToList
  End Sub

  ''' <summary>
  ''' Works like the standard browse but fills the client side; if it runs first, the shared
  ''' dbEngine is initialized with the client folder.
  ''' </summary>
  Private Sub uxClientBrowse_Click(sender As Object, e As EventArgs) Handles uxClientBrowse.Click
    Using openFile = New OpenFileDialog() With {.Filter = "DBF Files|*.dbf"}
      If openFile.ShowDialog() = DialogResult.OK Then
        Dim basePath As String = IO.Path.GetDirectoryName(openFile.FileName).Replace("/"c, "\"c)
        If Not basePath.EndsWith("\") Then
          basePath &= "\"
        End If
        uxClientPath.Text = basePath

        If dbEngine Is Nothing Then
          dbEngine = New DbRoutines()
          dbEngine.InitializeCodebase(basePath)
        End If
        Dim clientEndDAL As New EndorsementDAL(basePath, Me.dbEngine)
        clientEnds = clientEndDAL.GetRecord
        uxClientCodes.DisplayMember = "UWCODE"
        uxClientCodes.ValueMember = "UWCODE"
        uxClientCodes.DataSource = (From grp In clientEnds
                                    Group By grp.UWCODE
                                      Into Group).Select(Function(grp) grp.Group.First).ToList
      End If
    End Using
  End Sub

  ''' <summary>
  ''' Works like the standard code handler, over clientEnds.
  ''' </summary>
  Private Sub uxClientCodes_SelectedValueChanged(sender As Object, e As EventArgs) Handles uxClientCodes.SelectedValueChanged
    'Return only records for this code
    If uxClientCodes.SelectedItem Is Nothing Then
      uxClientAreas.DataSource = Nothing
      uxClientStates.DataSource = Nothing
    End If
    uxClientStates.DisplayMember = "STATE"
    uxClientStates.ValueMember = "STATE"
    uxClientStates.DataSource = (From i As EndorsementDAL.Endorsement In clientEnds
                                 Where i.UWCODE = uxClientCodes.SelectedValue
                                 Select i.STATE).Distinct.ToList

  End Sub

  ''' <summary>
  ''' Works like the standard state handler, over clientEnds.
  ''' </summary>
  Private Sub uxClientStates_SelectedValueChanged(sender As Object, e As EventArgs) Handles uxClientStates.SelectedValueChanged
    If uxClientStates.SelectedItem Is Nothing Then
      uxClientAreas.DataSource = Nothing
    End If
    uxClientAreas.DisplayMember = "AREA"
    uxClientAreas.ValueMember = "AREA"
    uxClientAreas.DataSource = (From i As EndorsementDAL.Endorsement In clientEnds
                                Where i.UWCODE = uxClientCodes.SelectedValue AndAlso
                                  i.STATE = uxClientStates.SelectedValue
                                Select i.AREA).Distinct.ToList
  End Sub

  Private Sub uxStart_Click(sender As Object, e As EventArgs) Handles uxStart.Click
    'For every standard endorsement, find the corresponding client record
    Dim jobEnds As New List(Of EndorsementDAL.Endorsement)
    ' Only standard records matching all three chosen values take part; if no area is selected,
    ' none match and nothing is written.
    Dim pickedStandardEnds As List(Of EndorsementDAL.Endorsement) =
      (From ends As EndorsementDAL.Endorsement In standardEnds
       Where ends.UWCODE = uxStandardCodes.SelectedValue AndAlso
       ends.STATE = uxStandardStates.SelectedValue AndAlso
       ends.AREA = uxStandardAreas.SelectedValue
       Select ends).ToList

    For Each ends As EndorsementDAL.Endorsement In pickedStandardEnds
      ' SingleOrDefault returns Nothing when no client record in the chosen code, state and area
      ' has this NAME, and throws if two or more do.
      Dim client As EndorsementDAL.Endorsement =
        (From cEnd As EndorsementDAL.Endorsement In clientEnds
         Where cEnd.UWCODE = uxClientCodes.SelectedValue AndAlso
         cEnd.STATE = uxClientStates.SelectedValue AndAlso
         cEnd.AREA = uxClientAreas.SelectedValue AndAlso
         cEnd.NAME = ends.NAME
         Select cEnd).SingleOrDefault
      ' With no matching client record, a copy of the standard record is sent for writing, so
      ' the standard list keeps its own code and ID. It keeps the standard state and area but
      ' takes the client code.
      If client Is Nothing Then
        Dim added As EndorsementDAL.Endorsement = ends.Copy()
        added.UWCODE = uxClientCodes.SelectedValue
        added.STATE = uxStandardStates.SelectedValue
        added.AREA = uxStandardAreas.SelectedValue
        added.ID = 0
        ' Both branches set RNDFACTOR to -1, so every record passed to UpdateRecord carries it.
        added.RNDFACTOR = -1
        jobEnds.Add(added)
      Else
        'Exists, update the round factor of the client record
        client.RNDFACTOR = -1
        jobEnds.Add(client)
      End If
    Next
    ' The write goes to the folder from the client browse, using the shared engine.
    Dim endorseDal As New EndorsementDAL(uxClientPath.Text, dbEngine)
    endorseDal.UpdateRecord(jobEnds)
    ' The copies written are now client records too, so a second Start finds them.
    clientEnds.AddRange(jobEnds.Except(clientEnds).ToList)
    ' The count includes both new copies and existing client records that were marked.
    MessageBox.Show(jobEnds.Count.ToString & " endorsement(s) has been updated.")
  End Sub
End Class
