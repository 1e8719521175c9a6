' A form lists candidate documents in a Telerik grid, lets the user tick them and choose a
' document type for each, and on confirm collects the ticked ones into selDocs. Load binds the
' grid to myDocs and the DocType combo column to types, so callers fill those lists before the
' form loads. RowFormatting matches each row to packageDocs by name and sets the bound document's
' Opened flag, which CellFormatting and CellEndEdit then read to lock rows or open the type list.
' uxSelect rebuilds selDocs and closes the form, so the caller reads selDocs afterwards.
Imports System.ComponentModel
Imports System.IO
Imports System.Linq
Imports welteTix.Models.Simplifile
Imports Telerik.WinControls.UI

Public Class SimplifileDocument
    ''' <summary>
    ''' Documents already in the package, matched to grid rows by name without regard to case.
    ''' </summary>
    Public packageDocs As New List(Of PackageDocuments)
    Public myDocs As New List(Of Models.Simplifile.Documents)
    Public types As New List(Of String)

    ''' <summary>
    ''' Holds the result and is replaced by a new list on every uxSelect click, so a reference taken
    ''' earlier is not updated.
    ''' </summary>
    Public selDocs As New List(Of Models.Simplifile.Documents)
    ''' <summary>
    ''' Created once on the first matched row and reused for every later one.
    ''' </summary>
    Private boldRowFont As Font

    Private Sub SimplifileDocument_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Text = "Available Documents "
        DirectCast(Me.uxDocsGridView.Columns("DocType"), GridViewComboBoxColumn).DataSource = types
        Me.uxDocsGridView.DataSource = myDocs

    End Sub
    ''' <summary>
    ''' Ending the edit as soon as a checkbox editor changes commits the tick at once, so
    ''' CellEndEdit and formatting see the new value before the user leaves the cell.
    ''' </summary>
    Private Sub uxDocsGridView_ValueChanged(sender As Object, e As EventArgs) Handles uxDocsGridView.ValueChanged
        Try
            If TypeOf Me.uxDocsGridView.ActiveEditor Is RadCheckBoxEditor Then
                uxDocsGridView.EndEdit()
            End If

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Removing before adding keeps a single AdjustWidth handler on the editor element, so repeated
    ''' edits do not stack handlers.
    ''' </summary>
    Private Sub uxDocsGridView_CellEditorInitialized(sender As Object, e As GridViewCellEventArgs) Handles uxDocsGridView.CellEditorInitialized
        If e.Column.Name = "DocType" Then
            RemoveHandler CType(CType(Me.uxDocsGridView.ActiveEditor, RadDropDownListEditor).EditorElement, RadDropDownListEditorElement).PopupOpening, AddressOf AdjustWidth_PopupOpened
            AddHandler CType(CType(Me.uxDocsGridView.ActiveEditor, RadDropDownListEditor).EditorElement, RadDropDownListEditorElement).PopupOpening, AddressOf AdjustWidth_PopupOpened
        End If
    End Sub

    ''' <summary>
    ''' Widens the popup to the widest item text plus 20 pixels, e.g. a widest text of 130 gives a
    ''' minimum size of 150 by 20. Only visual items in the list's first child container are
    ''' measured, and any error leaves the width unchanged.
    ''' </summary>
    Private Sub AdjustWidth_PopupOpened(sender As Object, e As EventArgs)
        Try
            Dim dropDownList As RadDropDownListEditorElement = CType(sender, RadDropDownListEditorElement)
            Dim maxWidth As Integer = 0
            Dim list = CType(dropDownList.ListElement.Children(0), DefaultListControlStackContainer)
            For Each dropDownListItem As RadListVisualItem In list.Children
                Dim textParams As New Telerik.WinControls.Primitives.TextParams()
                textParams.text = dropDownListItem.Text
                If dropDownListItem.GetTextSize(textParams).Width > maxWidth Then
                    maxWidth = dropDownListItem.GetTextSize(textParams).ToSize.Width
                End If
            Next
            dropDownList.Popup.MinimumSize = New Size(maxWidth + 20, 20)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Column 0 is the select checkbox and column 2 the document type, so ticking a row not yet in
    ''' the package starts editing its type and opens the list straight away.
    ''' </summary>
    Private Sub uxDocsGridView_CellEndEdit(sender As Object, e As GridViewCellEventArgs) Handles uxDocsGridView.CellEndEdit
        If e.ColumnIndex = 0 AndAlso e.Row.Cells(0).Value = True Then
            Dim doc = TryCast(e.Row.DataBoundItem, Models.Simplifile.Documents)
            If doc.Opened = False Then
                e.Row.Cells(2).BeginEdit()
                Dim dropDownEditor As RadDropDownListElement = TryCast(CType(Me.uxDocsGridView.ActiveEditor, RadDropDownListEditor).EditorElement, RadDropDownListElement)
                dropDownEditor.ShowPopup()
            End If
        End If
    End Sub
    Private Sub uxDocsGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxDocsGridView.CellFormatting
        Try
            Dim doc As Models.Simplifile.Documents = TryCast(e.Row.DataBoundItem, Models.Simplifile.Documents)

            ' This runs for every cell, so a package match makes its whole row read-only.
            Me.uxDocsGridView.Rows(e.RowIndex).Cells(e.ColumnIndex).ReadOnly = doc.Opened ' if this doc is a match for existing doc in package, make row read only

            'Handle CELL FOR Select and Upload and docname
            Select Case e.Column.Name.ToLower
                Case "select"

                    e.CellElement.Enabled = Not doc.Opened
                Case "docname"
                    ' Icons are cached in ImageList1 by extension. A name with no extension yields
                    ' an empty string, which becomes "." and shares one icon.
                    Dim ext As String = Path.GetExtension(e.CellElement.Text)
                    If ext.IndexOf(".") = -1 Then
                        ext = "." & ext
                    End If
                    If ImageList1.Images.ContainsKey(ext) = False Then
                        ImageList1.Images.Add(ext, IconClass.GetSmallIconFromExtension(ext).ToBitmap)
                    End If
                    e.CellElement.Image = ImageList1.Images(ext)
                    e.CellElement.ImageAlignment = ContentAlignment.MiddleLeft
                    e.CellElement.TextImageRelation = TextImageRelation.ImageBeforeText
                Case "upload"

                    ' Upload is enabled only for ticked rows that are not already in the package.
                    e.CellElement.Enabled = CBool(Me.uxDocsGridView.Rows(e.RowIndex).Cells("Select").Value)

                    If doc.Opened = True Then
                        e.CellElement.Enabled = False
                    End If

            End Select

            ' Command cells that show an image lose their button fill and border, so only the
            ' image is visible.
            If e.CellElement.GetType() Is GetType(GridCommandCellElement) Then
                Dim commandCellElement As GridCommandCellElement = TryCast(e.CellElement, GridCommandCellElement)

                If commandCellElement IsNot Nothing AndAlso TryCast(e.CellElement.Children(0), RadButtonElement).Image IsNot Nothing Then
                    commandCellElement.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    commandCellElement.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub uxDocsGridView_RowFormatting(sender As Object, e As RowFormattingEventArgs) Handles uxDocsGridView.RowFormatting
        ' With no package documents, rows keep whatever Opened value they already have.
        If packageDocs.Count > 0 Then
            ' Rows are matched to package documents by name, ignoring case. When two package
            ' documents share a name, the first one is taken.
            Dim pkgDoc = (From d In packageDocs Where d.name.ToLower = e.RowElement.RowInfo.Cells(1).Value.ToString.ToLower).FirstOrDefault
            If pkgDoc IsNot Nothing Then ' this doc already exists in package, don't allow to upload it
                e.RowElement.ForeColor = Color.Blue
                If boldRowFont Is Nothing Then boldRowFont = New Font(uxDocsGridView.Font, FontStyle.Bold)
                e.RowElement.Font = boldRowFont
                ' The row takes the package's instrument type, is flagged Opened and is ticked.
                e.RowElement.Data.Cells(2).Value = pkgDoc.instrumentType
                Dim doc As Models.Simplifile.Documents = TryCast(e.RowElement.RowInfo.DataBoundItem, Models.Simplifile.Documents)
                doc.Opened = True
                e.RowElement.RowInfo.Cells(0).Value = True
            Else
                ' Opened is cleared and local colour and font are reset, so styling left from an
                ' earlier match does not linger on this row element.
                Dim doc As Models.Simplifile.Documents = TryCast(e.RowElement.RowInfo.DataBoundItem, Models.Simplifile.Documents)
                doc.Opened = False
                e.RowElement.ResetValue(Telerik.WinControls.VisualElement.ForeColorProperty, Telerik.WinControls.ValueResetFlags.Local)
                e.RowElement.ResetValue(Telerik.WinControls.VisualElement.FontProperty, Telerik.WinControls.ValueResetFlags.Local)
            End If
        End If

    End Sub

    Private Sub uxSelect_Click(sender As Object, e As EventArgs) Handles uxSelect.Click
        selDocs = New List(Of Models.Simplifile.Documents)
        For Each d In myDocs
            ' Ticked documents that match a package document by name are left out, even though
            ' RowFormatting ticked them.
            Dim pkgDoc = (From ds In packageDocs Where ds.name.ToLower = d.Name.ToLower).FirstOrDefault
            If d.Selected AndAlso pkgDoc Is Nothing Then
                d.Opened = False
                selDocs.Add(d)
            End If
        Next
        Me.Close()
    End Sub


End Class
