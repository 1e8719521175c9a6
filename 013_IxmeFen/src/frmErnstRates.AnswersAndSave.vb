' Collects a form's answers, shows or hides detail panels as their checkboxes change, and saves
' the form's data before closing it. SetAnswer takes a key string and an answer and writes the
' answer into the matching property of a question record. That record has 100 possible slots, Q1
' to Q50 and V1 to V50. Each checkbox handler keeps one panel's visibility equal to its box's
' checked state. SaveRates chooses one of two business-layer save paths by which grid is visible,
' keyed by the current file number, and then closes the form.
Partial Public Class frmErnstRates
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Writes the answer into the property whose name equals the trimmed key, for example a key of
    ''' " Q12 " trims to "Q12" and sets questions.Q12. A key that matches none of the 100 cases
    ''' falls through the Select with no Case Else, so nothing changes and no error is raised.
    ''' Because the record is passed ByRef, the assignment reaches the caller's own variable even if
    ''' the record type is a value type.
    ''' </summary>
    Private Sub SetAnswer(ByRef questions As welteTix.CC.Models.PropertyStateQuestions, question As String, answer As String)
        ' Only leading and trailing whitespace is removed, so inner spaces or other spellings of a
        ' key find no match. A Nothing key would fail here on Trim before any matching happens.
        Dim fld As String = question.Trim()
        Select Case fld
            Case "Q1"
                questions.Q1 = answer
            Case "Q2"
                questions.Q2 = answer
            Case "Q3"
                questions.Q3 = answer
            Case "Q4"
                questions.Q4 = answer
            Case "Q5"
                questions.Q5 = answer
            Case "Q6"
                questions.Q6 = answer
            Case "Q7"
                questions.Q7 = answer
            Case "Q8"
                questions.Q8 = answer
            Case "Q9"
                questions.Q9 = answer
            Case "Q10"
                questions.Q10 = answer
            Case "Q11"
                questions.Q11 = answer
            Case "Q12"
                questions.Q12 = answer
            Case "Q13"
                questions.Q13 = answer
            Case "Q14"
                questions.Q14 = answer
            Case "Q15"
                questions.Q15 = answer
            Case "Q16"
                questions.Q16 = answer
            Case "Q17"
                questions.Q17 = answer
            Case "Q18"
                questions.Q18 = answer
            Case "Q19"
                questions.Q19 = answer
            Case "Q20"
                questions.Q20 = answer
            Case "Q21"
                questions.Q21 = answer
            Case "Q22"
                questions.Q22 = answer
            Case "Q23"
                questions.Q23 = answer
            Case "Q24"
                questions.Q24 = answer
            Case "Q25"
                questions.Q25 = answer
            Case "Q26"
                questions.Q26 = answer
            Case "Q27"
                questions.Q27 = answer
            Case "Q28"
                questions.Q28 = answer
            Case "Q29"
                questions.Q29 = answer
            Case "Q30"
                questions.Q30 = answer
            Case "Q31"
                questions.Q31 = answer
            Case "Q32"
                questions.Q32 = answer
            Case "Q33"
                questions.Q33 = answer
            Case "Q34"
                questions.Q34 = answer
            Case "Q35"
                questions.Q35 = answer
            Case "Q36"
                questions.Q36 = answer
            Case "Q37"
                questions.Q37 = answer
            Case "Q38"
                questions.Q38 = answer
            Case "Q39"
                questions.Q39 = answer
            Case "Q40"
                questions.Q40 = answer
            Case "Q41"
                questions.Q41 = answer
            Case "Q42"
                questions.Q42 = answer
            Case "Q43"
                questions.Q43 = answer
            Case "Q44"
                questions.Q44 = answer
            Case "Q45"
                questions.Q45 = answer
            Case "Q46"
                questions.Q46 = answer
            Case "Q47"
                questions.Q47 = answer
            Case "Q48"
                questions.Q48 = answer
            Case "Q49"
                questions.Q49 = answer
            Case "Q50"
                questions.Q50 = answer
            ' The V keys form a second set of fifty slots, separate from the Q keys. "V3" and "Q3"
            ' set different properties.
            Case "V1"
                questions.V1 = answer
            Case "V2"
                questions.V2 = answer
            Case "V3"
                questions.V3 = answer
            Case "V4"
                questions.V4 = answer
            Case "V5"
                questions.V5 = answer
            Case "V6"
                questions.V6 = answer
            Case "V7"
                questions.V7 = answer
            Case "V8"
                questions.V8 = answer
            Case "V9"
                questions.V9 = answer
            Case "V10"
                questions.V10 = answer
            Case "V11"
                questions.V11 = answer
            Case "V12"
                questions.V12 = answer
            Case "V13"
                questions.V13 = answer
            Case "V14"
                questions.V14 = answer
            Case "V15"
                questions.V15 = answer
            Case "V16"
                questions.V16 = answer
            Case "V17"
                questions.V17 = answer
            Case "V18"
                questions.V18 = answer
            Case "V19"
                questions.V19 = answer
            Case "V20"
                questions.V20 = answer
            Case "V21"
                questions.V21 = answer
            Case "V22"
                questions.V22 = answer
            Case "V23"
                questions.V23 = answer
            Case "V24"
                questions.V24 = answer
            Case "V25"
                questions.V25 = answer
            Case "V26"
                questions.V26 = answer
            Case "V27"
                questions.V27 = answer
            Case "V28"
                questions.V28 = answer
            Case "V29"
                questions.V29 = answer
            Case "V30"
                questions.V30 = answer
            Case "V31"
                questions.V31 = answer
            Case "V32"
                questions.V32 = answer
            Case "V33"
                questions.V33 = answer
            Case "V34"
                questions.V34 = answer
            Case "V35"
                questions.V35 = answer
            Case "V36"
                questions.V36 = answer
            Case "V37"
                questions.V37 = answer
            Case "V38"
                questions.V38 = answer
            Case "V39"
                questions.V39 = answer
            Case "V40"
                questions.V40 = answer
            Case "V41"
                questions.V41 = answer
            Case "V42"
                questions.V42 = answer
            Case "V43"
                questions.V43 = answer
            Case "V44"
                questions.V44 = answer
            Case "V45"
                questions.V45 = answer
            Case "V46"
                questions.V46 = answer
            Case "V47"
                questions.V47 = answer
            Case "V48"
                questions.V48 = answer
            Case "V49"
                questions.V49 = answer
            Case "V50"
                questions.V50 = answer
        End Select
    End Sub

#Region "Subordination Events"

    ''' <summary>
    ''' Each handler in this region reads the Checked state after the toggle has changed it. The
    ''' panel therefore always ends up matching the box, whichever way it was switched.
    ''' </summary>
    Private Sub chkAssignment_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles chkAssignment.ToggleStateChanged
        Me.pnlAssingments.Visible = Me.chkAssignment.Checked
    End Sub

    Private Sub chkRelease_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles chkRelease.ToggleStateChanged
        pnlReleases.Visible = (chkRelease.Checked)
    End Sub

    Private Sub chkSubordination_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles chkSubordination.ToggleStateChanged
        pnlSubordination.Visible = (chkSubordination.Checked)
    End Sub

    Private Sub chkPOA_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles chkPOA.ToggleStateChanged
        pnlPOA.Visible = (chkPOA.Checked)
    End Sub

#End Region

#Region "Save Events"

    ''' <summary>
    ''' The visible grid decides what gets saved. rgHudData is tested first, so if both grids are
    ''' visible only the settlement-charge path runs. If neither grid is visible nothing is saved,
    ''' but the form still closes.
    ''' </summary>
    Private Sub SaveRates(sender As Object, e As EventArgs)

        If rgHudData.Visible Then
            ' The business object is built on each save from the database path and engine that the
            ' form holds.
            Dim bll As New CALMENO.BLL.SetlChrgsBLL(dataPath.DatabasesPath, dbEngine)
            ' AddUpdateRecord returns a flag that this branch treats as success or failure, and it
            ' writes the record produced by SavesetlChrgs under the current file number.
            Dim results = bll.AddUpdateRecord(FileInfo.Instance.CurrentFileNo, SavesetlChrgs)
            ' A failed save only shows a message box. Execution still reaches Me.Close below, so
            ' the user sees the error after the save has already been attempted and the form then
            ' closes.
            If Not results Then
                MsgBox("Error Saving SetlChrgs record")
            End If
        ElseIf CFPBResultsGrid.Visible Then
            Dim bll As New CALMENO.BLL.DiscItemBLL(dataPath.DatabasesPath, dbEngine)
            ' The argument order here is the record first and then the file number, which is the
            ' reverse of the settlement-charge call above. The result of this update is not
            ' checked.
            bll.UpdateRecord(SaveDiscItems, FileInfo.Instance.CurrentFileNo)

            Dim dbll As New CALMENO.BLL.DisclosureBLL(dataPath.DatabasesPath, dbEngine)
            dbll.UpdateRecord(SaveDisclosure, FileInfo.Instance.CurrentFileNo)
        End If

        ' The form closes after either branch, and also when no branch ran.
        Me.Close()
    End Sub

#End Region

End Class
