' Imports rows from an .xlsx workbook into the database on a background worker, either as files
' with seller and property records or as address-book cards in a single group. Browsing fills the
' path, and the import button starts the worker. DoWork reads the first sheet through ReadXlsx and
' picks a branch by formType, and the completed handler shows the collected text. Row outcomes and
' caught errors all go into the shared errorstr builder, which DoWork recreates at the start of
' each run.
Imports System.IO
Imports System.Text
Imports ExcelDataReader
Imports welteTix
Imports welteTix.ccLink
Imports System.ComponentModel
Imports System.Text.RegularExpressions

Public Class ImportFiles
    ''' <summary>
    ''' Holds 18 strings (indexes 0 to 17); only args(2) is read here, as the dialog's starting
    ''' folder and as the first argument of every data-access object.
    ''' </summary>
    Public args(17) As String
    Public dbEngine As DbRoutines = New DbRoutines
    ''' <summary>
    ''' Chooses the DoWork branch; a value other than Files or AddressBook imports nothing and
    ''' returns empty text.
    ''' </summary>
    Public formType As ImportFileType
    ''' <summary>
    ''' Written by DoWork and ReadXlsx on the worker thread, and read by RunWorkerCompleted only
    ''' after the worker has finished; it is Nothing until the first run starts.
    ''' </summary>
    Dim errorstr As StringBuilder
    WithEvents _importThread As BackgroundWorker

#Region "Form Events"
    ''' <summary>
    ''' DoWork imports OpenFileDialog1.FileName, not txtFolder.Text, so the dialog's selection
    ''' decides the file and editing the text box does not.
    ''' </summary>
    Private Sub btnBrowse_Click(sender As Object, e As System.EventArgs) Handles btnBrowse.Click
        OpenFileDialog1.Title = "Select File to Import"
        OpenFileDialog1.RestoreDirectory = True
        ' This second assignment replaces the title set above, so this one is what the dialog
        ' shows.
        OpenFileDialog1.Title = "Select XLS/CSV File"

        OpenFileDialog1.DefaultExt = ".XSLX"
        OpenFileDialog1.Filter = "Excel |*.xlsx"
        OpenFileDialog1.InitialDirectory = args(2)

        OpenFileDialog1.FileName = String.Empty
        OpenFileDialog1.Multiselect = False
        If (OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            txtFolder.Text = OpenFileDialog1.FileName
        End If
    End Sub
    ''' <summary>
    ''' Disabling the button keeps RunWorkerAsync from being called while the worker is busy, which
    ''' would throw; the completed handler enables it again.
    ''' </summary>
    Private Sub btnimport_Click(sender As Object, e As System.EventArgs) Handles btnimport.Click

        btnimport.Enabled = False
        rwbImporting.Visible = True
        rwbImporting.StartWaiting()
        _importThread.RunWorkerAsync()


    End Sub
    Private Sub ImportFiles_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Assigning the WithEvents field attaches the DoWork and RunWorkerCompleted handlers
        ' declared with Handles.
        _importThread = New BackgroundWorker()
    End Sub

#End Region
#Region "Backgroundworker"
    Private Sub _importThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _importThread.DoWork
        ' A new builder per run keeps earlier messages out; it must exist before ReadXlsx, which
        ' appends to it on failure.
        errorstr = New System.Text.StringBuilder

        Dim ds As DataSet = ReadXlsx(OpenFileDialog1.FileName)
        If ds Is Nothing OrElse ds.Tables.Count = 0 Then
            e.Result = "Error : Error reading the file"
            Exit Sub
        End If

        If formType = ImportFileType.Files Then

            Dim CcDAL As New CcMasterDAL(args(2), dbEngine)
            Dim bsInfoDb As New BsInfoDAL(args(2), dbEngine)
            Dim propertyDb As New PropertyDAL(args(2), dbEngine)

            Dim columncount As Integer = 0
            Dim rowCount As Integer = 0


            ' Header names come from the sheet's first row and are trimmed, but every field below
            ' is read by position, so the sheet's column order is what counts.
            For columncount = 0 To ds.Tables(0).Columns.Count - 1

                ds.Tables(0).Columns(columncount).ColumnName = ds.Tables(0).Columns(columncount).ColumnName.Trim

            Next


            ' Counts data rows from 1, with the header excluded, so message row 1 is the sheet's
            ' second line.
            rowCount = 1

            For Each row In ds.Tables(0).Rows

                If String.IsNullOrEmpty(row(0).ToString.Trim) Then
                    errorstr.Append(Environment.NewLine & "File Number is blank.Row- " & rowCount)
                    rowCount = rowCount + 1
                    Continue For

                End If
                ' An existing file number rejects the whole row; nothing on an existing file is
                ' changed.
                Dim rec = CcDAL.GetRecord(row(0).ToString.Trim)
                If rec Is Nothing Then
                    'create new file
                    Dim r As CCMASTER = New CCMASTER()

                    ' Positions used: 0 file number, 1 price, 3 to 5 unit, week and subdivision, 6
                    ' track name, 7 to 9 seller names, 10 to 13 local address, 14 foreign address,
                    ' 15 phone, 16 email, 17 foreign flag. A row needs all 18 columns.
                    r.FILENO = row(0).ToString.Trim

                    If Not String.IsNullOrEmpty(row(1).ToString.Trim) Then
                        ' "$1,250.50" becomes "1,250.50", which CDec reads as 1250.5 in a culture
                        ' using comma grouping; text that cannot convert throws, and nothing in
                        ' this branch catches that.
                        r.SALESPRICE = CDec(row(1).ToString.Trim.Replace("$", ""))
                    End If

                    r.TRACKNAME = row(6).ToString.Trim
                    Dim p As [PROPERTY] = New [PROPERTY]()


                    p.UNITNO = row(3).ToString.Trim
                    p.WEEKNO = row(4).ToString.Trim
                    p.SUBDCONDO = row(5).ToString.Trim

                    Dim sellerInfo = New BSINFO

                    sellerInfo.BSFLAG = "S"
                    sellerInfo.BSORDER = 1
                    sellerInfo.BSTYPE = "M"
                    sellerInfo.BSFIRST = row(7).ToString.Trim
                    sellerInfo.BSMIDDLE = row(8).ToString.Trim
                    sellerInfo.BSLASTNAME = row(9).ToString.Trim
                    sellerInfo.BSPHONE1 = row(15).ToString.Trim
                    sellerInfo.BSEMAIL1 = row(16).ToString.Trim
                    ' Only an exact "Y" marks a foreign seller, whose whole address goes to the
                    ' street from column 14, leaving city, state and zip unset.
                    If row(17).ToString.Trim = "Y" Then
                        sellerInfo.BSFOREIGN = 1
                        sellerInfo.BSSTREET = row(14).ToString.Trim
                    Else
                        sellerInfo.BSSTREET = row(10).ToString.Trim
                        sellerInfo.BSCITY = row(11).ToString.Trim
                        sellerInfo.BSSTATE = row(12).ToString.Trim
                        sellerInfo.BSZIP = row(13).ToString.Trim
                    End If


                    ' First "Ann", middle "B", last "Lee" gives "Ann B Lee"; with an empty middle
                    ' name it gives "Ann Lee".
                    sellerInfo.BSNAME = sellerInfo.BSFIRST & " "
                    If Not String.IsNullOrEmpty(sellerInfo.BSMIDDLE) Then
                        sellerInfo.BSNAME = sellerInfo.BSNAME & sellerInfo.BSMIDDLE & " "
                    End If
                    sellerInfo.BSNAME = sellerInfo.BSNAME & sellerInfo.BSLASTNAME

                    r.BNAMES = sellerInfo.BSNAME

                    Dim saved = True
                    Try
                        ' The insert is confirmed by reading the record back; seller and property
                        ' rows are saved only when it is found.
                        CcDAL.AddRecord(r, r.FILENO)
                        If CcDAL.GetRecord(row(0).ToString.Trim) Is Nothing Then
                            'insert failed
                            errorstr.Append(Environment.NewLine & "File " & row(0) & " Error Creating file.")
                            saved = False

                        End If

                    Catch ex As Exception

                        errorstr.Append(Environment.NewLine & "File " & row(0) & " Error Creating file.")
                        saved = False

                    End Try

                    'Save seller info
                    If saved = True Then
                        Try
                            ' Seller and property saves are tried separately, so one failing does
                            ' not stop the other.
                            bsInfoDb.AddRecord(sellerInfo, r.FILENO)
                        Catch ex As Exception

                            errorstr.Append(Environment.NewLine & "File " & row(0) & " Error saving Seller Information.")
                        End Try

                        Try


                            propertyDb.AddRecord(p, r.FILENO)


                        Catch ex As Exception

                            errorstr.Append(Environment.NewLine & "File " & row(0) & " Error saving Property Information.")
                        End Try

                        ' Appended even when the seller or property save above logged an error.
                        errorstr.Append(Environment.NewLine & "File " & row(0) & " imported successfully.")
                    End If
                Else
                    errorstr.Append(Environment.NewLine & "File " & row(0) & " already exists. Cannot Import file.")
                End If

                rowCount = rowCount + 1
            Next
        ElseIf formType = ImportFileType.AddressBook Then

            Dim columncount As Integer = 0
            Dim rowCount As Integer = 0


            For columncount = 0 To ds.Tables(0).Columns.Count - 1
                ds.Tables(0).Columns(columncount).ColumnName = ds.Tables(0).Columns(columncount).ColumnName.Trim
            Next

            rowCount = 1
            ' Every imported card goes into this one group, which is created when it is missing.
            Dim grpName = "COA-HOA"
            Dim grpId As Long = 0
            Dim cardGrpDal = New CardGroupsDAL(args(2), dbEngine)
            'Check if group exists
            Dim record = cardGrpDal.GetRecord(grpName)
            ' The name comparison also treats a returned group with a different name as missing.
            If record Is Nothing OrElse Not record.crdGrpName = grpName Then


                'No group exists
                Dim Group = New CardGroup()
                Group.crdGrpName = grpName
                Group.crdGrpId = 0

                ' The new group's id is not taken from the object; it is read back, and an id of 0
                ' or less counts as failure.
                Call New CardGroupsDAL(args(2), dbEngine).AddRecord(Group)
                record = cardGrpDal.GetRecord(grpName)
                If record Is Nothing OrElse Not record.crdGrpName = grpName Then
                    errorstr.Append("Error creating Group ").Append(grpName)
                    Exit Sub
                End If
            End If
            grpId = record.crdGrpId

            If grpId <= 0 Then
                errorstr.Append("Error creating Group ").Append(grpName)
                Exit Sub
            End If

            Dim cardDal = New CardsDAL(args(2), dbEngine)
            For Each row In ds.Tables(0).Rows
                Try
                    'create new card
                    Dim newCard = New Card()
                    Dim cardCode As String
                    ' A 25-character name gives a code of its first 20 characters while CARDNAME
                    ' keeps all 25; names sharing their first 20 characters share one code.
                    If row(0).ToString.Trim.Length > 20 Then
                        cardCode = row(0).ToString.Trim.Substring(0, 20)
                    Else
                        cardCode = row(0).ToString.Trim
                    End If

                    ' Fetched before saving only to choose between the "Exists" and "imported"
                    ' messages.
                    Dim eCard = cardDal.GetRecord(cardCode)
                    newCard.MCARDCODE = cardCode
                    newCard.CARDNAME = row(0).ToString.Trim

                    newCard.CARDCONTCT = row(2).ToString.Trim
                    'Parse address 
                    Dim address() = row(3).ToString.Trim.Split(CChar(","))
                    If Not String.IsNullOrEmpty(row(3).ToString.Trim) AndAlso address.Length > 0 Then
                        ' A lone numeric part has no city before it, so the index below throws and
                        ' the row's Catch reports it.
                        If Regex.IsMatch(address(address.Length - 1).Trim, "^[0-9]*$") Then

                            Dim zips = New ZipCodeDAL(args(2), dbEngine).GetRecordByZip(address(address.Length - 1).Trim)
                            If zips.Count > 0 Then
                                For Each zip In zips
                                    ' The city match ignores case; when several zip rows match,
                                    ' the last one wins.
                                    If zip.CITY.Trim.ToLower = address(address.Length - 2).Trim.ToLower Then
                                        newCard.CARDCITY = zip.CITY.Trim
                                        newCard.CARDSTATE = zip.STATE.Trim
                                        newCard.CARDZIP = zip.ZIP.Trim
                                    End If
                                Next
                            End If
                            ' With no matching zip row, the city comes from the address, and state
                            ' and zip stay unset.
                            If String.IsNullOrWhiteSpace(newCard.CARDCITY) Then
                                newCard.CARDCITY = address(address.Length - 2).Trim
                            End If

                        End If
                        newCard.CARDSTRET1 = address(0).Trim

                    Else
                        newCard.CARDSTRET1 = row(3).ToString.Trim

                    End If


                    ' A blank cell stores the empty mask. "555-123-4567" loses hyphens and spaces
                    ' to "5551234567" and becomes "(555) 123-4567"; any other length leaves the
                    ' phone unset.
                    If String.IsNullOrEmpty(row(4).ToString.Trim) Then
                        newCard.CARDPHONE1 = "(___) ___-____"
                    Else

                        Dim phone = row(4).ToString.Trim.Replace("-", "").Replace(" ", "")
                        Dim stbr = New System.Text.StringBuilder
                        If phone.Length = 10 Then
                            stbr.Append("(").Append(phone.Substring(0, 3)).Append(") ")
                            stbr.Append(phone.Substring(3, 3)).Append("-").Append(phone.Substring(6, 4))
                            newCard.CARDPHONE1 = stbr.ToString
                        End If
                    End If

                    ' The fax uses the same mask and 10-digit formatting as the phone.
                    If String.IsNullOrEmpty(row(5).ToString.Trim) Then
                        newCard.CARDFAX = "(___) ___-____"
                    Else

                        Dim phone = row(5).ToString.Trim.Replace("-", "").Replace(" ", "")
                        Dim stbr = New System.Text.StringBuilder
                        If phone.Length = 10 Then
                            stbr.Append("(").Append(phone.Substring(0, 3)).Append(") ")
                            stbr.Append(phone.Substring(3, 3)).Append("-").Append(phone.Substring(6, 4))
                            newCard.CARDFAX = stbr.ToString
                        End If
                    End If

                    newCard.CARDEMAIL = row(6).ToString.Trim
                    newCard.CARDGROUP = CInt(grpId)

                    ' UpdateRecord is called whether or not eCard was found; eCard only selects
                    ' the message.
                    cardDal.UpdateRecord(newCard)
                    If Not eCard Is Nothing AndAlso eCard.MCARDCODE.Trim.Equals(cardCode, StringComparison.OrdinalIgnoreCase) Then
                        errorstr.Append(Environment.NewLine & " Row- " & rowCount & " Exists. Data updated")

                    Else
                        errorstr.Append(Environment.NewLine & "Row " & rowCount & " imported successfully.")

                    End If
                    rowCount = rowCount + 1
                Catch ex As Exception

                    ' The Try wraps each row, so a failing card row is reported and the loop moves
                    ' on to the next one.
                    errorstr.Append(Environment.NewLine & "Error - Row " & rowCount).Append(ex.Message)
                    rowCount = rowCount + 1
                End Try
            Next
        End If

        ' Set for completeness; the completed handler shows errorstr rather than this value.
        e.Result = errorstr.ToString
    End Sub

    Private Sub _importThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _importThread.RunWorkerCompleted
        ' The user sees errorstr, not e.Result. Early exits that skip setting e.Result still show
        ' whatever errorstr holds, such as ReadXlsx's exception text. A row that threw ends the
        ' run, and its error follows the rows done before it.
        txtMessage.Text = errorstr.ToString
        ' e.Error is set when DoWork throws past its own handlers, for instance on a price CDec
        ' cannot convert or a row with too few columns.
        If e.Error IsNot Nothing Then txtMessage.Text &= Environment.NewLine & "Error - Import stopped. " & e.Error.Message
        btnimport.Enabled = True
        rwbImporting.StopWaiting()
        rwbImporting.Visible = False

    End Sub

#End Region

#Region "Helper"
    ''' <summary>
    ''' Returns every sheet with first-row headers as column names, or Nothing after appending the
    ''' message and stack trace to errorstr. CreateOpenXmlReader reads only the .xlsx format.
    ''' errorstr must already exist, which DoWork ensures.
    ''' </summary>
    Public Function ReadXlsx(filepath As String) As DataSet

        Try

            Using stream As System.IO.FileStream = System.IO.File.Open(filepath, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                Dim xlsx As IExcelDataReader = ExcelReaderFactory.CreateOpenXmlReader(stream)

                Dim result1 As DataSet = xlsx.AsDataSet(New ExcelDataSetConfiguration() With {
                    .ConfigureDataTable = Function(__) New ExcelDataTableConfiguration() With {
                        .UseHeaderRow = True
                    }
                })
                ' The reader is closed before returning, and the Using block then disposes the
                ' file stream.
                xlsx.Close()

                Return result1
            End Using
        Catch ex As Exception
            errorstr.Append(ex.Message).Append(Environment.NewLine)
            errorstr.Append(ex.StackTrace.ToString)
            Return Nothing
        End Try
    End Function

#End Region

End Class
