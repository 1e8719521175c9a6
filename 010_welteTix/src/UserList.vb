' A dialog that lists card records as companies, filtered by a card group and sorted by CARDNAME,
' and acts on the row whose command cell is clicked. Load fills the group drop-down and puts an
' extra "<<All>>" entry with id -1 first. Each group change reloads the grid from CardsDAL. Cell
' formatting builds the ADDRESS text and restyles command buttons. What a click does depends on
' calledFrom: "OrderExpress" opens a Users dialog for the row, and "FedEx" stores the row in
' cardSelected and closes with OK. The caller must set args (index 2 is read), dbEngine and
' calledFrom before showing the form.
Imports Card = CALMENO.DAL.EDMX.Models.Card
Imports System.Windows.Forms
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI

''' <summary>
''' Window to select Clients
''' </summary>
Public Class UserList
    ''' <summary>
    ''' Only args(2) is read here. It goes to both DAL constructors, and the whole array is passed
    ''' on to the Users dialog.
    ''' </summary>
    Public args() As String
    Public creds As Models.Credentials.LinkCredentials = Nothing
    Public dbEngine As DbRoutines = Nothing

    ''' <summary>
    ''' Default Company
    ''' </summary>
    Public clientId As Integer = 1

    ''' <summary>
    ''' The click handler matches this value with a case-sensitive Select Case, so only the exact
    ''' texts "OrderExpress" and "FedEx" trigger an action.
    ''' </summary>
    Public calledFrom As String = "OrderExpress"

    ''' <summary>
    ''' Card selected
    ''' </summary>
    Public cardSelected As Card = Nothing

#Region "Event Handlers"
    Private Sub UserList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "Services Gateway - User List"

        'groups
        Dim groups As List(Of CardGroup) = New List(Of CardGroup)
        groups = New CardGroupsDAL(args(2), dbEngine).GetRecord

        Dim group As New CardGroup
        ' The -1 id is the value that CardsDAL.GetRecord receives when this entry is selected.
        group.crdGrpId = -1
        group.crdGrpName = "<<All>>"
        groups.Insert(0, group)

        ' The display and value members are set before DataSource, so the items bind using the
        ' crdGrpName and crdGrpId names.
        uxGroups.DisplayMember = "crdGrpName"
        uxGroups.ValueMember = "crdGrpId"
        uxGroups.DataSource = groups
    End Sub

    Private Sub uxGroups_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxGroups.SelectedIndexChanged
        ' The sort descriptors are cleared first so that repeated group changes do not stack
        ' duplicate CARDNAME sorts.
        uxCompanies.SortDescriptors.Clear()
        uxCompanies.SortDescriptors.Add(New SortDescriptor("CARDNAME", System.ComponentModel.ListSortDirection.Ascending))
        uxCompanies.EnableSorting = True

        ' SelectedValue is the crdGrpId of the chosen group, or -1 for the added first entry.
        uxCompanies.DataSource = New CardsDAL(args(2), dbEngine).GetRecord(CInt(uxGroups.SelectedValue))

        HelperFunctions.ResizeGridColumns(uxCompanies)
    End Sub

    Private Sub uxCompanies_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxCompanies.CellFormatting
        Try
            ' This column name is compared with exact case, while the USERS check below
            ' upper-cases both sides.
            If e.CellElement.ColumnInfo.Name = "ADDRESS" Then
                Dim item As Card = DirectCast(e.Row.DataBoundItem, Card)

                If item IsNot Nothing Then
                    e.CellElement.Text = MakeAddress(item)
                End If

            ElseIf e.CellElement.ColumnInfo.Name.ToUpper = "USERS" AndAlso
                    calledFrom.ToUpper = "FEDEX" Then
                ' For FedEx callers, the USERS command button shows the first image in ImageList1.
                Dim element As GridCommandCellElement = DirectCast(e.CellElement, GridCommandCellElement)
                If element IsNot Nothing Then
                    element.CommandButton.Image = ImageList1.Images(0)
                End If
            End If

            ' Any command cell whose first child button has an image loses its fill and border, so
            ' only the image is drawn.
            If e.CellElement.GetType = GetType(GridCommandCellElement) Then
                Dim element As GridCommandCellElement = DirectCast(e.CellElement, GridCommandCellElement)

                If element IsNot Nothing Then
                    If DirectCast(e.CellElement.Children(0), RadButtonElement).Image IsNot Nothing Then
                        element.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                        element.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    End If
                End If
            End If
        Catch ex As Exception
            ' An error while formatting a cell is shown in a message box and does not stop the
            ' grid.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds up to three lines, for example "12 Main", "Suite 4" and "Springfield, IL  62701".
    ''' CARDSTRET2 is dropped when CARDSTRET1 is empty. State and zip are dropped when the city is
    ''' empty. If an exception occurs, the text built so far is returned.
    ''' </summary>
    Private Function MakeAddress(crd As Card) As String
        Dim combinedAddress As String = String.Empty
        Dim partialAddress1 As String = String.Empty
        Dim partialAddress2 As String = String.Empty

        Try
            With crd
                If .CARDSTRET1 <> String.Empty Then partialAddress1 = partialAddress1 & .CARDSTRET1
                If .CARDSTRET2 <> String.Empty AndAlso partialAddress1 <> String.Empty Then partialAddress1 = partialAddress1 & vbNewLine & .CARDSTRET2

                partialAddress2 = .CARDCITY
                If .CARDSTATE <> String.Empty AndAlso partialAddress2 <> String.Empty Then
                    partialAddress2 = partialAddress2 & ", " & .CARDSTATE
                End If

                If .CARDZIP <> String.Empty AndAlso partialAddress2 <> String.Empty Then
                    partialAddress2 = partialAddress2 & "  " & .CARDZIP
                End If

                If partialAddress1.Trim <> String.Empty Then combinedAddress = partialAddress1

                If partialAddress2 <> String.Empty Then
                    If combinedAddress <> String.Empty Then
                        combinedAddress = combinedAddress & vbNewLine & partialAddress2
                    Else
                        combinedAddress = partialAddress2
                    End If
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Return combinedAddress
    End Function

    Private Sub uxCompanies_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxCompanies.CommandCellClick
        Select Case calledFrom
            Case "OrderExpress" ' control opener
                Dim item As Card = DirectCast(e.Row.DataBoundItem, Card)
                If item IsNot Nothing Then
                    ' The Users dialog is modal and is disposed when it closes. Its street is the
                    ' two street lines joined by ", " on one line, unlike the grid's multi-line
                    ' address.
                    Using form As New Users
                        form.Args = args
                        form.Creds = creds
                        form.UserCompanyName = item.CARDNAME
                        form.UserCompanyStreet = item.CARDSTRET1
                        If item.CARDSTRET2 <> String.Empty Then form.UserCompanyStreet = form.UserCompanyStreet & ", " & item.CARDSTRET2
                        form.UserCompanyCity = item.CARDCITY
                        form.UserCompanyState = item.CARDSTATE
                        form.UserCompanyZip = item.CARDZIP
                        form.UserCompanyPhone = item.CARDPHONE1
                        form.ClientId = clientId
                        form.ShowDialog()
                    End Using
                End If
            Case "FedEx" ' control opener

                ' The caller reads cardSelected after ShowDialog returns DialogResult.OK.
                Me.cardSelected = DirectCast(e.Row.DataBoundItem, Card)

                Me.DialogResult = DialogResult.OK
                Me.Close()

        End Select

    End Sub

#End Region


End Class
