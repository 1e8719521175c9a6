' Writes an order's title data out as temp files and passes each one to UploadDocument, collecting
' the document IDs it returns. ExportTSS fetches the full file record through a service client and
' writes a line-per-field .ort file. It also writes legal and parcel-text files, uploading each
' one as soon as it is closed. LinkRsToDB persists an ADO recordset as XML, tags its column schema
' with base catalog, schema and table, and uploads that. ExportTSS and ConvertToBullets share
' _textControl, so each use clears and reloads it before reading its text.
Imports System.IO
Imports System.Xml
Imports Telerik.WinControls.UI
Imports TXTextControl

Partial Public Class OrderExpressSubmitDocuments
    Inherits Telerik.WinControls.UI.RadForm


    ''' <summary>
    ''' Saves rs to sFileName as ADO XML and adds base-table attributes to each column definition.
    ''' It then rewrites the file and returns the ID from UploadDocument; rs is closed afterwards,
    ''' so the caller cannot read it again.
    ''' </summary>
    Private Function LinkRsToDB(ByVal sFileName As String, ByVal rs As ADODB.Recordset, ByVal BaseCatalog As String, ByVal BaseSchema As String, ByVal BaseTable As String) As Long
        Dim xmlDoc As New System.Xml.XmlDocument
        Dim bc As XmlNode
        Dim attr As XmlAttribute
        Dim node As XmlNode
        Dim attributeNode As XmlNode

        Dim docID As Long = 0

        ' Errors are suppressed from here on, so a failed delete, save, load or upload falls
        ' through to the next line; docID then stays 0 unless UploadDocument returned a value.
        On Error Resume Next
        If File.Exists(sFileName) = True Then
            File.SetAttributes(sFileName, FileAttributes.Normal)
            File.Delete(sFileName)
        End If
        ' The existing file is removed first so the save writes a new file instead of failing on
        ' an existing one.
        rs.Save(sFileName, ADODB.PersistFormatEnum.adPersistXML)
        rs.Close()

        ' The file is reloaded as a DOM so the schema attributes can be edited, which the
        ' recordset save itself does not offer.
        xmlDoc.Load(sFileName)


        ' Change the base catalog, base schema, base table, and base column.
        bc = xmlDoc.ChildNodes.Item(0)
        ' The document's first child is taken as the root and its first child as the schema; the
        ' schema's first child holds one AttributeType per column.
        node = bc.ChildNodes(0)

        For Each bc In node.ChildNodes(0).ChildNodes
            If UCase(bc.LocalName) = "ATTRIBUTETYPE" Then
                '   change the base catalog, base schema, base table, and base column

                For Each attributeNode In bc.Attributes
                    ' Only the first attribute named "write" is removed, and Exit For stops the
                    ' loop right away, so the collection is never enumerated again after it has
                    ' changed.
                    If attributeNode.LocalName = "write" Then
                        bc.Attributes.RemoveNamedItem(attributeNode.LocalName, attributeNode.NamespaceURI)

                        Exit For
                    End If
                Next
                ' Create a new attribute.
                attr = xmlDoc.CreateAttribute("rs:basecatalog")
                attr.Value = BaseCatalog
                bc.Attributes.SetNamedItem(attr)

                attr = xmlDoc.CreateAttribute("rs:baseschema")
                attr.Value = BaseSchema
                bc.Attributes.SetNamedItem(attr)

                attr = xmlDoc.CreateAttribute("rs:basetable")
                attr.InnerText = BaseTable
                bc.Attributes.SetNamedItem(attr)

                ' The column's first attribute is copied as the base column, so a column whose
                ' first attribute is "GFNo" gets rs:basecolumn="GFNo".
                attr = xmlDoc.CreateAttribute("rs:basecolumn")
                attr.InnerText = bc.Attributes(0).InnerText
                bc.Attributes.SetNamedItem(attr)

                ' Only the GFNo column is marked as the key column; the others get the base
                ' attributes alone.
                If bc.Attributes(0).InnerText = "GFNo" Then
                    attr = xmlDoc.CreateAttribute("rs:keycolumn")
                    attr.InnerText = "true"
                    bc.Attributes.SetNamedItem(attr)
                End If
            End If
        Next

        ' The edited DOM replaces the saved file on disk so that UploadDocument sends the modified
        ' schema.
        If File.Exists(sFileName) = True Then
            File.SetAttributes(sFileName, FileAttributes.Normal)
            File.Delete(sFileName)
        End If
        xmlDoc.Save(sFileName)

        docID = UploadDocument(sFileName)


        Return docID

    End Function

    ''' <summary>
    ''' Turns "[#]" markers in RTF text into bulleted list lines and returns the result as RTF;
    ''' blank or whitespace-only input returns an empty string without touching _textControl.
    ''' </summary>
    Private Function ConvertToBullets(ByVal sText As String) As String
        On Error Resume Next

        Dim sReturn As String = String.Empty

        If sText.Trim = String.Empty Then
            Return sReturn
        End If

        ' The shared control is cleared before loading so no text from an earlier call is left in
        ' it.
        _textControl.Text = String.Empty
        _textControl.Load(sText, StringStreamType.RichTextFormat)

        Dim sTab As String = "[#]" & vbTab


        ' Find selects the match it returns, so the Selection.Text assignment below deletes the
        ' "[#]" plus tab marker before the line is selected.
        Dim iStartPos As Long = _textControl.Find(sTab, 0, TXTextControl.FindOptions.NoMessageBox)
        Dim iEndPos As Long
        Dim lf As ListFormat


        While iStartPos <> -1
            _textControl.Selection.Text = String.Empty

            ' The bullet covers the text from the marker's position up to and including the next
            ' line feed.
            iEndPos = _textControl.Find(vbLf, iStartPos, TXTextControl.FindOptions.NoMessageBox)

            If iEndPos <> -1 Then
                _textControl.Selection.Start = iStartPos
                _textControl.Selection.Length = 1
                _textControl.Selection.Length = iEndPos - iStartPos + 1   ' select the entire line.
            Else

                _textControl.Selection.Start = iStartPos
                ' With no line feed left, the selection runs from the marker position to the end
                ' of the text.
                _textControl.Selection.Length = Len(_textControl.Text) - iStartPos + 1
            End If

            lf = New ListFormat
            lf.Type = ListType.Bulleted
            _textControl.Selection.ListFormat = lf


            ' The next search starts at the end of the line just bulleted, so each marker is
            ' handled once.
            iStartPos = _textControl.Find(sTab, iEndPos, TXTextControl.FindOptions.NoMessageBox)
        End While

        ' A second pass catches markers that have no tab after them; it runs after the tab pass so
        ' those markers do not leave a stray tab behind.
        sTab = "[#]"

        iStartPos = _textControl.Find(sTab, 0, TXTextControl.FindOptions.NoMessageBox)

        While iStartPos <> -1
            _textControl.Selection.Text = String.Empty

            iEndPos = _textControl.Find(vbLf, iStartPos, TXTextControl.FindOptions.NoMessageBox)

            If iEndPos <> -1 Then
                _textControl.Selection.Start = iStartPos
                _textControl.Selection.Length = 1
                _textControl.Selection.Length = iEndPos - iStartPos + 1   ' select the entire line.
            Else

                _textControl.Selection.Start = iStartPos
                _textControl.Selection.Length = Len(_textControl.Text) - iStartPos + 1
            End If

            lf = New ListFormat
            lf.Type = ListType.Bulleted
            _textControl.Selection.ListFormat = lf


            iStartPos = _textControl.Find(sTab, iEndPos, TXTextControl.FindOptions.NoMessageBox)
        End While

        ' The whole document is selected before saving, so the returned RTF holds every line and
        ' not just the last bullet.
        _textControl.SelectAll()

        Dim outStr As String = String.Empty
        _textControl.Save(outStr, StringStreamType.RichTextFormat)

        sReturn = outStr

        Return sReturn
    End Function


    ''' <summary>
    ''' Writes and uploads up to four temp files named after the agent file number: .ort always,
    ''' .leg, .sb2 and .sb1 only when their parcel text exists. Returns the document IDs in upload
    ''' order; an exception shows its message and returns the IDs gathered so far.
    ''' </summary>
    Private Function ExportTSS() As List(Of Long)
        Dim fullFile As ccLink.FullFile
        Dim fileids As New List(Of Long)

        Dim info As ccLink.PARCEL

        Dim bsone As ccLink.PARCEL
        Dim bstwo As ccLink.PARCEL

        Dim docID As Long = 0

        Dim sAGENTFILENO As String = String.Empty

        Try
            Using c As New ccLink.TelteNexClient

                ' args(0) and fileNo are form fields read here; the client is disposed as soon as
                ' the record has been fetched.
                fullFile = c.GetFullFileInfoByClientIDAndFileNo(args(0), fileNo)
            End Using


            ' An empty agent file number falls back to fileNo, and the chosen value names every
            ' temp file this method writes.
            If fullFile.CCMaster.AGNTFILENO = String.Empty Then
                sAGENTFILENO = fileNo
            Else
                sAGENTFILENO = fullFile.CCMaster.AGNTFILENO
            End If

            ' Each line of the .ort file is one field in a fixed order. The first two lines are
            ' the file number twice, then the effective date, four buyer names and four seller
            ' names. The last four lines are street, county, "County, State" and zip, with 9902
            ' written wherever a value is missing.
            Using sw As StreamWriter = File.CreateText(IO.Path.GetTempPath() & HelperFunctions.ValidFileName(sAGENTFILENO) & ".ort")

                sw.WriteLine(sAGENTFILENO)

                sw.WriteLine(sAGENTFILENO)


                ' The date is written as yyyy-MM-dd, so an effective date of 5 March gives a line
                ' like "YYYY-03-05".
                If fullFile.TiCommit.EFFDATE IsNot Nothing Then

                    Dim sDate As String = fullFile.TiCommit.EFFDATE.Value.ToString("yyyy-MM-dd")

                    If sDate <> String.Empty Then
                        sw.WriteLine(sDate)
                    Else
                        sw.WriteLine("9902")
                    End If


                Else
                    sw.WriteLine("9902")
                End If

                ' Buyers have BSFLAG "B" and are sorted by BSORDER. Exactly four lines are always
                ' written: with two buyers, lines three and four are 9902, and any fifth buyer is
                ' dropped.
                Dim blist = (From b In fullFile.BSInfo
                             Where b.BSFLAG = "B" Order By b.BSORDER Select b).ToList

                For z = 0 To 3

                    If z > blist.Count - 1 Then
                        sw.WriteLine("9902")
                    Else

                        If blist(z).BSNAME <> String.Empty Then
                            sw.WriteLine(blist(z).BSNAME)
                        Else
                            sw.WriteLine("9902")
                        End If

                    End If

                Next

                ' Sellers use the same four-line rule, with BSFLAG "S".
                Dim slist = (From b In fullFile.BSInfo
                             Where b.BSFLAG = "S" Order By b.BSORDER Select b).ToList

                For z = 0 To 3


                    If z > slist.Count - 1 Then
                        sw.WriteLine("9902")
                    Else
                        If slist(z).BSNAME <> String.Empty Then
                            sw.WriteLine(slist(z).BSNAME)
                        Else
                            sw.WriteLine("9902")
                        End If

                    End If


                Next

                ' Property(0) is read on every field, so the record must hold at least one
                ' property or the Catch ends the export.
                If fullFile.Property(0).PROPSTREET <> String.Empty Then
                    sw.WriteLine(fullFile.Property(0).PROPSTREET)
                Else
                    sw.WriteLine("9902")
                End If

                If fullFile.Property(0).PROPCOUNTY <> String.Empty Then
                    sw.WriteLine(fullFile.Property(0).PROPCOUNTY)
                Else
                    sw.WriteLine("9902")
                End If

                ' With county "Harris" and state "TX" this writes "Harris County, TX". With no
                ' county it writes ", TX", and only when both are empty does it write 9902.
                If fullFile.Property(0).PROPCOUNTY <> String.Empty Then
                    sw.WriteLine(fullFile.Property(0).PROPCOUNTY & " County, " & fullFile.Property(0).PROPSTATE)
                Else
                    If fullFile.Property(0).PROPSTATE <> String.Empty Then
                        sw.WriteLine(", " & fullFile.Property(0).PROPSTATE)
                    Else
                        sw.WriteLine("9902")
                    End If

                End If

                If fullFile.Property(0).PROPZIP <> String.Empty Then
                    sw.WriteLine(fullFile.Property(0).PROPZIP)
                Else
                    sw.WriteLine("9902")
                End If


            End Using

            docID = 0
            ' The .ort file is uploaded only after the Using block has closed it, so all lines are
            ' flushed.
            docID = UploadDocument(IO.Path.GetTempPath() & HelperFunctions.ValidFileName(sAGENTFILENO) & ".ort")

            fileids.Add(docID)

            ' SingleOrDefault returns Nothing when no LGL parcel exists and throws when there are
            ' two. That exception jumps to the Catch, so later files are not written.
            info = (From p In fullFile.Parcel Where p.TYPECODE = "LGL" Select p).SingleOrDefault

            If info IsNot Nothing Then


                Using sw As StreamWriter = File.CreateText(IO.Path.GetTempPath() & HelperFunctions.ValidFileName(sAGENTFILENO) & ".leg")
                    _textControl.Text = String.Empty
                    _textControl.Load(info.TEXT, StringStreamType.RichTextFormat)
                    _textControl.SelectAll()

                    Dim lPos As Integer = 0

                    lPos = 0

                    ' Find selects each tab and the assignment deletes it, so the next search can
                    ' start at the same position; the loop ends when no tab remains.
                    lPos = _textControl.Find(vbTab, lPos, TXTextControl.FindOptions.NoMessageBox)

                    While lPos <> -1
                        _textControl.Selection.Text = String.Empty
                        lPos = _textControl.Find(vbTab, lPos, TXTextControl.FindOptions.NoMessageBox)
                    End While

                    sw.WriteLine(_textControl.Text)


                End Using


                docID = 0
                docID = UploadDocument(IO.Path.GetTempPath() & HelperFunctions.ValidFileName(sAGENTFILENO) & ".leg")
                fileids.Add(docID)
            End If


            ' The CE parcel text becomes the .sb2 file.
            bsone = (From p In fullFile.Parcel Where p.TYPECODE = "CE" Select p).SingleOrDefault

            If bsone IsNot Nothing Then

                Using sw As StreamWriter = File.CreateText(IO.Path.GetTempPath() & HelperFunctions.ValidFileName(sAGENTFILENO) & ".sb2")
                    _textControl.Text = String.Empty
                    _textControl.Load(bsone.TEXT, StringStreamType.RichTextFormat)
                    _textControl.SelectAll()

                    Dim iStart As Integer = -1
                    Dim iEnd As Integer = 0

                    ' Line feeds are dropped and the text is split on carriage returns, so CRLF
                    ' and lone CR breaks both give one entry per line.
                    Dim sLines() As String = _textControl.Text.Replace(vbLf, String.Empty).Split(vbCr)

                    ' iEnd ends up as the first non-empty line and iStart as the last one, so
                    ' leading and trailing blank lines are cut off. For lines "", "A", "", "B", ""
                    ' that gives iEnd 1 and iStart 3.
                    For x = LBound(sLines) To UBound(sLines)
                        If Len(sLines(x)) <> 0 Then
                            iEnd = x
                            Exit For
                        End If
                    Next

                    For x = UBound(sLines) To 0 Step -1
                        If Len(sLines(x)) <> 0 Then
                            iStart = x
                            Exit For
                        End If
                    Next

                    ' When every line is empty, iStart becomes the last index and iEnd stays 0, so
                    ' every line is written as "##".
                    If iStart = -1 Then iStart = UBound(sLines)

                    sw.WriteLine("##")

                    ' After the opening "##", blank lines inside the range are written as "##" and
                    ' the others are trimmed. The example above writes "##", "A", "##", "B".
                    For x = iEnd To iStart
                        If sLines(x).Length = 0 Then

                            sLines(x) = "##"

                        End If
                        sw.WriteLine(sLines(x).Trim)
                    Next


                End Using

                docID = 0
                docID = UploadDocument(IO.Path.GetTempPath() & HelperFunctions.ValidFileName(sAGENTFILENO) & ".sb2")
                fileids.Add(docID)
            End If


            ' CR and CAR parcels feed one .sb1 file; either may be missing, but more than one of a
            ' kind throws into the Catch.
            bsone = (From p In fullFile.Parcel Where p.TYPECODE = "CR" Select p).SingleOrDefault
            bstwo = (From p In fullFile.Parcel Where p.TYPECODE = "CAR" Select p).SingleOrDefault

            ' The CR and CAR texts go into one .sb1 file, each block starting with its own "##" line.
            ' The file is written if either one exists.
            If bsone IsNot Nothing OrElse bstwo IsNot Nothing Then

                Using sw As StreamWriter = File.CreateText(IO.Path.GetTempPath() & HelperFunctions.ValidFileName(sAGENTFILENO) & ".sb1")
                    _textControl.Text = String.Empty

                    If bsone IsNot Nothing Then
                        _textControl.Load(bsone.TEXT, StringStreamType.RichTextFormat)
                        _textControl.SelectAll()

                        Dim iStart As Integer = -1
                        Dim iEnd As Integer = 0

                        Dim sLines() As String = _textControl.Text.Replace(vbLf, String.Empty).Split(vbCr)

                        For x = LBound(sLines) To UBound(sLines)
                            If Len(sLines(x)) <> 0 Then
                                iEnd = x
                                Exit For
                            End If
                        Next

                        For x = UBound(sLines) To 0 Step -1
                            If Len(sLines(x)) <> 0 Then
                                iStart = x
                                Exit For
                            End If
                        Next

                        If iStart = -1 Then iStart = UBound(sLines)

                        sw.WriteLine("##")

                        For x = iEnd To iStart
                            If sLines(x).Length = 0 Then

                                sLines(x) = "##"

                            End If
                            sw.WriteLine(sLines(x).Trim)
                        Next


                    End If


                    If bstwo IsNot Nothing Then
                        _textControl.Text = String.Empty
                        ' The CAR text is loaded through Selection.Load after the control has been
                        ' cleared, so only the CAR text is read into sLines here.
                        _textControl.Selection.Load(bstwo.TEXT, StringStreamType.RichTextFormat)
                        _textControl.SelectAll()

                        Dim iStart As Integer = -1
                        Dim iEnd As Integer = 0

                        Dim sLines() As String = _textControl.Text.Replace(vbLf, String.Empty).Split(vbCr)

                        For x = LBound(sLines) To UBound(sLines)
                            If Len(sLines(x)) <> 0 Then
                                iEnd = x
                                Exit For
                            End If
                        Next

                        For x = UBound(sLines) To 0 Step -1
                            If Len(sLines(x)) <> 0 Then
                                iStart = x
                                Exit For
                            End If
                        Next

                        If iStart = -1 Then iStart = UBound(sLines)

                        sw.WriteLine("##")

                        For x = iEnd To iStart
                            If sLines(x).Length = 0 Then

                                sLines(x) = "##"

                            End If
                            sw.WriteLine(sLines(x).Trim)
                        Next


                    End If

                End Using

                docID = 0
                docID = UploadDocument(IO.Path.GetTempPath() & HelperFunctions.ValidFileName(sAGENTFILENO) & ".sb1")
                fileids.Add(docID)
            End If

        Catch ex As Exception
            ' Errors end the export with a message box instead of propagating, so callers always
            ' get a list back, possibly empty or partial.
            MessageBox.Show(ex.Message)
        End Try
        Return fileids
    End Function

    ''' <summary>
    ''' Adds a file-type icon before the text of DocName cells; cells in other columns have their
    ''' local image settings reset.
    ''' </summary>
    Private Sub uxAttachDocumentsGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxAttachDocumentsGridView.CellFormatting
        If e.Column.Name = "DocName" Then
            Dim FileInfo As String = Path.GetExtension(e.CellElement.Text)
            ' Path.GetExtension gives ".pdf" for "deed.pdf" and an empty string when there is no
            ' extension, which becomes "." here.
            If FileInfo.IndexOf(".") = -1 Then
                FileInfo = "." & FileInfo
            End If

            ' Icons are cached in ImageList1 by extension, so each extension is fetched from
            ' IconClass only once.
            If Not ImageList1.Images.ContainsKey(FileInfo) Then
                ImageList1.Images.Add(FileInfo, IconClass.GetSmallIconFromExtension(FileInfo).ToBitmap)
            End If

            e.CellElement.Image = ImageList1.Images.Item(FileInfo)
            e.CellElement.ImageAlignment = ContentAlignment.MiddleLeft
            e.CellElement.TextImageRelation = TextImageRelation.ImageBeforeText
        Else
            ' The grid reuses cell elements across columns, so without this reset a cell could
            ' keep an icon set for a DocName cell.
            e.CellElement.ResetValue(LightVisualElement.ImageProperty, Telerik.WinControls.ValueResetFlags.Local)
            e.CellElement.ResetValue(LightVisualElement.ImageAlignmentProperty, Telerik.WinControls.ValueResetFlags.Local)
            e.CellElement.ResetValue(LightVisualElement.TextImageRelationProperty, Telerik.WinControls.ValueResetFlags.Local)
        End If
    End Sub

    ''' <summary>
    ''' Returns the trimmed string with only codes 32 to 126, carriage return, line feed and code
    ''' 176 kept. For example "A" &amp; vbTab &amp; "B" becomes "AB", and blank input returns an
    ''' empty string.
    ''' </summary>
    Public Function StripUnPrintableChars(ByVal TheString As String) As String
        Dim iStrPos As Integer = 0, iAsc As Integer = 0
        Dim tmpString As String = String.Empty
        Dim newString As String = String.Empty

        tmpString = TheString.Trim

        If tmpString = String.Empty Then
            StripUnPrintableChars = String.Empty
            Exit Function
        End If

        For iStrPos = 1 To tmpString.Length

            iAsc = Asc(Mid(tmpString, iStrPos, 1))
            ' Asc gives the character's code in the system ANSI code page, so which characters
            ' pass the range checks depends on that code page.
            Select Case iAsc
                Case Is < 32
                    If iAsc = 13 Then
                        newString = newString & Mid(tmpString, iStrPos, 1)
                    ElseIf iAsc = 10 Then
                        newString = newString & Mid(tmpString, iStrPos, 1)
                    End If
                Case Is > 126
                    ' Code 176 is the only character above 126 that is kept.
                    If iAsc = 176 Then
                        newString = newString & Mid(tmpString, iStrPos, 1)
                    End If
                Case Else
                    newString = newString & Mid(tmpString, iStrPos, 1)
            End Select

        Next

        StripUnPrintableChars = newString


    End Function

End Class
