' Shows a dialog that lists user-group names, read line by line from USERGRP.DAT in the folder
' held in args(2), with a blank entry first. The caller sets args before the form loads; once the
' form hides itself, the caller reads selectedGroup and cancel. Cancel clears selectedGroup.
Imports System.IO

Public Class UserGroups

    Public args() As String
    Public cancel As Boolean = False
    Public selectedGroup As String = String.Empty

    Private Sub UserGroups_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim item1 As New Telerik.WinControls.UI.RadListDataItem
        item1.Text = String.Empty
        item1.Value = String.Empty
        uxUserGroups.Items.Add(item1)


        Me.Text = "Services Gateway - User Groups"

        ' args(2) is joined to the file name directly, so it needs a trailing path separator.
        Dim userGroups = args(2) + "USERGRP.DAT"


        If File.Exists(userGroups) Then

            Using sr As New StreamReader(userGroups)

                Do
                    Dim line As String = sr.ReadLine()

                    ' Blank lines are skipped. The Do…Loop Until reads once even from an empty
                    ' file, where ReadLine returns Nothing, and Nothing compares equal to
                    ' String.Empty.
                    If line <> String.Empty Then
                        item1 = New Telerik.WinControls.UI.RadListDataItem
                        item1.Text = line
                        item1.Value = line
                        uxUserGroups.Items.Add(item1)
                    End If

                Loop Until sr.EndOfStream

                ' The blank item is always present, so this selects the first, empty entry.
                If uxUserGroups.Items.Count > 0 Then
                    uxUserGroups.SelectedIndex = 0
                End If

            End Using

        End If

    End Sub

    Private Sub uxSelectGroup_Click(sender As Object, e As EventArgs) Handles uxSelectGroup.Click

        ' Choosing the blank entry sets selectedGroup to an empty string.
        If uxUserGroups.SelectedValue IsNot Nothing Then
            selectedGroup = uxUserGroups.SelectedValue.ToString
        End If

        cancel = False


        Me.Hide()

    End Sub

    Private Sub uxCancel_Click(sender As Object, e As EventArgs) Handles uxCancel.Click

        selectedGroup = String.Empty

        cancel = True

        Me.Hide()

    End Sub
End Class
