' Shows a dialog for picking a searcher card for one property. On load, it reads the two filter
' checkbox states from a settings file, then loads two lists of cards: every searcher, and those
' linked to the property's state and county. It binds one of them to the grid, filtered by the
' checkboxes. Callers must set args, dbEngine and the property fields before showing the form.
' After the form hides itself, callers read searcherCard.
Imports Card = CALMENO.DAL.EDMX.Models.Card
Imports welteTix.ccLink
Imports System.Xml
Imports System.IO
Imports File = System.IO.File
Imports dalreZa
Imports Telerik.WinControls.UI

Public Class SearcherSelectForm
    Public args() As String
    Private props As New List(Of [PROPERTY])
    ''' <summary>
    ''' Filled only in GetSearchers and never cleared, so that method is meant to run once per form
    ''' instance.
    ''' </summary>
    Private searchersByState As New List(Of Card)
    Private searchersAll As New List(Of Card)
    Public dbEngine As DbRoutines = Nothing

    Public propStreet As String = String.Empty
    Public propCity As String = String.Empty
    Public propState As String = String.Empty
    Public propZip As String = String.Empty
    Public propCounty As String = String.Empty
    Public searcherCard As Card = Nothing

    Private Sub SearcherSelectForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        uxPropertyInfo.Text = HelperFunctions.MakeAddress(propStreet, String.Empty, propCity, propState, propZip) & vbCrLf &
            propCounty

        uxPropertyInfo.TextAlignment = ContentAlignment.MiddleLeft
        uxPropertyInfo.TextAlignment = ContentAlignment.TopLeft

        ' Detaching the toggle handlers keeps the saved states below from running SelectDatasource
        ' before GetSearchers has filled the lists. They are reattached afterwards so the Handles
        ' wiring is restored exactly once.
        RemoveHandler uxAllCheckBox.ToggleStateChanged, AddressOf uxAllCheckBox_ToggleStateChanged
        RemoveHandler uxInactivesCheckBox.ToggleStateChanged, AddressOf uxInactivesCheckBox_ToggleStateChanged

        If File.Exists(String.Format("{0}TelteNex.xml", dalreZa.Helper.GetSettingsFolder)) Then
            Dim xmlDoc As New XmlDocument
            xmlDoc.Load(String.Format("{0}TelteNex.xml", dalreZa.Helper.GetSettingsFolder))

            ' Only the text "1" turns a box on, and any other text turns it off. A missing node or
            ' file leaves the designer's state.
            Dim xmlNode As XmlNode = xmlDoc.SelectSingleNode("TelteNex/SearcherSelector/ShowAllSearchers")
            If xmlNode IsNot Nothing Then
                If xmlNode.InnerText = "1" Then
                    uxAllCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
                Else
                    uxAllCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.Off
                End If
            End If

            xmlNode = xmlDoc.SelectSingleNode("TelteNex/SearcherSelector/ShowInactives")
            If xmlNode IsNot Nothing Then
                If xmlNode.InnerText = "1" Then
                    uxInactivesCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
                Else
                    uxInactivesCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.Off
                End If
            End If
        End If

        AddHandler uxAllCheckBox.ToggleStateChanged, AddressOf uxAllCheckBox_ToggleStateChanged
        AddHandler uxInactivesCheckBox.ToggleStateChanged, AddressOf uxInactivesCheckBox_ToggleStateChanged

        ' Clearing the source first makes the column resize work on an empty grid before any data
        ' is bound.
        uxSearcherGridView.DataSource = Nothing
        HelperFunctions.ResizeGridColumns(uxSearcherGridView)


        GetSearchers()
        SelectDatasource()
    End Sub

    Private Sub GetSearchers()
        ' args must hold at least three elements, because index 2 is passed to every DAL
        ' constructor here.
        Dim cardDAL As New CardsDAL(args(2), dbEngine)
        searchersAll = cardDAL.GetRecord(4)

        Dim searchStDAL As New SearchStDAL(args(2), dbEngine)
        Dim srchSt As New List(Of SearcherSt)
        ' Each state/county row carries a card code, and cards that can't be found for that code
        ' are silently skipped.
        srchSt = searchStDAL.GetRecord(propState, propCounty)
        For Each srch As SearcherSt In srchSt
            Dim seller As Card = cardDAL.GetRecord(srch.SRCHSCODE)
            If seller IsNot Nothing Then
                searchersByState.Add(seller)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The two checkboxes pick one of four views: all or state-matched cards, each with or without
    ''' inactives. For example, with All on and Inactives off, the grid gets only those entries of
    ''' searchersAll whose CARDINACT is "F". The cached lists are reused, not refetched.
    ''' </summary>
    Private Sub SelectDatasource()
        uxSearcherGridView.DataSource = Nothing

        If uxAllCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
            If uxInactivesCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                uxSearcherGridView.DataSource = searchersAll
            Else
                Dim searchers = (From s In searchersAll
                              Where s.CARDINACT = "F"
                              Select s).ToList

                uxSearcherGridView.DataSource = searchers
            End If
        Else
            If uxInactivesCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                uxSearcherGridView.DataSource = searchersByState
            Else
                uxSearcherGridView.DataSource = (From s In searchersByState
                              Where s.CARDINACT = "F"
                              Select s).ToList
            End If
        End If
    End Sub

    Private Sub uxOkButton_Click(sender As Object, e As EventArgs) Handles uxOkButton.Click
        ' Only the first selected row counts. If nothing is selected, or the row isn't bound to a
        ' Card, searcherCard stays at its previous value or becomes Nothing.
        For Each row As GridViewDataRowInfo In uxSearcherGridView.SelectedRows
            searcherCard = TryCast(row.DataBoundItem, Card)
            Exit For
        Next

        ' Hiding rather than closing keeps the instance alive, so the caller can still read
        ' searcherCard.
        Me.Hide()
    End Sub

    Private Sub uxCancelButton_Click(sender As Object, e As EventArgs) Handles uxCancelButton.Click
        ' Nothing tells the caller that no searcher was chosen.
        searcherCard = Nothing
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Fills two computed columns from the bound Card, since they have no direct field. It also
    ''' strips the button chrome from command cells.
    ''' </summary>
    Private Sub uxSearcherGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxSearcherGridView.CellFormatting
        Console.WriteLine(e.RowIndex & ", " & e.Column.Name)
        Select Case e.CellElement.ColumnInfo.Name
            Case "Address"
                Dim cardRecord As Card = TryCast(e.Row.DataBoundItem, Card)
                If cardRecord IsNot Nothing Then
                    e.CellElement.Text = HelperFunctions.MakeAddress(cardRecord.CARDSTRET1, cardRecord.CARDSTRET2, cardRecord.CARDCITY, cardRecord.CARDSTATE, cardRecord.CARDZIP)
                End If

            Case "PhonesFax"
                Dim cardRecord As Card = TryCast(e.Row.DataBoundItem, Card)
                If cardRecord IsNot Nothing Then
                    Dim phones As String = String.Empty

                    ' An empty value or the bare input-mask text "(___) ___-____" counts as no
                    ' number. For example, phone 1 with extension 7, an empty phone 2 and a fax
                    ' give two lines: "Phone: …x7" and "Fax: …".
                    If cardRecord.CARDPHONE1 <> String.Empty AndAlso
                            cardRecord.CARDPHONE1 <> "(___) ___-____" Then
                        phones &= "Phone: " & cardRecord.CARDPHONE1
                        If cardRecord.CARDPHEXT1 <> String.Empty Then
                            phones &= "x" & cardRecord.CARDPHEXT1
                        End If
                    End If

                    If cardRecord.CARDPHONE2 <> String.Empty AndAlso
                            cardRecord.CARDPHONE2 <> "(___) ___-____" Then
                        ' A line break is added only when earlier text exists, so the cell never
                        ' starts with a blank line.
                        If phones <> String.Empty Then
                            phones = phones & vbCrLf
                        End If
                        phones &= "Phone: " & cardRecord.CARDPHONE2
                        If cardRecord.CARDPHEXT2 <> String.Empty Then
                            phones &= "x" & cardRecord.CARDPHEXT2
                        End If
                    End If

                    If cardRecord.CARDFAX <> String.Empty AndAlso
                            cardRecord.CARDFAX <> "(___) ___-____" Then
                        If phones <> String.Empty Then
                            phones = phones & vbCrLf
                        End If

                        phones = phones & "Fax: " & cardRecord.CARDFAX
                    End If

                    e.CellElement.Text = phones
                End If

        End Select

        ' The type check is exact, so classes derived from GridCommandCellElement are not matched.
        If e.CellElement.GetType = GetType(Telerik.WinControls.UI.GridCommandCellElement) Then
            Dim cell = DirectCast(e.CellElement, GridCommandCellElement)
            If cell IsNot Nothing Then
                ' When the button shows an image, its fill and border are collapsed so only the
                ' image is drawn.
                If DirectCast(e.CellElement.Children(0), Telerik.WinControls.UI.RadButtonElement).Image IsNot Nothing Then
                    cell.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    cell.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                End If
            End If
        End If
    End Sub

    Private Sub uxAllCheckBox_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles uxAllCheckBox.ToggleStateChanged
        ' Toggling only rebinds from the cached lists and does not go back to the database.
        SelectDatasource()
    End Sub

    Private Sub uxInactivesCheckBox_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles uxInactivesCheckBox.ToggleStateChanged
        SelectDatasource()
    End Sub

End Class
