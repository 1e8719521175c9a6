' A Telerik WinForms dialog that lets the user pick a card from an address book. On load it lists
' the card groups. Choosing a group loads that group's cards, turns each one into a flat display
' row, and binds the rows to a grid with six columns. Typing in the text box looks up a single
' card by its upper-cased code and shows it in a label. The dialog closes with OK and the chosen
' row in SelectedCard, or with Cancel and SelectedCard cleared. The data path and database engine
' passed to the constructor are used by every DAL call.
Imports Card = CALMENO.DAL.EDMX.Models.Card
Imports Telerik.WinControls.UI


Public Class AddressBookSelector
    ''' <summary>
    ''' Holds the grid row picked on save. Callers read it after the dialog closes and should check
    ''' DialogResult first.
    ''' </summary>
    Public Property SelectedCard As CardSelectorClass = Nothing
    Private ReadOnly _dataPath As String = String.Empty
    Private ReadOnly _dbEngine As DbRoutines = Nothing
    Private ReadOnly _fileNo As String = String.Empty

    Public Sub New(ByVal dbEngine As DbRoutines, ByVal fileNo As String, ByVal dataPath As String)
        'This call is required by the designer
        InitializeComponent()

        _dbEngine = dbEngine
        _fileNo = fileNo
        _dataPath = dataPath
    End Sub

    ''' <summary>
    ''' The grid columns are built before any data is bound. With AutoGenerateColumns off, the grid
    ''' shows only the columns added in InitializeCardsGrid.
    ''' </summary>
    Private Sub AddressBookSelector_Load(sender As Object, e As EventArgs) Handles Me.Load
        InitializeCardGroupsListBox()
        InitializeCardsGrid()

        Dim cardgroupsL As List(Of CardGroup) = (New CardGroupsDAL(_dataPath, _dbEngine)).GetRecord()

        CardGroupsListBox.DataSource = cardgroupsL
        CardGroupsListBox.DisplayMember = "CrdGrpName"
    End Sub

    Private Sub CardGroupsListBox_SelectedValueChanged(sender As Object, e As EventArgs) Handles CardGroupsListBox.SelectedValueChanged
        ' SelectedValue is Nothing when no group is selected, so no cards are loaded.
        If Me.CardGroupsListBox.SelectedValue Is Nothing Then Exit Sub

        Dim selectedCardGroup As CardGroup = CType(Me.CardGroupsListBox.SelectedValue, CardGroup)

        Dim cardList As List(Of Card) = (New CardsDAL(_dataPath, _dbEngine)).GetRecord(CInt(selectedCardGroup.crdGrpId))
        Dim list As List(Of CardSelectorClass) = New List(Of CardSelectorClass)()
        For Each card As Card In cardList
            Dim entry As New CardSelectorClass
            With entry
                ' The address joins the two street lines with a comma. The second line is added
                ' only if the first is filled: "12 Main St" and "Suite 4" give "12 Main St, Suite
                ' 4". An empty first line leaves the address empty.
                .CardAddress = String.Empty
                If card.CARDSTRET1 <> String.Empty Then
                    .CardAddress = card.CARDSTRET1
                    If card.CARDSTRET2 <> String.Empty Then
                        .CardAddress &= ", " & card.CARDSTRET2
                    End If
                End If
                ' State is added only after a city, and zip only after a state, with two spaces
                ' before the zip. For example, "Dayton", "OH", "45402" give "Dayton, OH  45402".
                .CardCityStateZip = String.Empty
                If card.CARDCITY <> String.Empty Then
                    .CardCityStateZip = card.CARDCITY
                    If card.CARDSTATE <> String.Empty Then
                        .CardCityStateZip &= ", " & card.CARDSTATE
                        If card.CARDZIP <> String.Empty Then
                            .CardCityStateZip &= "  " & card.CARDZIP
                        End If
                    End If
                End If
                .CardCode = card.MCARDCODE
                .CardFax = String.Empty
                ' A value equal to the empty phone mask counts as no number, so the cell stays
                ' blank.
                If card.CARDFAX <> "(___) ___-____" Then
                    .CardFax = card.CARDFAX
                End If
                .CardName = card.CARDNAME
                .CardPhone = String.Empty
                ' The extension is added only when a phone number is present, giving for example
                ' "(555) 123-4567 ext. 12".
                If card.CARDPHONE1 <> "(___) ___-____" Then
                    .CardPhone = card.CARDPHONE1
                    If card.CARDPHEXT1 <> String.Empty Then
                        .CardPhone &= " ext. " & card.CARDPHEXT1
                    End If
                End If
            End With

            list.Add(entry)
        Next

        ' Clearing DataSource first drops the previous group's binding before the new list is
        ' bound.
        CardsGrid.DataSource = Nothing
        CardsGrid.DataSource = list
        CardsGrid.Refresh()
        CardsGrid.AllowAutoSizeColumns = True
        CardsGrid.BestFitColumns(BestFitColumnMode.DisplayedCells)
        ' Indexes 0 to 5 match the six columns added in InitializeCardsGrid. Adding or removing a
        ' column there means changing this range too.
        For ix As Short = 0 To 5 Step 1
            CardsGrid.Columns(ix).AutoSizeMode = BestFitColumnMode.DisplayedCells
        Next
    End Sub

    ''' <summary>
    ''' Any error while building the grid is shown in a message box and not rethrown, so Load
    ''' carries on.
    ''' </summary>
    Private Sub InitializeCardsGrid()
        Try
            With Me.CardsGrid
                .AllowAddNewRow = False
                .AllowAutoSizeColumns = True
                .AllowDeleteRow = False
                .AllowEditRow = False
                .AllowRowResize = False
                .AllowSearchRow = True
                ' Each column's FieldName must match a property name of CardSelectorClass, because
                ' columns are not generated automatically.
                .AutoGenerateColumns = False
                .BestFitColumns(BestFitColumnMode.DisplayedCells)
                .Dock = DockStyle.Fill
                .SearchRowPosition = SystemRowPosition.Top
                .ShowRowHeaderColumn = False
                .Text = String.Empty

                Dim gvtbc01 As New GridViewTextBoxColumn
                With gvtbc01
                    .Name = "CardCode"
                    .FieldName = "CardCode"
                    .HeaderText = "Quick Name"
                    .MinWidth = 75
                    .AutoSizeMode = BestFitColumnMode.DisplayedCells
                    .BestFit()
                End With
                Me.CardsGrid.MasterTemplate.Columns.Add(gvtbc01)

                Dim gvtbc02 As New GridViewTextBoxColumn
                With gvtbc02
                    .Name = "CardName"
                    .FieldName = "CardName"
                    .HeaderText = "Name"
                    .MinWidth = 130
                    .AutoSizeMode = BestFitColumnMode.DisplayedCells
                    .BestFit()
                End With
                Me.CardsGrid.MasterTemplate.Columns.Add(gvtbc02)

                Dim gvtbc03 As New GridViewTextBoxColumn
                With gvtbc03
                    .Name = "CardAddress"
                    .FieldName = "CardAddress"
                    .HeaderText = "Address"
                    .MinWidth = 130
                    .AutoSizeMode = BestFitColumnMode.DisplayedCells
                    .BestFit()
                End With
                Me.CardsGrid.MasterTemplate.Columns.Add(gvtbc03)

                Dim gvtbc04 As New GridViewTextBoxColumn
                With gvtbc04
                    .Name = "CardCityStateZip"
                    .FieldName = "CardCityStateZip"
                    .HeaderText = "City, State, Zip"
                    .MinWidth = 130
                    .AutoSizeMode = BestFitColumnMode.DisplayedCells
                    .BestFit()
                End With
                Me.CardsGrid.MasterTemplate.Columns.Add(gvtbc04)

                Dim gvtbc05 As New GridViewTextBoxColumn
                With gvtbc05
                    .Name = "CardPhone"
                    .FieldName = "CardPhone"
                    .HeaderText = "Phone"
                    .MinWidth = 60
                    .AutoSizeMode = BestFitColumnMode.DisplayedCells
                    .BestFit()
                End With
                Me.CardsGrid.MasterTemplate.Columns.Add(gvtbc05)

                Dim gvtbc06 As New GridViewTextBoxColumn
                With gvtbc06
                    .Name = "CardFax"
                    .FieldName = "CardFax"
                    .HeaderText = "Fax"
                    .MinWidth = 60
                    .AutoSizeMode = BestFitColumnMode.DisplayedCells
                    .BestFit()
                End With
                Me.CardsGrid.MasterTemplate.Columns.Add(gvtbc06)

            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' SortStyle None keeps the groups in the order CardGroupsDAL returns them.
    ''' </summary>
    Private Sub InitializeCardGroupsListBox()
        With Me.CardGroupsListBox
            .Dock = DockStyle.Fill
            .SortStyle = Telerik.WinControls.Enumerations.SortStyle.None
            .Text = String.Empty
        End With
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Each typed character is upper-cased as it is entered, so the text matches the upper-case
        ' form used for the lookup.
        e.KeyChar = CChar(e.KeyChar.ToString().ToUpper())
    End Sub

    ''' <summary>
    ''' Runs on every text change and looks up a card by the trimmed, upper-cased text. When nothing
    ''' matches, the label keeps whatever it showed before.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Dim lookupDal As CardsDAL = New CardsDAL(_dataPath, _dbEngine)
        Dim card As Card = (New CardsDAL(_dataPath, _dbEngine)).GetRecord(Me.TextBox1.Text.Trim().ToUpper())
        If card Is Nothing Then Exit Sub

        With card
            ' The label text is Telerik HTML-like markup: the card code in bold, then the name on
            ' the next line.
            Dim cardinfo As String = "<html><span style=""color:#040203;font-size:8pt;""><strong>" & .MCARDCODE & "</strong><br />" & .CARDNAME
            If .CARDSTRET1 <> String.Empty Then
                cardinfo &= "<br />" & .CARDSTRET1
                If .CARDSTRET2 <> String.Empty Then
                    cardinfo &= ", " & .CARDSTRET2
                End If
            End If
            ' Unlike the grid row, the zip here is added whenever a city is present, even if the
            ' state is empty.
            If .CARDCITY <> String.Empty Then
                cardinfo &= "<br />" & .CARDCITY
                If .CARDSTATE <> String.Empty Then
                    cardinfo &= ", " & .CARDSTATE
                End If
                If .CARDZIP <> String.Empty Then
                    cardinfo &= "  " & .CARDZIP
                End If
            End If
            cardinfo &= "</span></html>"
            Me.RadLabel1.Text = cardinfo
            RadLabel1.AutoSize = True
        End With
    End Sub

    Private Sub CancelOutButton_Click(sender As Object, e As EventArgs) Handles CancelOutButton.Click
        Me.DialogResult = DialogResult.Cancel
        SelectedCard = Nothing
        Me.Close()
    End Sub

    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click
        ' With no row selected, the dialog stays open and DialogResult is left unchanged.
        If Me.CardsGrid.SelectedRows.Count = 0 OrElse Me.CardsGrid.SelectedRows(0) Is Nothing Then Exit Sub

        Me.DialogResult = DialogResult.OK
        ' DataBoundItem is the CardSelectorClass instance built when the group was selected, so
        ' the caller gets the formatted display fields rather than the Card record.
        SelectedCard = CType(Me.CardsGrid.SelectedRows(0).DataBoundItem, CardSelectorClass)

        Me.Close()
    End Sub
End Class
