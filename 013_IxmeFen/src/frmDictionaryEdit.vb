''' <summary>
''' Lets the user view, filter, add and remove entries in two line-per-word files, a user dictionary
''' and a variables dictionary, and save the changes. The radio buttons pick which dictionary
''' GetDictionary loads into an in-memory list bound to the list box. Add and delete edit that list
''' and set that dictionary's updated flag. Once a flag is set, switching back shows the edited list
''' instead of rereading the file, so unsaved edits to both dictionaries survive switching. OK
''' writes only the flagged lists back to disk, and Cancel closes without writing.
''' </summary>
Public Class frmDictionaryEdit
    ''' <summary>
    ''' In-memory contents of the user dictionary, replaced with a new list on each reload from
    ''' disk.
    ''' </summary>
    Private user As List(Of String)
    Private variables As List(Of String)
    ''' <summary>
    ''' Set by any add or delete and never cleared; it marks unsaved edits and stops GetDictionary
    ''' from rereading the file.
    ''' </summary>
    Private userUpdated As Boolean = False
    Private variablesUpdated As Boolean = False
    Private Sub frmDictionaryEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Add waits for typed text and Delete waits for a selection.
        Initialize()
    End Sub
    Private Sub rbUserVariables_CheckStateChanged(sender As Object, e As EventArgs) Handles rbUser.CheckStateChanged,
        rbVariables.CheckStateChanged
        ' This handler runs for both radio buttons, so the checked one decides the dictionary: 0
        ' for user, 1 for variables.
        If (rbUser.IsChecked) Then
            GetDictionary(0)
        Else
            GetDictionary(1)
        End If
    End Sub

    Private Sub Initialize()
        btnAdd.Enabled = False
        cmdDelete.Enabled = False
    End Sub
    ''' <summary>
    ''' Type 0 loads the user dictionary and any other value loads the variables dictionary. The
    ''' list is rebuilt from the file on every call unless it has unsaved edits, in which case
    ''' the edited list is shown again. Blank lines are skipped. If the file is
    ''' missing, the list stays empty and unbound, and the count is blank.
    ''' </summary>
    Private Sub GetDictionary(Type As Integer)
        Dim filePath As String = ""


        If (Type = 0 AndAlso userUpdated) OrElse (Type <> 0 AndAlso variablesUpdated) Then
            ' Clearing the binding first makes the list box rebind to the same list object, so the
            ' current contents show.
            lstDictionaryItems.DataSource = Nothing
            lstDictionaryItems.DataSource = If(Type = 0, user, variables)
            lblWordCount.Text = lstDictionaryItems.Items.Count
            Exit Sub
        End If
        If Type = 0 Then
            ' The file name is appended directly, so DocumentsPath must already end with a path
            ' separator.
            filePath = dataPath.DocumentsPath & "CCUSER.DCT"
            user = New List(Of String)()
        Else
            filePath = dataPath.DocumentsPath & "CCVARIABLE.DCT"
            variables = New List(Of String)()
        End If
        lstDictionaryItems.DataSource = Nothing
        lblWordCount.Text = ""
        If IO.File.Exists(filePath) Then
            For Each line As String In System.IO.File.ReadLines(filePath)
                If Not String.IsNullOrEmpty(line) Then
                    If Type = 0 Then
                        user.Add(line)
                    Else
                        variables.Add(line)
                    End If
                End If

            Next
            If Type = 0 Then
                lstDictionaryItems.DataSource = user
            Else
                lstDictionaryItems.DataSource = variables
            End If
            lblWordCount.Text = lstDictionaryItems.Items.Count
        End If

    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        If Not String.IsNullOrEmpty(txtWord.Text) Then
            If (rbUser.IsChecked) Then
                user.Add(txtWord.Text)
                lstDictionaryItems.DataSource = Nothing
                lstDictionaryItems.DataSource = user
                userUpdated = True
            Else
                variables.Add(txtWord.Text)
                lstDictionaryItems.DataSource = Nothing
                lstDictionaryItems.DataSource = variables
                variablesUpdated = True
            End If
            ' Add appends, so the last index is the new word, and selecting it brings it into
            ' view.
            lstDictionaryItems.SelectedIndex = lstDictionaryItems.Items.Count() - 1
            lblWordCount.Text = lstDictionaryItems.Items.Count
            txtWord.Text = ""
        End If

    End Sub

    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        If lstDictionaryItems.SelectedIndex <> -1 Then
            Dim Response As MsgBoxResult = MsgBoxResult.Yes
            If ckConfirmDelete.Checked Then
                Response = MsgBox("Remove '" & lstDictionaryItems.SelectedItem.Text & "' from dictionary?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, Me.Text)
            End If
            If Response = MsgBoxResult.Yes Then
                If (rbUser.IsChecked) Then
                    ' Remove drops only the first entry equal to the selected text, so a
                    ' duplicated word keeps its later copies.
                    user.Remove(lstDictionaryItems.SelectedItem.Text)
                    lstDictionaryItems.DataSource = Nothing
                    lstDictionaryItems.DataSource = user
                    userUpdated = True
                Else
                    variables.Remove(lstDictionaryItems.SelectedItem.Text)
                    lstDictionaryItems.DataSource = Nothing
                    lstDictionaryItems.DataSource = variables
                    variablesUpdated = True
                End If
                lblWordCount.Text = lstDictionaryItems.Items.Count
            End If
        End If

    End Sub


    Private Sub txtWord_TextChanged(sender As Object, e As EventArgs) Handles txtWord.TextChanged
        If String.IsNullOrEmpty(txtWord.Text) Then
            btnAdd.Enabled = False
        Else
            btnAdd.Enabled = True
        End If
        Dim list As List(Of String)
        If (rbUser.IsChecked) Then
            list = user
        Else
            list = variables
        End If

        ' The match is a case-sensitive prefix test, so empty text matches every entry and
        ' clearing the box shows the full list again. The filtered list is a copy, so Add and
        ' Delete still edit the full list and rebind to it.
        Dim filtered As List(Of String) = list.Where(Function(i) i.StartsWith(txtWord.Text)).ToList()

        lstDictionaryItems.DataSource = Nothing
        lstDictionaryItems.DataSource = filtered
        ' Add is disabled only when the typed word is the sole prefix match. For example, "cat"
        ' with both "cat" and "catalog" present leaves Add enabled.
        If filtered.Count = 1 AndAlso filtered(0) = txtWord.Text Then
            btnAdd.Enabled = False
        End If
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Dim filePath As String = ""
        Try
            ' Each flagged list replaces its whole file, one entry per line, in list order.
            If userUpdated Then
                filePath = dataPath.DocumentsPath & "CCUSER.DCT"
                IO.File.Delete(filePath)
                If IO.File.Exists(filePath) Then
                    IO.File.Delete(filePath)
                End If
                System.IO.File.WriteAllLines(filePath, user)
            End If
            If variablesUpdated Then
                filePath = dataPath.DocumentsPath & "CCVARIABLE.DCT"
                IO.File.Delete(filePath)
                If IO.File.Exists(filePath) Then
                    IO.File.Delete(filePath)
                End If
                System.IO.File.WriteAllLines(filePath, variables)
            End If
            Me.Close()
        Catch ex As Exception
            ' On any failure the form stays open with its edits and flags kept, so OK can be tried
            ' again.
            MsgBox("Error saving the changes -" & ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub lstDictionaryItems_SelectedItemChanged(sender As Object, e As EventArgs) Handles lstDictionaryItems.SelectedItemChanged
        ' Delete stays enabled after this, even if the selection is later cleared.
        If (Not (lstDictionaryItems.SelectedItem Is Nothing)) Then
            cmdDelete.Enabled = True
        End If
    End Sub
End Class
