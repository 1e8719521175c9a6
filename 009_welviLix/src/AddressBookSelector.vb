' Shows a pick-an-address-card dialog built on Telerik controls. On load it sets up the group list
' and the six-column card grid, then fills the list with card groups from CardGroupsDAL. Choosing
' a group loads that group's cards through CardsDAL, flattens each into a CardSelectorClass row
' and binds the rows to the grid. Typing a code in TextBox1 looks up one card and shows an HTML
' summary in RadLabel1. Save closes with OK and puts the chosen row's object in SelectedCard;
' Cancel closes with it set to Nothing.
Imports welteTix
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

Public Class AddressBookSelector
    ''' <summary>
    ''' Group list used as the list box's DataSource; each item is a CardGroup, which the selection
    ''' handler reads back through SelectedValue.
    ''' </summary>
    Dim _cardGroups As List(Of CardGroup)
    ''' <summary>
    ''' Stays Nothing unless Save is clicked with a grid row selected, so callers should check
    ''' DialogResult before using it.
    ''' </summary>
    Public Property SelectedCard As CardSelectorClass = Nothing
    ''' <summary>
    ''' The grid's columns are built before the list box gets its DataSource, because binding the
    ''' list may select the first group and fill the grid at once.
    ''' </summary>
    Private Sub AddressBookSelector_Load(sender As Object, e As EventArgs) Handles Me.Load
        InitializeCardGroupsListBox()
        InitializeCardsGrid()
        Dim cardGroupsDAL As New CardGroupsDAL(MainForm1.dataPaths.DatabasesPath, MainForm1.dbEngine)
        _cardGroups = cardGroupsDAL.GetRecord()
        CardGroupsListBox.DisplayMember = "CrdGrpName"
        CardGroupsListBox.DataSource = _cardGroups
    End Sub

    Private Sub CardGroupsListBox_SelectedValueChanged(sender As Object, e As EventArgs) Handles CardGroupsListBox.SelectedValueChanged
        ' Skips work when nothing is selected, as when no groups were loaded.
        If CardGroupsListBox.SelectedValue IsNot Nothing Then
            Dim selectedCardGroup As CardGroup = CardGroupsListBox.SelectedValue
            Dim cards As List(Of Card) = Nothing
            Dim cardsDAL As New CardsDAL(MainForm1.dataPaths.DatabasesPath, MainForm1.dbEngine)
            cards = cardsDAL.GetRecord(CInt(selectedCardGroup.crdGrpId))
            Dim cardListForGrid As New List(Of CardSelectorClass)
            For Each c As Card In cards
                Dim cardAdd As New CardSelectorClass
                With cardAdd
                    ' Street 2 is added only after a non-empty street 1, so "12 Main" and "Suite
                    ' 4" give "12 Main, Suite 4", while an empty street 1 leaves the address
                    ' empty.
                    .CardAddress = String.Empty
                    If c.CARDSTRET1 <> String.Empty Then
                        .CardAddress = c.CARDSTRET1
                        If c.CARDSTRET2 <> String.Empty Then .CardAddress += ", " & c.CARDSTRET2
                    End If
                    ' The zip is added only when both city and state are present, so "Austin",
                    ' "TX", "78701" gives "Austin, TX  78701" with two spaces before the zip, and
                    ' an empty state drops the zip too.
                    .CardCityStateZip = String.Empty
                    If c.CARDCITY <> String.Empty Then
                        .CardCityStateZip = c.CARDCITY
                        If c.CARDSTATE <> String.Empty Then
                            .CardCityStateZip += ", " & c.CARDSTATE
                            If c.CARDZIP <> String.Empty Then .CardCityStateZip += "  " & c.CARDZIP
                        End If
                    End If
                    .CardCode = c.MCARDCODE
                    .CardFax = String.Empty
                    ' A fax equal to the unfilled mask pattern counts as no fax and is shown
                    ' blank.
                    If c.CARDFAX <> "(___) ___-____" Then .CardFax = c.CARDFAX
                    .CardName = c.CARDNAME
                    .CardPhone = String.Empty
                    ' The extension is added only to a real phone number, giving for example
                    ' "(555) 123-4567 ext. 12".
                    If c.CARDPHONE1 <> "(___) ___-____" Then
                        .CardPhone = c.CARDPHONE1
                        If c.CARDPHEXT1 <> String.Empty Then .CardPhone += " ext. " & c.CARDPHEXT1
                    End If
                End With
                cardListForGrid.Add(cardAdd)
            Next
            ' Clearing the DataSource first makes the grid rebind even when a new list of the same
            ' type is assigned.
            CardsGrid.DataSource = Nothing
            CardsGrid.DataSource = cardListForGrid
            CardsGrid.Refresh()
            CardsGrid.AllowAutoSizeColumns = True
            CardsGrid.BestFitColumns(BestFitColumnMode.AllCells)
            Dim i As Int16

            ' Indexes 0 to 5 are the six columns added in InitializeCardsGrid, so this bound must
            ' change if columns are added or removed.
            For i = 0 To 5
                CardsGrid.Columns.Item(i).AutoSizeMode = BestFitColumnMode.AllCells
            Next
        End If
    End Sub

    Private Sub CardsGrid_ValueChanged(sender As Object, e As EventArgs)
        If CardsGrid.SelectedRows.Count > 0 Then
        End If
    End Sub
    ''' <summary>
    ''' Writes each grid column's header and current width to the console.
    ''' </summary>
    Private Sub RadPanel1_Click(sender As Object, e As EventArgs) Handles RadPanel1.Click
        Dim myGrid As RadGridView = CardsGrid

        For Each column As GridViewColumn In myGrid.Columns
            Console.WriteLine(column.HeaderText & "-" & column.Width)
        Next
    End Sub
    ''' <summary>
    ''' With AutoGenerateColumns off, only these six columns appear, and each FieldName must match a
    ''' CardSelectorClass property to show data. Any setup exception is shown in a message box
    ''' rather than stopping the form.
    ''' </summary>
    Private Sub InitializeCardsGrid()
        Try
            With CardsGrid
                .AllowAddNewRow = False
                .AllowAutoSizeColumns = True
                .AllowDeleteRow = False
                .AllowEditRow = False
                .AllowRowResize = False
                .AllowSearchRow = True
                .AutoGenerateColumns = False
                .BestFitColumns(BestFitColumnMode.AllCells)
                .Dock = DockStyle.Fill
                .SearchRowPosition = SystemRowPosition.Top
                .ShowRowHeaderColumn = False
                .Text = String.Empty
                Dim cardCodeColumn As New GridViewTextBoxColumn()
                cardCodeColumn.Name = "CardCode"
                cardCodeColumn.FieldName = "CardCode"
                cardCodeColumn.HeaderText = "Quick Name"
                cardCodeColumn.MinWidth = 75
                cardCodeColumn.AutoSizeMode = BestFitColumnMode.AllCells
                cardCodeColumn.BestFit()
                .MasterTemplate.Columns.Add(cardCodeColumn)
                Dim cardNameColumn As New GridViewTextBoxColumn()
                cardNameColumn.Name = "CardName"
                cardNameColumn.FieldName = "CardName"
                cardNameColumn.HeaderText = "Name"
                cardNameColumn.MinWidth = 130
                cardNameColumn.AutoSizeMode = BestFitColumnMode.AllCells
                cardNameColumn.BestFit()
                .MasterTemplate.Columns.Add(cardNameColumn)
                Dim cardAddressColumn As New GridViewTextBoxColumn()
                cardAddressColumn.Name = "CardAddress"
                cardAddressColumn.FieldName = "CardAddress"
                cardAddressColumn.HeaderText = "Address"
                cardAddressColumn.MinWidth = 130
                cardAddressColumn.AutoSizeMode = BestFitColumnMode.AllCells
                cardAddressColumn.BestFit()
                .MasterTemplate.Columns.Add(cardAddressColumn)
                Dim cardCityStateZipColumn As New GridViewTextBoxColumn()
                cardCityStateZipColumn.Name = "CardCityStateZip"
                cardCityStateZipColumn.FieldName = "CardCityStateZip"
                cardCityStateZipColumn.HeaderText = "City, State, Zip"
                cardCityStateZipColumn.MinWidth = 130
                cardCityStateZipColumn.AutoSizeMode = BestFitColumnMode.AllCells
                cardCityStateZipColumn.BestFit()
                .MasterTemplate.Columns.Add(cardCityStateZipColumn)
                Dim cardPhoneColumn As New GridViewTextBoxColumn()
                cardPhoneColumn.Name = "CardPhone"
                cardPhoneColumn.FieldName = "CardPhone"
                cardPhoneColumn.HeaderText = "Phone"
                cardPhoneColumn.MinWidth = 60
                cardPhoneColumn.AutoSizeMode = BestFitColumnMode.AllCells
                cardPhoneColumn.BestFit()
                .MasterTemplate.Columns.Add(cardPhoneColumn)
                Dim cardFaxColumn As New GridViewTextBoxColumn()
                cardFaxColumn.Name = "CardFax"
                cardFaxColumn.FieldName = "CardFax"
                cardFaxColumn.HeaderText = "Fax"
                cardFaxColumn.MinWidth = 60
                cardFaxColumn.AutoSizeMode = BestFitColumnMode.AllCells
                cardFaxColumn.BestFit()
                .MasterTemplate.Columns.Add(cardFaxColumn)
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' SortStyle None keeps the groups in the order the DAL returns them.
    ''' </summary>
    Private Sub InitializeCardGroupsListBox()
        With CardGroupsListBox
            .Dock = DockStyle.Fill
            .SortStyle = Enumerations.SortStyle.None
            .Text = String.Empty
        End With
    End Sub
    ''' <summary>
    ''' Uppercases each typed character so the box holds codes in capitals.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        e.KeyChar = e.KeyChar.ToString.ToUpper
    End Sub

    ''' <summary>
    ''' Each text change runs a database lookup by the trimmed, uppercased code. When no card
    ''' matches, the label keeps its previous text.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Dim cardsDAL As New CardsDAL(MainForm1.dataPaths.DatabasesPath, MainForm1.dbEngine)
        Dim card As Card = cardsDAL.GetRecord(TextBox1.Text.Trim.ToUpper)
        If card IsNot Nothing Then
            With card
                ' The Telerik label renders this HTML-like markup: the card code in bold, then
                ' name and address on separate lines.
                Dim h As String = "<html><span style=""color:#040203;font-size:8pt;""><strong>" & .MCARDCODE & "</strong><br />" & .CARDNAME
                If .CARDSTRET1 <> String.Empty Then
                    h += "<br />" & .CARDSTRET1
                    If .CARDSTRET2 <> String.Empty Then h += ", " & .CARDSTRET2
                End If
                ' Unlike the grid rows, the zip here needs only a city, so "Austin", "", "78701"
                ' gives "Austin  78701".
                If .CARDCITY <> String.Empty Then
                    h += "<br />" & .CARDCITY
                    If .CARDSTATE <> String.Empty Then h += ", " & .CARDSTATE
                    If .CARDZIP <> String.Empty Then h += "  " & .CARDZIP
                End If
                h += "</span></html>"

                RadLabel1.Text = h
                RadLabel1.AutoSize = True
            End With

        End If

    End Sub

    Private Sub CancelOutButton_Click(sender As Object, e As EventArgs) Handles CancelOutButton.Click
        ' Cancel always clears SelectedCard, even if a row was selected.
        DialogResult = DialogResult.Cancel
        SelectedCard = Nothing
        Close()
    End Sub

    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click
        ' With no selected row, Save does nothing and the dialog stays open.
        If CardsGrid.SelectedRows.Count > 0 AndAlso CardsGrid.SelectedRows(0) IsNot Nothing Then
            DialogResult = DialogResult.OK
            ' DataBoundItem is the CardSelectorClass object built in the group-selection handler,
            ' so callers get the formatted display fields, including CardCode.
            SelectedCard = CardsGrid.SelectedRows(0).DataBoundItem
            Close()
        End If
    End Sub
End Class
