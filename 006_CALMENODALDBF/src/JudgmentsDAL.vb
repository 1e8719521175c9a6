' Reads, adds and deletes the judgment rows of JUDGMENTS.DBF through a DbRoutines engine supplied
' to the constructor, keyed by an upper-cased file number. Each public method opens the table,
' which stores the handle in _judgments and resolves the column pointers. It then works on the
' table and closes it again, so normally no handle is kept between calls. Reads walk every match
' of the file number and map each row to a JUDGMENT entity. Adds give each new row the next
' JUDGIDENT, one more than the value GetLastTagValue returns for that tag. The pointer fields and
' _retCode are shared by all methods and hold meaning only between an open and its close.
Imports CALMENO.DAL.EDMX

Public Class JudgmentsDAL
    Private ReadOnly _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle from OpenDatabase. A value of 0 means no table is open, which OpenDatabase
    ''' reports as failure and CloseDatabase skips.
    ''' </summary>
    Private _judgments As Integer = 0
    Private ReadOnly _dataPath As String = String.Empty
    Private _retCode As Short = 0

    ''' <summary>
    ''' Column pointers filled by Set_Field_Pointers for the currently open handle. The get and set
    ''' calls use them, so they must be refreshed after every open.
    ''' </summary>
    Private _judgFileNo As Integer = 0
    Private _judgIdent As Integer = 0
    Private _judgPlain As Integer = 0
    Private _judgDefend As Integer = 0
    Private _judgType As Integer = 0
    Private _judgAmount As Integer = 0
    Private _judgBkPg As Integer = 0
    Private _judgDate As Integer = 0
    Private _judgRecDat As Integer = 0
    Private _judgNumber As Integer = 0
    Private _judgInfo As Integer = 0
    Private _judgPage As Integer = 0

    Sub New(dataPath As String, dbEngine As DbRoutines)
        Me._dataPath = dataPath
        Me._dbEngine = dbEngine
    End Sub


    ''' <summary>
    ''' Defaults for one row: JUDGIDENT -1, empty strings, a zero amount and no dates.
    ''' Get_Field_Values overwrites each of them except a date whose stored string is empty.
    ''' </summary>
    Private Function Initialize_Field_Values() As JUDGMENT
        Return New JUDGMENT With {
            .JUDGIDENT = -1,
            .JUDGPLAIN = String.Empty,
            .JUDGDEFEND = String.Empty,
            .JUDGTYPE = String.Empty,
            .JUDGAMOUNT = 0,
            .JUDGBKPG = String.Empty,
            .JUDGDATE = Nothing,
            .JUDGRECDAT = Nothing,
            .JUDGNUMBER = String.Empty,
            .JUDGINFO = String.Empty,
            .JUDGPAGE = String.Empty
        }
    End Function

    ''' <summary>
    ''' Set the field pointers.
    ''' </summary>
    Private Sub Set_Field_Pointers()
        ' Throw inside Catch passes the original exception on unchanged, so a failed pointer
        ' lookup ends the open with that error.
        Try
            '  Set the pointers of the table we are working with.
            _judgFileNo = _dbEngine.GetFieldPointer(_judgments, "JUDGFILENO")
            _judgIdent = _dbEngine.GetFieldPointer(_judgments, "JUDGIDENT")
            _judgPlain = _dbEngine.GetFieldPointer(_judgments, "JUDGPLAIN")
            _judgDefend = _dbEngine.GetFieldPointer(_judgments, "JUDGDEFEND")
            _judgType = _dbEngine.GetFieldPointer(_judgments, "JUDGTYPE")
            _judgAmount = _dbEngine.GetFieldPointer(_judgments, "JUDGAMOUNT")
            _judgBkPg = _dbEngine.GetFieldPointer(_judgments, "JUDGBKPG")
            _judgDate = _dbEngine.GetFieldPointer(_judgments, "JUDGDATE")
            _judgRecDat = _dbEngine.GetFieldPointer(_judgments, "JUDGRECDAT")
            _judgNumber = _dbEngine.GetFieldPointer(_judgments, "JUDGNUMBER")
            _judgInfo = _dbEngine.GetFieldPointer(_judgments, "JUDGINFO")
            _judgPage = _dbEngine.GetFieldPointer(_judgments, "JUDGPAGE")
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Builds one entity from the record the table is positioned on, so the caller must find a
    ''' record first. JUDGFILENO is not copied into the entity. Any read or parse error is rethrown.
    ''' </summary>
    Private Function Get_Field_Values() As JUDGMENT
        Dim jdgObj As JUDGMENT = Initialize_Field_Values()

        Try
            With jdgObj
                .JUDGIDENT = _dbEngine.GetFieldValue_Integer(_judgIdent)
                .JUDGPLAIN = _dbEngine.GetFieldValue_Memo(_judgPlain)
                .JUDGDEFEND = _dbEngine.GetFieldValue_Memo(_judgDefend)
                .JUDGTYPE = _dbEngine.GetFieldValue_String(_judgType)
                ' The amount is read as a Double and converted to Decimal for the entity.
                .JUDGAMOUNT = CDec(_dbEngine.GetFieldValue_Double(_judgAmount))
                .JUDGBKPG = _dbEngine.GetFieldValue_String(_judgBkPg)
                Dim dateStr As String = _dbEngine.GetFieldValue_Date(_judgDate)
                ' Only a non-empty date string is converted. An empty one leaves the default
                ' Nothing instead of reaching Date.Parse.
                If dateStr <> String.Empty Then .JUDGDATE = Date.Parse(dateStr, Globalization.CultureInfo.InvariantCulture)

                dateStr = _dbEngine.GetFieldValue_Date(_judgRecDat)
                If dateStr <> String.Empty Then .JUDGRECDAT = Date.Parse(dateStr, Globalization.CultureInfo.InvariantCulture)

                .JUDGNUMBER = _dbEngine.GetFieldValue_String(_judgNumber)
                .JUDGINFO = _dbEngine.GetFieldValue_Memo(_judgInfo)
                .JUDGPAGE = _dbEngine.GetFieldValue_String(_judgPage)
            End With
        Catch ex As Exception
            Throw
        End Try
        Return jdgObj
    End Function

    ''' <summary>
    ''' Collects every row whose file number matches, in the order of the JUDGFILEDT tag.
    ''' FindDatabase gives the first match and FindDatabaseNext each following one, until a
    ''' non-success code. Errors are shown in a message box, and the rows read so far are returned.
    ''' </summary>
    Private Function Get_Field_Values(fileNo As String) As List(Of JUDGMENT)
        Dim judgments As New List(Of JUDGMENT)
        Try
            fileNo = fileNo.ToUpper

            Dim padStr As String
            _dbEngine.SelectTag(_judgments, "JUDGFILEDT")
            ' PadSearch builds the search key from the file-number column and the upper-cased
            ' value. The same key is reused for every FindDatabaseNext call.
            padStr = _dbEngine.PadSearch(_judgFileNo, fileNo)

            _retCode = _dbEngine.FindDatabase(_judgments, padStr)
            While _retCode = DbRoutines.RetCode.Success
                Dim judg = Get_Field_Values()
                If judg IsNot Nothing Then
                    judgments.Add(judg)
                End If
                _retCode = _dbEngine.FindDatabaseNext(_judgments, padStr)
            End While
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try

        Return judgments
    End Function

    Public Function GetJudgments(fileNo As String) As List(Of JUDGMENT)
        Dim judgments As New List(Of JUDGMENT)
        Try
            fileNo = fileNo.ToUpper
            ' An empty list comes back when the table cannot be opened.
            If Not OpenDatabase() Then Return judgments
            judgments = Get_Field_Values(fileNo)
            CloseDatabase()
        Catch ex As Exception
            Throw
        End Try
        Return judgments
    End Function

    ''' <summary>
    ''' Deletes every row found for the upper-cased file number, then closes the table.
    ''' </summary>
    Public Sub DeleteAllRecords(fileNo As String)
        fileNo = fileNo.ToUpper
        OpenDatabase()

        Dim padStr As String
        _dbEngine.SelectTag(_judgments, "FILEPROPDT")
        padStr = _dbEngine.PadSearch(_judgFileNo, fileNo)
        _retCode = _dbEngine.FindDatabase(_judgments, padStr)
        While _retCode = DbRoutines.RetCode.Success
            If Not _dbEngine.DeleteRecord(_judgments) Then Exit While
            ' FindDatabase is called again instead of FindDatabaseNext, so each pass starts over
            ' from the first remaining match. The loop ends once it returns non-zero, or when a
            ' delete fails.
            _retCode = _dbEngine.FindDatabase(_judgments, padStr)
        End While

        CloseDatabase()
    End Sub

    ''' <summary>
    ''' Appends one row per entity, all stamped with the same upper-cased file number. Each entity's
    ''' own JUDGIDENT is ignored and a new one is computed for each row.
    ''' </summary>
    Public Function AddNewRecords(judgments As List(Of JUDGMENT), fileNo As String) As Short
        ' A failing statement ends the call with its error, after the table is closed. The
        ' return value reflects only the last add attempt.
        Try

        OpenDatabase()

        fileNo = fileNo.ToUpper
        For Each jdg In judgments
            ' Example: if GetLastTagValue returns "41", Val gives 41 and the new row gets 42. The
            ' value is read again for each entity, before its add starts.
            Dim judgIdent As Integer = CInt(Val(_dbEngine.GetLastTagValue(_judgments, "JUDGIDENT")) + 1)
            _retCode = _dbEngine.AddRecordStart(_judgments)
            ' If the add cannot start, this entity is skipped and the loop goes on with the next
            ' one.
            If (_retCode = DbRoutines.RetCode.Success) Then

                _dbEngine.SetFieldValue(_judgFileNo, fileNo, FieldType.Character)
                _dbEngine.SetFieldValue(_judgIdent, judgIdent)
                _dbEngine.SetFieldValue(_judgPlain, jdg.JUDGPLAIN, FieldType.Memo)
                _dbEngine.SetFieldValue(_judgDefend, jdg.JUDGDEFEND, FieldType.Memo)
                _dbEngine.SetFieldValue(_judgType, jdg.JUDGTYPE, FieldType.Character)
                ' The amount and the two dates are written only when present. Otherwise those
                ' columns are left unwritten for the new row.
                If jdg.JUDGAMOUNT.HasValue Then _dbEngine.SetFieldValue(_judgAmount, CDbl(jdg.JUDGAMOUNT.Value))
                _dbEngine.SetFieldValue(_judgBkPg, jdg.JUDGBKPG, FieldType.Character)
                ' Dates are written with the MM/dd/yyyy pattern, and Get_Field_Values parses them
                ' back with the invariant culture.
                If jdg.JUDGDATE.HasValue Then _dbEngine.SetFieldValue(_judgDate, jdg.JUDGDATE.Value.ToString("MM/dd/yyyy"), FieldType.Dates)
                If jdg.JUDGRECDAT.HasValue Then _dbEngine.SetFieldValue(_judgRecDat, jdg.JUDGRECDAT.Value.ToString("MM/dd/yyyy"), FieldType.Dates)
                _dbEngine.SetFieldValue(_judgNumber, jdg.JUDGNUMBER, FieldType.Character)
                _dbEngine.SetFieldValue(_judgInfo, jdg.JUDGINFO, FieldType.Memo)
                _dbEngine.SetFieldValue(_judgPage, jdg.JUDGPAGE, FieldType.Character)

                _retCode = _dbEngine.AddRecordFinish(_judgments)
            End If
        Next

        Finally
        CloseDatabase()
        End Try

        Return _retCode
    End Function

    ''' <summary>
    ''' Opens the file whose name is made by appending JUDGMENTS.DBF to _dataPath, so the path must
    ''' already end with a separator. The column pointers are resolved only for a non-zero handle.
    ''' </summary>
    Private Function OpenDatabase() As Boolean
        _judgments = _dbEngine.OpenDatabase(_dataPath & "JUDGMENTS.DBF")
        If _judgments = 0 Then
            Return False
        Else
            Set_Field_Pointers()
            Return True
        End If
    End Function

    Private Sub CloseDatabase()
        If _judgments <> 0 Then
            _dbEngine.CloseDatabase(_judgments)
        End If
        ' Assigning False stores 0 in the Integer handle, which marks the table as closed.
        _judgments = False
    End Sub

End Class
