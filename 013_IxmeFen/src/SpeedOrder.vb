''' <summary>
''' The speed order dialog StartProgram.SpeedOrder opens (that caller empties
''' FileInfo.Instance.Properties and BSINFO, shows this dialog and answers with the
''' first property and every BSINFO entry): the property's address, county and parcel and up to two
''' sellers. OK adds them to FileInfo (sellers with BSFLAG "S"); Cancel adds nothing. With the
''' client's ShowSpeedOrderDataInCaps the entries are kept in capitals.
''' </summary>
Public Class SpeedOrder
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' The two arrays are index-aligned. Box i is captioned propCaptions(i), and on OK it writes
    ''' the PROPERTY member named propFields(i), so both arrays must keep the same order and length.
    ''' </summary>
    Private ReadOnly propFields As String() = {"PROPSTREET", "PROPCITY", "PROPSTATE", "PROPZIP", "PROPCOUNTY", "PARCELID"}
    Private ReadOnly propCaptions As String() = {"Street", "City", "State", "ZIP", "County", "Parcel ID"}
    Private ReadOnly propBoxes As New List(Of Telerik.WinControls.UI.RadTextBox)
    Private ReadOnly sellerFirst As New List(Of Telerik.WinControls.UI.RadTextBox)
    Private ReadOnly sellerLast As New List(Of Telerik.WinControls.UI.RadTextBox)
    Friend WithEvents cmdOK As Telerik.WinControls.UI.RadButton
    Friend WithEvents cmdCancel As Telerik.WinControls.UI.RadButton

    Public Sub New()
        ' y is the top of the current row and each row adds 28. Six property rows and two seller
        ' rows take it from 12 to 236, so the buttons sit at 242 and the client height is 280.
        Dim y As Integer = 12
        For i As Integer = 0 To propFields.Length - 1
            Controls.Add(New Telerik.WinControls.UI.RadLabel With {.Text = propCaptions(i), .Location = New Point(12, y + 2)})
            Dim box As New Telerik.WinControls.UI.RadTextBox With {.Name = "txt" & propFields(i), .Location = New Point(110, y), .Size = New Size(300, 22)}
            propBoxes.Add(box)
            Controls.Add(box)
            y += 28
        Next
        For i As Integer = 1 To 2
            Controls.Add(New Telerik.WinControls.UI.RadLabel With {.Text = "Seller " & i, .Location = New Point(12, y + 2)})
            ' The first and last boxes together span the 300-pixel width of a property box: 120,
            ' then a 6-pixel gap, then 174, ending at 410.
            Dim first As New Telerik.WinControls.UI.RadTextBox With {.Name = "txtSellerFirst" & i, .Location = New Point(110, y), .Size = New Size(120, 22), .NullText = "First"}
            Dim last As New Telerik.WinControls.UI.RadTextBox With {.Name = "txtSellerLast" & i, .Location = New Point(236, y), .Size = New Size(174, 22), .NullText = "Last"}
            sellerFirst.Add(first)
            sellerLast.Add(last)
            Controls.Add(first)
            Controls.Add(last)
            y += 28
        Next
        cmdOK = New Telerik.WinControls.UI.RadButton With {.Text = "OK", .Location = New Point(250, y + 6), .Size = New Size(75, 26)}
        cmdCancel = New Telerik.WinControls.UI.RadButton With {.Text = "Cancel", .Location = New Point(335, y + 6), .Size = New Size(75, 26)}
        Controls.Add(cmdOK)
        Controls.Add(cmdCancel)
        ClientSize = New Size(424, y + 44)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        ' Enter runs the same OK check as clicking, and Escape triggers Cancel.
        AcceptButton = cmdOK
        CancelButton = cmdCancel
        Text = "Speed Order"
    End Sub

    Private Function Entry(box As Telerik.WinControls.UI.RadTextBox) As String
        ' The caps setting is read on every call. A missing client record or an unset
        ' ShowSpeedOrderDataInCaps counts as False, and the text is trimmed either way.
        Dim caps As Boolean = FileInfo.Instance.tblclient IsNot Nothing AndAlso FileInfo.Instance.tblclient.ShowSpeedOrderDataInCaps.GetValueOrDefault
        Return If(caps, box.Text.Trim.ToUpper, box.Text.Trim)
    End Function

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        ' Only the street is required, and the dialog stays open with what was typed.
        If propBoxes(0).Text.Trim = String.Empty Then
            MsgBox("Please enter the property's street.", MsgBoxStyle.Exclamation, Text)
            Return
        End If
        Dim prop As New CALMENO.DAL.EDMX.PROPERTY
        For i As Integer = 0 To propFields.Length - 1
            ' CallByName sets members by name, so a misspelt entry in propFields fails only at run
            ' time.
            CallByName(prop, propFields(i), CallType.Let, Entry(propBoxes(i)))
        Next
        ' The lists are created when missing, so OK works even if the caller has not set them.
        If FileInfo.Instance.Properties Is Nothing Then FileInfo.Instance.Properties = New List(Of CALMENO.DAL.EDMX.PROPERTY)
        FileInfo.Instance.Properties.Add(prop)
        If FileInfo.Instance.BSINFO Is Nothing Then FileInfo.Instance.BSINFO = New List(Of CALMENO.DAL.EDMX.BSINFO)
        For i As Integer = 0 To sellerFirst.Count - 1
            ' A row is skipped only when both names are blank. With an empty first name and last
            ' name X, the outer Trim makes BSNAME X rather than " X".
            If sellerFirst(i).Text.Trim = String.Empty AndAlso sellerLast(i).Text.Trim = String.Empty Then Continue For
            FileInfo.Instance.BSINFO.Add(New CALMENO.DAL.EDMX.BSINFO With {
                .BSFIRST = Entry(sellerFirst(i)), .BSLASTNAME = Entry(sellerLast(i)),
                .BSNAME = Trim(Entry(sellerFirst(i)) & " " & Entry(sellerLast(i))),
                .BSFLAG = "S", .BSTYPE = String.Empty})
        Next
        Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Close()
    End Sub
End Class
