' Lets the user maintain, or pick from, a list of user group names kept one per line in
' USERGRP.DAT under the databases path. Load reads the file into a List(Of String) bound to
' lstGroupNames. The buttons and text box edit that same list in place, and FormClosing writes it
' back unless the form is in select-only mode or reading failed. For selection, the caller sets
' bSelectOnly before showing the form, then reads sSelectedGroup and bCancel after the form hides
' itself.
Option Strict Off
Option Explicit On

Imports System.IO

Friend Class frmUserGroups
#Disable Warning IDE0079 ' Remove unnecessary suppression
#Disable Warning CA1001 ' Suppression is unnecessary.
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths. Are you missing a 'Return' statement?
#Disable Warning BC42105 ' Function doesn't return a value on all code paths. Are you missing a 'Return' statement?
#Disable Warning BC42105 ' Function doesn't return a value on all code paths. Are you missing a 'Return' statement?
    Inherits System.Windows.Forms.Form
#Enable Warning BC42105 ' Function doesn't return a value on all code paths. Are you missing a 'Return' statement?
#Enable Warning BC42105 ' Function doesn't return a value on all code paths. Are you missing a 'Return' statement?
#Enable Warning BC42105 ' Function doesn't return a value on all code paths. Are you missing a 'Return' statement?
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Enable Warning CA1001 ' Suppression is unnecessary.
#Enable Warning IDE0079 ' Remove unnecessary suppression

    ''' <summary>
    ''' Built in Load and reused by FormClosing to delete and rewrite the same file.
    ''' </summary>
    Private sGroupFile As String
    Private iGroupCount As Short
    ''' <summary>
    ''' Set only by Load's error handler; it stops FormClosing from deleting and rewriting a file
    ''' whose lines may have loaded only in part.
    ''' </summary>
    Private bGroupFileUnreadable As Boolean

    ''' <summary>
    ''' When still zero at load time, these are filled from windowPosition.
    ''' </summary>
    Public nLeft As Single
    Public nTop As Single

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Resets the property fields, so callers set bSelectOnly after New and before showing,
        ' since Load reads it.
        Form_Initialize_Renamed()
    End Sub

    '--------------------------------------------------------------------------------------------------
    Public Property sSelectedGroup() As String
        Get
            Return l_sSelectedGroup
        End Get
        Set
            l_sSelectedGroup = value
        End Set
    End Property
    ''' <summary>
    ''' Set by OK in select-only mode to the chosen list text and emptied by Close; the caller reads
    ''' it after the form hides.
    ''' </summary>
    Private l_sSelectedGroup As String
    '--------------------------------------------------------------------------------------------------

    '--------------------------------------------------------------------------------------------------
    Public Property bSelectOnly() As Boolean
        Get
            Return l_bSelectOnly
        End Get
        Set
            l_bSelectOnly = value
        End Set
    End Property
    ''' <summary>
    ''' Read by Load, the button handlers and FormClosing to switch between picking a group and
    ''' editing the list.
    ''' </summary>
    Private l_bSelectOnly As Boolean
    '--------------------------------------------------------------------------------------------------

    '--------------------------------------------------------------------------------------------------
    Public Property bCancel() As Boolean
        Get
            Return l_bCancel
        End Get
        Set
            l_bCancel = value
        End Set
    End Property
    ''' <summary>
    ''' True when Close dismissed a select-only form, False after OK, which separates cancelling
    ''' from picking the blank entry.
    ''' </summary>
    Private l_bCancel As Boolean
    '--------------------------------------------------------------------------------------------------

    '--------------------------------------------------------------------------------------------------
    Private Sub Form_Initialize_Renamed()
        l_bSelectOnly = False
        l_sSelectedGroup = String.Empty
        l_bCancel = False
    End Sub
    '--------------------------------------------------------------------------------------------------

    '--------------------------------------------------------------------------------------------------
    Private Sub frmUserGroups_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load
        ' Errors before the file read are ignored.
        On Error Resume Next

        txtGroupName.Text = ""

        Dim myDataList As New List(Of String)

        'checks to see if user group file exists
        sGroupFile = dataPath.DatabasesPath & "USERGRP.DAT"


        If File.Exists(sGroupFile) Then

            ' A read failure jumps to GroupFileFailed; lines already added stay in the list.
            On Error GoTo GroupFileFailed
            Using fileStream As StreamReader = New StreamReader(sGroupFile)
                While Not fileStream.EndOfStream
                    ' Each line is trimmed, so names padded with spaces in the file load as bare
                    ' names.
                    myDataList.Add(fileStream.ReadLine.Trim)
                End While
            End Using

        End If
GroupFileDone:
        On Error Resume Next

        If (l_bSelectOnly) Then
            ' The blank first entry lets the user choose no group: OK then returns an empty
            ' sSelectedGroup with bCancel False.
            myDataList.Insert(0, "")
            txtGroupName.Enabled = False
            cmdDelete.Visible = False
        End If

        ' The list object itself is bound, so later handlers cast DataSource back to List(Of
        ' String) and edit it directly.
        lstGroupNames.DataSource = myDataList

        If (nLeft = 0) Then

            Me.nLeft = windowPosition.Left
        End If
        If (Me.nTop = 0) Then

            Me.nTop = windowPosition.Top
        End If
        Exit Sub

GroupFileFailed:
        bGroupFileUnreadable = True
        ' Resume clears the error and returns to GroupFileDone, so whatever was read still gets
        ' bound.
        Resume GroupFileDone
    End Sub
    '--------------------------------------------------------------------------------------------------

    '--------------------------------------------------------------------------------------------------
    Private Sub frmUserGroups_FormClosing(eventSender As Object, eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Cancel is written back unchanged at the end, so closing is never refused here.
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
        On Error Resume Next

        'If the SELECT User GROUP option is on the screen do nothing
        If l_bSelectOnly = False AndAlso Not bGroupFileUnreadable Then

            ' The file is removed first, so an emptied list leaves no file; a missing file's error
            ' is ignored. For example, after deleting all three groups the count is 0, the file is
            ' gone and nothing is written.
            Kill(sGroupFile)

            iGroupCount = CShort(lstGroupNames.Items.Count)
            'writes usergroups to file if there are groups to write
            If iGroupCount > 0 Then

                Dim dataArray As List(Of String) = lstGroupNames.DataSource
                ' One name per line, the format Load reads back.
                File.WriteAllLines(sGroupFile, dataArray.ToArray)

            End If
        End If

        eventArgs.Cancel = Cancel
    End Sub
    '--------------------------------------------------------------------------------------------------

    '--------------------------------------------------------------------------------------------------
    Private Sub cmdClose_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdClose.Click

        ' Select mode hides rather than closes, so the caller can still read the properties; Close
        ' triggers FormClosing's save.
        If (l_bSelectOnly = True) Then

            l_sSelectedGroup = String.Empty
            l_bCancel = True
            Me.Hide()
        Else

            Me.Close()
        End If

    End Sub
    '--------------------------------------------------------------------------------------------------

    '--------------------------------------------------------------------------------------------------
    Private Sub cmdDelete_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdDelete.Click

        If lstGroupNames.SelectedIndex <> -1 Then

            Dim myList As List(Of String) = lstGroupNames.DataSource
            ' Setting DataSource to Nothing and back makes the ListBox show the changed list,
            ' since a List(Of String) does not notify bound controls.
            myList.RemoveAt(lstGroupNames.SelectedIndex)
            lstGroupNames.DataSource = Nothing
            lstGroupNames.DataSource = myList

            If lstGroupNames.Items.Count = 0 Then

                cmdDelete.Enabled = False

            End If
        End If

    End Sub
    '--------------------------------------------------------------------------------------------------

    '--------------------------------------------------------------------------------------------------
    Private Sub cmdOk_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdOK.Click

        'User Groups are being Selected only
        If Me.l_bSelectOnly = True Then

            ' The selected item's text; the blank entry gives an empty string.
            Me.l_sSelectedGroup = lstGroupNames.Text
            Me.l_bCancel = False
            Me.Hide()
        Else

            'Adding Groups Only
            If lstGroupNames.DataSource IsNot Nothing Then

                Dim myList As List(Of String) = lstGroupNames.DataSource
                'checks to see if group name is in the list
                If myList.IndexOf(txtGroupName.Text) = -1 Then
                    myList.Add(txtGroupName.Text)
                    lstGroupNames.DataSource = Nothing
                    lstGroupNames.DataSource = myList
                    ' Selecting the new item fires SelectedIndexChanged, which copies it into the
                    ' text box; TextChanged then disables OK because the name is now listed.
                    lstGroupNames.SelectedIndex = myList.Count - 1
                Else

                    ' Removes the item at the current selection, not the index found by IndexOf.
                    myList.RemoveAt(lstGroupNames.SelectedIndex)
                    lstGroupNames.DataSource = Nothing
                    lstGroupNames.DataSource = myList
                    txtGroupName.Text = ""

                End If

            End If

        End If

    End Sub
    '--------------------------------------------------------------------------------------------------

    '--------------------------------------------------------------------------------------------------
    Private Sub lstGroupNames_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles lstGroupNames.SelectedIndexChanged

        If lstGroupNames.SelectedIndex <> -1 Then

            ' Copies the picked name into the text box, which re-runs TextChanged to set the
            ' buttons.
            txtGroupName.Text = lstGroupNames.Text

        End If

    End Sub
    '--------------------------------------------------------------------------------------------------

    '--------------------------------------------------------------------------------------------------
    Private Sub txtGroupName_TextChanged(eventSender As Object, eventArgs As EventArgs) Handles txtGroupName.TextChanged

        ' In select mode OK stays enabled whatever the text.
        If l_bSelectOnly Then
            cmdOK.Enabled = True
            Exit Sub
        End If

        If Len(Trim(txtGroupName.Text)) = 0 Then

            cmdOK.Enabled = False
            cmdDelete.Enabled = False

        Else

            ' TryCast copes with DataSource still being Nothing, as when Load clears the text box
            ' before binding.
            Dim groupList As List(Of String) = TryCast(lstGroupNames.DataSource, List(Of String))
            ' Example: with "Admin" listed, typing "Admin" disables OK and enables Delete, while
            ' "Sales" enables OK only.
            If groupList Is Nothing OrElse groupList.IndexOf(txtGroupName.Text) = -1 Then
                cmdOK.Enabled = True
                cmdDelete.Enabled = False
            Else
                cmdOK.Enabled = False
                cmdDelete.Enabled = True
            End If

        End If

    End Sub
    Private Sub txtGroupName_KeyPress(eventSender As Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtGroupName.KeyPress
        ' Asc of the Enter character is 13, the same value as Keys.Enter.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = Keys.Enter Then
            KeyAscii = 0

            ' Enter acts only when the caret is past the start and the text is not blank; "Sales"
            ' with the caret at 5 runs the OK handler as if clicked.
            If txtGroupName.SelectionStart > 0 Then
                If Len(Trim(txtGroupName.Text)) = 0 Then
                Else
                    cmdOk_Click(cmdOK, New System.EventArgs())
                End If
            End If

        End If
        ' A KeyAscii of 0 marks Enter as consumed, and Handled stops the text box from processing
        ' it.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    '--------------------------------------------------------------------------------------------------

End Class
