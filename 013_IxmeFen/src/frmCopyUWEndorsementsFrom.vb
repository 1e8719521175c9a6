' Lets the user pick an underwriter, and optionally one of its states and areas, as the source for
' copying endorsements, and keeps that pick in uwCopyFromCodes. uwNames and sCopyToSeekStr must be
' set before the form loads. Choosing a name loads that code's distinct states, and choosing a
' state loads its areas. After each choice the code, state and area are joined and compared with
' sCopyToSeekStr, and OK is disabled when they match. OK uses EndorsementBLL to check that the
' source has endorsements, then asks for confirmation before closing.
Imports CALMENO.DAL.EDMX.Models
Imports CALMENO.DAL.EDMX.Extensions
Imports CALMENO.BLL
Imports Telerik.WinControls.UI
Friend Class frmCopyUWEndorsementsFrom
        Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds the chosen source. Load resets it, and the three SelectedIndexChanged handlers fill
    ''' its code, state and area.
    ''' </summary>
    Public uwCopyFromCodes As UWCopyFromCodes
    Dim selectedUWCode As String
    Dim selectedUWState As String
    Dim selectedUWArea As String
    Dim sCopyFromSeekStr As String
    ''' <summary>
    ''' Compared with the plain join of code, state and area. For example, code "AB", state "TX" and
    ''' an empty area give "ABTX".
    ''' </summary>
    Public sCopyToSeekStr As String
    ''' <summary>
    ''' Set to True only by Cancel. The form also closes with it still False when uwNames is empty
    ''' or when the user answers Yes.
    ''' </summary>
    Public bCancelledCopyFrom As Boolean = False
    Public uwNames As List(Of Tuple(Of String, String))
    ''' <summary>
    ''' A value of zero means no position was given, so Load uses windowPosition instead.
    ''' </summary>
    Public nLeft As Single
    Public nTop As Single

    Private Sub frmCopyUWEndorsementsFrom_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load
        ' Recreated on each load with empty strings, so the seek string and the GetRecord call
        ' never see a leftover selection.
        uwCopyFromCodes = New UWCopyFromCodes
        With uwCopyFromCodes
            .UwCode = String.Empty
            .uwState = String.Empty
            .uwArea = String.Empty
        End With
        ' Each tuple shows Item2 in the list. Item1 is the value that becomes UwCode.
        With Me.lstUWNames
            .DisplayMember = "Item2"
            .ValueMember = "Item1"
            .DataSource = uwNames
        End With

        If nLeft = 0 Then nLeft = windowPosition.Left
        If nTop = 0 Then nTop = windowPosition.Top
        ' BoundsSpecified X Or Y only moves the form, so the zero width and height are ignored.
        Me.SetBounds(CInt(nLeft), CInt(nTop), 0, 0, BoundsSpecified.X Or BoundsSpecified.Y)

    End Sub

    Private Sub frmCopyUWEndorsementsFrom_Activated(eventSender As System.Object, eventArgs As System.EventArgs) Handles Me.Activated
        Me.lblCopyTo.Text = "Copy to: " & Me.sCopyToSeekStr
        ' Selecting index 0 raises lstUWNames_SelectedIndexChanged, which loads the states for the
        ' first code. With no names, the form closes at once.
        If Me.lstUWNames.Items.Count > 0 Then
            Me.lstUWNames.SelectedIndex = 0
        Else
            Me.Close()
        End If
    End Sub

    Private Sub CheckCopyToIsCopyFrom()
        With uwCopyFromCodes
            sCopyFromSeekStr = .UwCode & .uwState & .uwArea
        End With
        ' A matching string means the source equals the destination, so OK stays disabled until
        ' the selection differs.
        If sCopyFromSeekStr = sCopyToSeekStr Then
            cmdOk.Enabled = False
        Else
            cmdOk.Enabled = True
        End If
    End Sub

    Private Sub cmdCancelAdd_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdCancelAdd.Click
        bCancelledCopyFrom = True
        Me.Close()
    End Sub

    Private Sub cmdOk_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdOk.Click
        Dim sMessage As String
        Dim copyFromList As List(Of Endorsement)

        Dim uwJunctionBLL = New EndorsementBLL(dataPath.UnderwriterPath, dbEngine)

        With Me.lstUWNames
            If Not .SelectedIndex = -1 Then
                ' An empty result gets a warning built only from the parts that are not blank, for
                ' example "AB, TX does not have any endorsements." Otherwise the user must
                ' confirm.
                copyFromList = uwJunctionBLL.GetRecord(uwCopyFromCodes.UwCode, uwCopyFromCodes.uwState, uwCopyFromCodes.uwArea)
                If copyFromList.Count = 0 Then
                    With uwCopyFromCodes
                        sMessage = .UwCode
                        If Not Trim(.uwState) = String.Empty Then
                            sMessage = sMessage & ", " & Trim(.uwState)
                        End If
                        If Not Trim(.uwArea) = String.Empty Then
                            sMessage = sMessage & ", " & Trim(.uwArea)
                        End If
                    End With
                    sMessage = sMessage & " does not have any endorsements."
                    MsgBox(sMessage, MsgBoxStyle.Exclamation, Me.Text)
                Else
                    sMessage = "Copy Endorsements from " & .SelectedItem.Text
                    If lstUWStates.SelectedIndex >= 0 Then
                        sMessage = sMessage & ", " & lstUWStates.SelectedItem.Text
                    End If
                    If lstUWStateAreas.SelectedIndex >= 0 Then
                        sMessage = sMessage & ", " & lstUWStateAreas.SelectedItem.Text
                    End If
                    sMessage = sMessage & " to " & vbNewLine & sCopyToSeekStr & " ?"
                    ' DefaultButton2 makes No the default. Only Yes closes the form, and No leaves
                    ' it open for another choice.
                    Select Case MsgBox(sMessage, MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, Me.Text)
                        Case MsgBoxResult.Yes
                            Me.Close()
                    End Select
                End If
            End If
        End With

    End Sub

    Private Sub lstUWNames_SelectedIndexChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles lstUWNames.SelectedIndexChanged
        With Me.lstUWNames
            If Not .SelectedIndex = -1 Then
                ' Always true here, because the outer test already excludes -1.
                If .SelectedIndex >= 0 Then
                    uwCopyFromCodes.UwCode = .SelectedItem.Value

                End If
                ' Both dependent lists are unbound and the area is cleared before reloading, so no
                ' area from the previous code survives.
                Me.lstUWStates.DataSource = Nothing
                Me.lstUWStateAreas.DataSource = Nothing
                uwCopyFromCodes.uwArea = String.Empty
                Dim selectedCodes = New UWCodesBLL(dataPath.UnderwriterPath, dbEngine).GetRecordByCode(uwCopyFromCodes.UwCode)
                ' Distinct gives one state entry even when the code has several rows for the same
                ' state.
                Me.lstUWStates.DataSource = (From i In selectedCodes Select i.UWSTUSE).Distinct().ToList()
                Me.CheckCopyToIsCopyFrom()
            End If
        End With
    End Sub
    Private Sub lstUWNames_Enter(eventSender As System.Object, eventArgs As System.EventArgs) Handles lstUWNames.Enter
        Me.fraUnderwriters.ForeColor = System.Drawing.Color.Blue
        Me.lstUWNames.ForeColor = System.Drawing.Color.Blue
    End Sub
    Private Sub lstUWNames_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles lstUWNames.Leave
        Me.fraUnderwriters.ForeColor = System.Drawing.Color.Black
        Me.lstUWNames.ForeColor = System.Drawing.Color.Black
    End Sub

    Private Sub lstUWStateAreas_SelectedIndexChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles lstUWStateAreas.SelectedIndexChanged
        With Me.lstUWStateAreas
            If .SelectedIndex >= 0 Then
                ' The area is taken from the displayed text, so the seek string uses whatever text
                ' the areas list shows.
                uwCopyFromCodes.uwArea = .SelectedItem.Text
            End If
        End With
        Me.CheckCopyToIsCopyFrom()
    End Sub
    Private Sub lstUWStateAreas_Enter(eventSender As System.Object, eventArgs As System.EventArgs) Handles lstUWStateAreas.Enter
        ' Errors from SendKeys or the colour changes are ignored.
        On Error Resume Next
        With lstUWStateAreas
            ' Only highlighted when there is a real choice. With one area or none, a Tab moves
            ' focus on past the list.
            If .Items.Count > 1 Then
                .ForeColor = System.Drawing.Color.Blue
                With lblAreas
                    .ForeColor = System.Drawing.Color.Blue
                End With
            Else
                Windows.Forms.SendKeys.Send(vbTab)
            End If
        End With

    End Sub
    Private Sub lstUWStateAreas_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles lstUWStateAreas.Leave
        Me.lstUWStateAreas.ForeColor = System.Drawing.Color.Black
        Me.lblAreas.ForeColor = System.Drawing.Color.Black
    End Sub

    Private Sub lstUWStates_SelectedIndexChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles lstUWStates.SelectedIndexChanged
        With lstUWStates
            If .SelectedIndex >= 0 Then
                ' The state is taken from the item's displayed text, which is one of the distinct
                ' UWSTUSE values bound in lstUWNames_SelectedIndexChanged.
                uwCopyFromCodes.uwState = .SelectedItem.Text
            End If
            If .SelectedIndex >= 0 Then
                ' Rebinding the areas for the new code and state empties the area first, so the
                ' seek string covers only code and state until an area is picked.
                Me.lstUWStateAreas.DataSource = Nothing
                uwCopyFromCodes.uwArea = String.Empty
                Dim areas = New UWCodesBLL(dataPath.UnderwriterPath, dbEngine).GetUWAreas(uwCopyFromCodes.UwCode, uwCopyFromCodes.uwState)
                Me.lstUWStateAreas.DataSource = areas

                CheckCopyToIsCopyFrom()
            End If
        End With

    End Sub
    Private Sub lstUWStates_Enter(eventSender As System.Object, eventArgs As System.EventArgs) Handles lstUWStates.Enter
        On Error Resume Next
        With lstUWStates
            ' As with the areas list, a states list with at most one item is skipped by sending
            ' Tab.
            If .Items.Count > 1 Then
                .ForeColor = System.Drawing.Color.Blue
                With lblStates
                    .ForeColor = System.Drawing.Color.Blue
                End With
            Else
                Windows.Forms.SendKeys.Send(vbTab)
            End If
        End With
    End Sub
    Private Sub lstUWStates_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles lstUWStates.Leave
        Me.lstUWStates.ForeColor = System.Drawing.Color.Black
        Me.lblStates.ForeColor = System.Drawing.Color.Black
    End Sub
End Class
