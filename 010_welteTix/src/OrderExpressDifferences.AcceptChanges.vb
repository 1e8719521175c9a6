' Handles the buttons of a form that lists incoming order values beside a file's current ones and
' lets the user tick which to keep. Accepting walks the grid rows and stages each ticked change on
' the in-memory master record, the first property or a per-party record. Only after that loop does
' it write each staged record once, followed by the optional notes, required items and existing
' mortgages. SetMasterField turns the grid's display text back into each master field's type. The
' select buttons only set the grid's first column, the tick box.
Imports System.Data.SqlClient
Imports welteTix.ccLink
Imports Telerik.WinControls
Imports TXTextControl
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI

Partial Public Class OrderExpressDifferences
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Writes the ticked rows to the file's tables and closes, as the WFG differences form does. A
    ''' row's code is the field it changes: a CCMASTER field, a field of the file's first property,
    ''' or B/S, a BSINFO field and the party's order (the incoming party of that order gives the
    ''' value; a corporation's BSCORP record goes with it). The ticked boxes add the incoming notes
    ''' as one file note, the required items and the existing mortgages (on the first property).
    ''' </summary>
    Private Sub uxAcceptChanges_Click(sender As Object, e As EventArgs) Handles uxAcceptChanges.Click
        ' These flags make the master and property records save once each, however many of their
        ' fields were ticked.
        Dim saveMaster As Boolean = False
        Dim saveProperty As Boolean = False
        ' Keyed by flag and order, e.g. "B1", so several ticked fields of one party land on the
        ' same loaded record and it is written once.
        Dim parties As New Dictionary(Of String, BSINFO)
        Dim propertyFields() As String = {"PROPSTREET", "PROPCITY", "PROPSTATE", "PROPZIP", "SHORTLEGAL", "PARCELID", "PROPCOUNTY"}
        Dim bsFields = GetType(BSINFO).GetProperties.Select(Function(p) p.Name).ToList

        Using New WaitCursor
            Try
                For Each row As GridViewRowInfo In uxLienSearchDocumentsGridView.Rows
                    ' Column 0 is the tick box; rows with no incoming value are passed over as
                    ' well.
                    If row.Cells(0).Value <> True OrElse row.Cells("New").Value Is Nothing Then Continue For
                    Dim code As String = row.Cells("Code").Value.ToString
                    Dim value As String = row.Cells("New").Value.ToString
                    ' BBSFIRST1 is buyer 1's BSFIRST, SBSPHONE1TY2 seller 2's BSPHONE1TY.
                    Dim field As String = bsFields.Where(Function(f) code.Length > f.Length + 1 AndAlso code.Substring(1).StartsWith(f) AndAlso
                                                             IsNumeric(code.Substring(f.Length + 1))).OrderByDescending(Function(f) f.Length).FirstOrDefault
                    ' A code starting with any other letter falls to the property or master
                    ' branch, even when a field name matched.
                    If (code.StartsWith("B") OrElse code.StartsWith("S")) AndAlso field IsNot Nothing Then
                        Dim flag As String = code.Substring(0, 1)
                        Dim order As Integer = CInt(code.Substring(field.Length + 1))
                        ' First throws when no incoming party has that order, and the loop stops
                        ' before any record is written.
                        Dim incoming As BSINFO = If(flag = "B", buyers, sellers).First(Function(p) p.BSORDER = order)
                        If Not parties.ContainsKey(flag & order) Then
                            Dim bsDal As New BsInfoDAL(dataPath, dbEngine)
                            ' The stored record is used when the file has one, otherwise a fresh
                            ' one, which is then given this flag and order.
                            parties(flag & order) = If(bsDal.GetRecord(fileNo, flag, order), bsDal.Initialize_Field_Values)
                            parties(flag & order).BSFLAG = flag
                            parties(flag & order).BSORDER = order
                        End If
                        ' The value is copied from the incoming party's property, not from the
                        ' grid's New text, so it keeps its own type.
                        GetType(BSINFO).GetProperty(field).SetValue(parties(flag & order), GetType(BSINFO).GetProperty(field).GetValue(incoming))
                    ElseIf propertyFields.Contains(code) Then
                        ' Sets the property by name through late binding, which converts the text
                        ' to the property's type.
                        CallByName(curProp, code, CallType.Let, value)
                        saveProperty = True
                    Else
                        SetMasterField(code, value)
                        saveMaster = True
                    End If
                Next

                If saveMaster Then Call New CcMasterDAL(dataPath, dbEngine).UpdateRecord(entCCMaster, fileNo)
                If saveProperty Then Call New PropertyDAL(dataPath, dbEngine).UpdateRecord(curProp, fileNo)
                For Each party In parties.Values
                    Call New BsInfoDAL(dataPath, dbEngine).UpdateRecord(party, fileNo)
                    ' A matching corporation record is saved with its party whether or not any of
                    ' its fields were ticked.
                    Dim corp As BSCORP = buyersCorp.Concat(sellersCorp).FirstOrDefault(Function(c) c.CORPFLAG = party.BSFLAG AndAlso c.CORPORDER = party.BSORDER)
                    If corp IsNot Nothing Then Call New BsCorpDAL(dataPath, dbEngine).UpdateRecord(corp, fileNo)
                Next

                If uxNotesCheckBox.ToggleState = Enumerations.ToggleState.On AndAlso Notes.Count > 0 Then
                    ' The key is the save time to the second plus the user name.
                    Dim note As New FILENOTE With {.KEY = Now.ToString("yyyyMMddHHmmss") & "(" & userName & ")", .NOTETYPE = "NOTE", .NOTEDESC = "Order Express"}
                    ' The text control turns the notes, one per line, into rich text that is
                    ' written into the note's TEXT.
                    _textControl.Text = String.Join(vbCrLf, Notes)
                    _textControl.Save(note.TEXT, StringStreamType.RichTextFormat)
                    Call New FileNotesDAL(dataPath, dbEngine).AddRecord(note, fileNo)
                End If
                If uxRequiredItemsCheckBox.ToggleState = Enumerations.ToggleState.On AndAlso CritItems.Count > 0 Then
                    Call New CritItemsDAL(dataPath, dbEngine).UpdateRecord(CritItems, fileNo)
                End If
                If uxExistingMortgagesCheckBox.ToggleState = Enumerations.ToggleState.On AndAlso ExistMtgs.Count > 0 Then
                    ' Mortgages are tied to property 1; if the file has no such property, the id
                    ' stays Nothing.
                    Dim propId = New PropertyDAL(dataPath, dbEngine).GetRecord(fileNo, 1)?.PROPIDENT
                    For Each mtg In ExistMtgs
                        mtg.EMTGPROPID = propId
                    Next
                    Call New ExistMtgDAL(dataPath, dbEngine).AddNewRecords(ExistMtgs, fileNo)
                End If
            Catch ex As Exception
                ' Records saved before the failure stay saved, and the form closes either way.
                MessageBox.Show(ex.Message)
            End Try
        End Using
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets a CCMASTER field from the value the grid shows: dates as MM/dd/yyyy, amounts with their
    ''' separators, the closing type by its description, Yes/No as True/False.
    ''' </summary>
    Private Sub SetMasterField(field As String, value As String)
        ' A name that CCMASTER lacks leaves member as Nothing, and the next line then throws.
        Dim member = GetType(CCMASTER).GetProperty(field)
        ' Nullable fields are matched by their inner type, so a Date? field takes the date branch.
        Dim type As Type = If(Nullable.GetUnderlyingType(member.PropertyType), member.PropertyType)
        If type Is GetType(String) Then
            member.SetValue(entCCMaster, value)
        ElseIf type Is GetType(Date) Then
            ' Text in any other layout throws, and the caller reports it.
            member.SetValue(entCCMaster, Date.ParseExact(value, "MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture))
        ElseIf type Is GetType(Boolean) Then
            member.SetValue(entCCMaster, CBool(value))
        ElseIf field = "CLOSETYPE" Then
            ' Finds which of codes 0 to 9 has the shown description; if none matches, First
            ' throws.
            member.SetValue(entCCMaster, Enumerable.Range(0, 10).First(Function(t) HelperFunctions.GetClosingTypeDescription(t) = value))
        Else
            ' CDec reads separators by the current culture, so "1,250.50" becomes 1250.50 before
            ' conversion to the field's numeric type.
            member.SetValue(entCCMaster, Convert.ChangeType(CDec(value), type))
        End If
    End Sub

    Private Sub uxCancel_Click(sender As Object, e As EventArgs) Handles uxCancel.Click
        Me.Close()
    End Sub

    Private Sub uxSelectAll_Click(sender As Object, e As EventArgs) Handles uxSelectAll.Click

        For Each row As GridViewRowInfo In uxLienSearchDocumentsGridView.Rows

            ' Ticks every row so that accepting takes all differences.
            row.Cells(0).Value = True

        Next

    End Sub

    Private Sub uxUnselectAll_Click(sender As Object, e As EventArgs) Handles uxUnselectAll.Click

        For Each row As GridViewRowInfo In uxLienSearchDocumentsGridView.Rows

            ' Clears every tick so that accepting changes nothing until rows are ticked again.
            row.Cells(0).Value = False

        Next

    End Sub

End Class
