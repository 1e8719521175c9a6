Module Checked_Values_routine
    Public Function CheckedValueB(ByVal bValue As Boolean?) As Short

        ' checks the boolean value of the incoming variable and returns:
        ' 0 if the variable is undefined or set to false
        ' 1 if variable is set to true.
        CheckedValueB = 0

        ' Nothing and False both give 0, so the result cannot tell an unset value from false.
        If bValue.HasValue Then
            Select Case bValue
                Case True
                    CheckedValueB = 1
            End Select
        End If
    End Function
    Public Function CheckedValueC(ByVal sValue As String) As Short

        ' Checks the first letter of the string and if it is "T" or "Y"
        ' returns 1 else returns 0.
        CheckedValueC = 0
        ' Len of Nothing is 0, so Nothing and "" both give 0. Only the first character counts, in
        ' any case: "yes" gives 1, "No" gives 0, "maybe" gives 0.
        If Len(sValue) Then
            Select Case UCase(Left(sValue, 1))
                Case "F", "N"
                Case "T", "Y"
                    CheckedValueC = 1
                Case Else
                    CheckedValueC = 0
            End Select
        End If

    End Function

    Public Function CValueChecked(ByVal chkOff As System.Windows.Forms.CheckBox) As String

        On Error Resume Next
        CValueChecked = String.Empty
        ' Indeterminate matches neither case, so the result stays String.Empty. The caller can get
        ' three results: "T", "F" or "".
        Select Case chkOff.CheckState
            Case System.Windows.Forms.CheckState.Unchecked
                CValueChecked = "F"
            Case System.Windows.Forms.CheckState.Checked
                CValueChecked = "T"
        End Select

    End Function
    Public Function CValueChecked(ByVal chkOff As Telerik.WinControls.UI.RadCheckBox) As String

        On Error Resume Next
        CValueChecked = String.Empty
        ' Same mapping as the CheckBox overload. Indeterminate gives String.Empty.
        Select Case chkOff.CheckState
            Case System.Windows.Forms.CheckState.Unchecked
                CValueChecked = "F"
            Case System.Windows.Forms.CheckState.Checked
                CValueChecked = "T"
        End Select

    End Function
    Public Function CValueChecked(ByVal chkOff As Boolean) As String

        CValueChecked = "T"

    End Function
    Public Function BValueChecked(ByVal chkOff As Telerik.WinControls.UI.RadCheckBox) As Boolean

        On Error Resume Next
        BValueChecked = False
        ' Indeterminate counts as False here, unlike CValueChecked.
        If chkOff.CheckState = System.Windows.Forms.CheckState.Checked Then BValueChecked = True

    End Function


End Module
