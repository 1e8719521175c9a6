' Locks input controls when the LockPlayerDropdown bit is set, making them read-only and grey,
' filling empty ones with a placeholder and turning that placeholder back into empty text on save
' or reset. All three text methods must use the same placeholder string.
Imports System.Drawing
Imports System.Windows.Forms

Public Class LockedInputs
    Public Shared Sub LockedInputsSetup(cControl As Control, iType As LockPlayerDropdowns)
        ' Bitwise test, so other bits in iType are ignored; with this bit clear the control is
        ' left untouched.
        If (iType And ccApp.LockPlayerDropdown) <> 0 Then
            If TypeOf cControl Is Telerik.WinControls.UI.RadTextBox Then
                CType(cControl, Telerik.WinControls.UI.RadTextBox).ReadOnly = True
            ElseIf TypeOf cControl Is Telerik.WinControls.UI.RadDropDownList Then
                CType(cControl, Telerik.WinControls.UI.RadDropDownList).ReadOnly = True
            Else
                ' Any control other than the two Telerik types must be a TextBox, or CType throws
                ' InvalidCastException.
                CType(cControl, TextBox).ReadOnly = True
            End If

            cControl.ForeColor = Color.Black
            cControl.BackColor = Color.LightGray
        End If
    End Sub

    Public Shared Sub LockedInputsEmpty(cControl As Control, iType As LockPlayerDropdowns)
        If (iType And ccApp.LockPlayerDropdown) <> 0 Then
            With cControl
                If .Text = String.Empty Then
                    .Text = "Select from list..."
                End If
            End With
        End If
    End Sub

    Public Shared Function LockedInputsSave(cControl As Control, iType As LockPlayerDropdowns) As String
        With cControl
            ' The flag is checked first, so with it clear, text equal to the placeholder is
            ' returned as is.
            If (iType And ccApp.LockPlayerDropdown) <> 0 AndAlso .Text = "Select from list..." Then
                Return String.Empty
            Else
                Return .Text
            End If
        End With
    End Function

    Public Shared Sub LockedInputsReset(cControl As Control, iType As LockPlayerDropdowns)
        If (iType And ccApp.LockPlayerDropdown) <> 0 Then
            With cControl
                If .Text = "Select from list..." Then
                    .Text = String.Empty
                End If
            End With
        End If
    End Sub
End Class
