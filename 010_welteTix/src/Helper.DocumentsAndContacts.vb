Imports System.IO
Imports PdfSharp.Pdf.IO
Imports TXTextControl
Imports Xl = DocumentFormat.OpenXml.Spreadsheet

''' <summary>
''' The part of welteTix's Helper that the DocuSign and Nexsys document dialogs call to send a
''' file's documents as PDF, and that ExportContacts calls to write the address book to a file.
''' </summary>
Partial Public Class Helper
    Inherits dalreZa.Helper

    ' The card fields an export writes, in column order; the card's group name follows them.
    Private Shared ReadOnly ContactFields As String() = {"MCARDCODE", "CARDNAME", "CARDCONTCT", "CARDSTRET1", "CARDSTRET2", "CARDCITY", "CARDSTATE", "CARDZIP", "CARDCOUNTY", "CARDPHONE1", "CARDPHEXT1", "CARDPHONE2", "CARDPHEXT2", "CARDFAX", "CARDEMAIL"}

    ''' <summary>
    ''' The document as PDF in base64. docName is the document's name in the cloud, or locally its
    ''' path (a bare name is looked for in the file's archive folder: args(2) the data folder,
    ''' args(1) the file number). A PDF is sent as it is, an image (every page of a TIFF) and a
    ''' Word, RTF, HTML or text document are converted. pageCount gets the PDF's pages, pdfName the
    ''' document's name (locally its path) with the .pdf extension.
    ''' </summary>
    Public Shared Function ConvertToPDFBase64(ByVal args As String(), ByVal docName As String, ByVal clientId As Integer, ByVal ccMasterId As Long, ByVal docsInCloud As Boolean, ByRef pageCount As Integer, ByRef pdfName As String) As String
        Dim bytes As Byte()
        If docsInCloud Then
            docName = Path.GetFileName(docName)
            bytes = APIFunctions.GetDocumentBytes(docName, clientId, ccMasterId)
        Else
            If Not Path.IsPathRooted(docName) Then docName = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1)) & "\" & docName
            bytes = File.ReadAllBytes(docName)
        End If
        pdfName = Path.ChangeExtension(docName, ".pdf")

        Dim format As StreamType = StreamType.All
        Select Case Path.GetExtension(docName).ToUpper
            Case ".PDF"
            Case ".DOC" : format = StreamType.MSWord
            Case ".DOCX" : format = StreamType.WordprocessingML
            Case ".RTF" : format = StreamType.RichTextFormat
            Case ".HTM", ".HTML" : format = StreamType.HTMLFormat
            Case ".TXT" : format = StreamType.PlainText
            Case Else
                Dim tempPdf As String = Path.GetTempFileName()
                Using image As New MemoryStream(bytes)
                    HelperFunctions.ConvertImagetoPDF(image, tempPdf)
                End Using
                bytes = File.ReadAllBytes(tempPdf)
                File.Delete(tempPdf)
        End Select
        If format <> StreamType.All Then
            Using tx As New ServerTextControl()
                tx.Create()
                tx.Load(bytes, format, Nothing)
                tx.Save(bytes, BinaryStreamType.AdobePDF)
            End Using
        End If

        Using pdf As PdfSharp.Pdf.PdfDocument = PdfReader.Open(New MemoryStream(bytes), PdfDocumentOpenMode.Import)
            pageCount = pdf.PageCount
        End Using
        Return Convert.ToBase64String(bytes)
    End Function

    ''' <summary>
    ''' Writes the company's cards (cardsTable, with their group's name from groupsTable, both in
    ''' dataPath) to fileName: exportType 1 as XML, 2 as an Excel workbook. sortOrder 2 lists them
    ''' by group, then name; otherwise by name.
    ''' </summary>
    Public Shared Sub ExportContacts(ByVal dataPath As String, ByVal cardsTable As String, ByVal groupsTable As String, ByVal fileName As String, ByVal exportType As Integer, ByVal sortOrder As Integer)
        ' The DALs open the tables by their own names, CARDS.DBF and CARDGROUPS.DBF, the files
        ' cardsTable and groupsTable name.
        Dim db As New DbRoutines()
        db.InitializeCodebase(dataPath)
        Dim groups As New Dictionary(Of Long, String)
        For Each g As CardGroup In New CardGroupsDAL(dataPath, db).GetRecord()
            groups(g.crdGrpId) = g.crdGrpName.Trim
        Next
        Dim cards As List(Of CALMENO.DAL.EDMX.Models.Card) = New CardsDAL(dataPath, db).GetRecord()

        Dim contacts As New DataTable("Contact")
        For Each field As String In ContactFields
            contacts.Columns.Add(field)
        Next
        contacts.Columns.Add("CARDGROUP")
        Dim groupName As Func(Of CALMENO.DAL.EDMX.Models.Card, String) = Function(c) If(c.CARDGROUP.HasValue AndAlso groups.ContainsKey(c.CARDGROUP.Value), groups(c.CARDGROUP.Value), String.Empty)
        Dim ordered As IEnumerable(Of CALMENO.DAL.EDMX.Models.Card) = cards.OrderBy(Function(c) c.CARDNAME)
        If sortOrder = 2 Then ordered = cards.OrderBy(groupName).ThenBy(Function(c) c.CARDNAME)
        For Each card As CALMENO.DAL.EDMX.Models.Card In ordered
            Dim row As DataRow = contacts.NewRow()
            For Each field As String In ContactFields
                row(field) = If(GetType(CALMENO.DAL.EDMX.CARD).GetProperty(field).GetValue(card), String.Empty).ToString.Trim
            Next
            row("CARDGROUP") = groupName(card)
            contacts.Rows.Add(row)
        Next

        If exportType = 2 Then
            WriteWorkbook(contacts, fileName)
        Else
            Dim export As New DataSet("Contacts")
            export.Tables.Add(contacts)
            export.WriteXml(fileName)
        End If
    End Sub

    ' One sheet named after the table: a heading row of column names, then a row per record, every
    ' cell a text cell.
    Private Shared Sub WriteWorkbook(ByVal table As DataTable, ByVal fileName As String)
        Dim cellsOf = Function(values As IEnumerable(Of Object)) New Xl.Row(values.Select(Function(v) New Xl.Cell(New Xl.InlineString(New Xl.Text(v.ToString))) With {.DataType = Xl.CellValues.InlineString}))
        Using document As DocumentFormat.OpenXml.Packaging.SpreadsheetDocument = DocumentFormat.OpenXml.Packaging.SpreadsheetDocument.Create(fileName, DocumentFormat.OpenXml.SpreadsheetDocumentType.Workbook)
            Dim book As DocumentFormat.OpenXml.Packaging.WorkbookPart = document.AddWorkbookPart()
            Dim sheet As DocumentFormat.OpenXml.Packaging.WorksheetPart = book.AddNewPart(Of DocumentFormat.OpenXml.Packaging.WorksheetPart)()
            Dim data As New Xl.SheetData(cellsOf(table.Columns.Cast(Of DataColumn).Select(Function(c) CObj(c.ColumnName))))
            For Each row As DataRow In table.Rows
                data.Append(cellsOf(row.ItemArray))
            Next
            sheet.Worksheet = New Xl.Worksheet(data)
            book.Workbook = New Xl.Workbook(New Xl.Sheets(New Xl.Sheet With {.Id = book.GetIdOfPart(sheet), .SheetId = 1UI, .Name = table.TableName}))
        End Using
    End Sub
End Class
