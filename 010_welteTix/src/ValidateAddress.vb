' Shows two postal addresses in the form's text boxes, one built from the user* fields and one
' from the new* fields. The caller must set these public fields before the form loads, because
' Load reads them only once.
Imports Telerik.WinControls.UI

Public Class ValidateAddress
    Public userStreet1 As String = String.Empty
    Public userStreet2 As String = String.Empty
    Public userCity As String = String.Empty
    Public userState As String = String.Empty
    Public userZip As String = String.Empty
    Public userZip4 As String = String.Empty

    ''' <summary>
    ''' The new* fields feed uxUspsAddress the same way the user* fields feed uxUserAddress.
    ''' </summary>
    Public newStreet1 As String = String.Empty
    Public newStreet2 As String = String.Empty
    Public newCity As String = String.Empty
    Public newState As String = String.Empty
    Public newZip As String = String.Empty
    Public newZip4 As String = String.Empty

    Private Sub ValidateAddress_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim lAddress As String = String.Empty
        lAddress = userStreet1
        ' Each optional part after street1 goes on its own line, joined with vbCrLf.
        If userStreet2 <> String.Empty Then
            lAddress += vbCrLf & userStreet2
        End If
        ' City, state, zip and zip4 nest, so a part shows only when every earlier part is
        ' non-empty; for example, with city "Springfield", state empty and zip "12345", the last
        ' line is just "Springfield".
        If userCity <> String.Empty Then
            lAddress += vbCrLf & userCity
            If userState <> String.Empty Then
                lAddress += ", " & userState
                If userZip <> String.Empty Then
                    lAddress += "  " & userZip
                    If userZip4 <> String.Empty Then
                        lAddress += "-" & userZip4
                    End If
                End If
            End If
        End If
        ' Only this address is uppercased, and the second keeps its case.
        uxUserAddress.Text = lAddress.ToUpper

        lAddress = String.Empty
        ' This block starts with newStreet2 and puts newStreet1 on the next line.
        lAddress = newStreet2
        If newStreet1 <> String.Empty Then
            lAddress += vbCrLf & newStreet1
        End If
        If newCity <> String.Empty Then
            lAddress += vbCrLf & newCity
            If newState <> String.Empty Then
                lAddress += ", " & newState
                If newZip <> String.Empty Then
                    lAddress += "  " & newZip
                    If newZip4 <> String.Empty Then
                        lAddress += "-" & newZip4
                    End If
                End If
            End If
        End If
        uxUspsAddress.Text = lAddress

    End Sub

    Private Sub RadRadioButton1_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles RadRadioButton1.ToggleStateChanged

    End Sub

End Class
