Imports CALMENO.BLL

''' <summary>
''' The address book card editor that frmAddressBookSelector and frmUWLenderAgentCustomer open:
''' selectedCard is the card edited; with Addnew a new
''' card is made in the address book group named by group. Save writes the card through CardsBLL
''' (which adds a card whose quick name is new) and keeps it in selectedCard; Cancel leaves it.
''' </summary>
Public Class frmAddressBookEdit
    Inherits Telerik.WinControls.UI.RadForm

    Public selectedCard As CALMENO.DAL.EDMX.Models.Card
    Public Addnew As Boolean
    Public group As String = String.Empty
    ''' <summary>True once Save has written the card.</summary>
    Public Saved As Boolean

    ' Each box edits the CARD field of its Tag.
    Private ReadOnly fields As String() = {"MCARDCODE", "CARDNAME", "CARDSTRET1", "CARDSTRET2", "CARDCITY", "CARDSTATE", "CARDZIP",
        "CARDCONTCT", "CARDPHONE1", "CARDPHONE2", "CARDFAX", "CARDEMAIL", "CARDNOTES"}
    Private ReadOnly captions As String() = {"Quick name", "Name", "Street", "Street 2", "City", "State", "ZIP",
        "Contact", "Phone", "Phone 2", "Fax", "Email", "Notes"}
    Private ReadOnly boxes As New List(Of Telerik.WinControls.UI.RadTextBox)
    Friend WithEvents cmdSave As Telerik.WinControls.UI.RadButton
    Friend WithEvents cmdCancel As Telerik.WinControls.UI.RadButton

    Public Sub New()
        For i As Integer = 0 To fields.Length - 1
            Controls.Add(New Telerik.WinControls.UI.RadLabel With {.Text = captions(i), .Location = New Point(12, 14 + i * 28)})
            Dim box As New Telerik.WinControls.UI.RadTextBox With {.Name = "txt" & fields(i), .Tag = fields(i),
                .Location = New Point(110, 12 + i * 28), .Size = New Size(300, 22)}
            boxes.Add(box)
            Controls.Add(box)
        Next
        cmdSave = New Telerik.WinControls.UI.RadButton With {.Text = "Save", .Location = New Point(250, 16 + fields.Length * 28), .Size = New Size(75, 26)}
        cmdCancel = New Telerik.WinControls.UI.RadButton With {.Text = "Cancel", .Location = New Point(335, 16 + fields.Length * 28), .Size = New Size(75, 26)}
        Controls.Add(cmdSave)
        Controls.Add(cmdCancel)
        ClientSize = New Size(424, 56 + fields.Length * 28)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        CancelButton = cmdCancel
        Text = "Address Book"
    End Sub

    Private Sub frmAddressBookEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Addnew OrElse selectedCard Is Nothing Then
            selectedCard = CardsBLL.Initalize()
            If Not String.IsNullOrEmpty(group) Then
                Dim cardGroup = New CardGroupsBLL(dataPath.DatabasesPath, dbEngine).GetRecord(group)
                If cardGroup IsNot Nothing Then selectedCard.CARDGROUP = cardGroup.CRDGRPID
            End If
        End If
        For Each box In boxes
            box.Text = If(CallByName(selectedCard, CStr(box.Tag), CallType.Get), String.Empty).ToString
        Next
        ' An existing card keeps its quick name, which is its key.
        boxes(0).ReadOnly = Not Addnew
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        If boxes(0).Text.Trim = String.Empty OrElse boxes(1).Text.Trim = String.Empty Then
            MsgBox("Please enter the quick name and the name.", MsgBoxStyle.Exclamation, Text)
            Return
        End If
        For Each box In boxes
            CallByName(selectedCard, CStr(box.Tag), CallType.Let, box.Text.Trim)
        Next
        Saved = New CardsBLL(dataPath.DatabasesPath, dbEngine).UpdateRecord(selectedCard)
        Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Close()
    End Sub
End Class
