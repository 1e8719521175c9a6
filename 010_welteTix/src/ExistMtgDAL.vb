' Reads, updates, adds and deletes existing-mortgage rows in EXISTMTG.DBF through a DbRoutines
' engine, mapping each row to and from a ccLink.EXISTMTG entity. Each public method opens the
' table, does its work, then closes it again, so no table handle is held between calls. Opening
' the table also reloads the field pointers for the new handle. Reads go through the parameterless
' Get_Field_Values, which copies the current record into an entity; its overloads first position
' the table by file number or by identity. Writes set each field by its pointer, writing nullable
' entity values only when they hold a value, and report the engine's last return code.
Imports System.Runtime.InteropServices.Marshal

Public Class ExistMtgDAL

    ''' <summary>
    ''' Either the caller's engine, which is then shared, or one created here when the caller passes
    ''' Nothing; _ownsEngine records which case applies.
    ''' </summary>
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle from OpenDatabase; 0 means the table is not open, and CloseDatabase resets it
    ''' to 0 after closing.
    ''' </summary>
    Private _existMtg As Integer = 0
    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' Last engine return code, shared by every method; UpdateRecord and AddNewRecords return it.
    ''' </summary>
    Private _retCode As Short = 0
    Private _ownsEngine As Boolean = False

    ' Exist Mtg Field Pointers
    Private _emtgFileNo As Integer = 0
    ''' <summary>
    ''' Each pointer is read for a particular table handle, so all of them are refreshed by
    ''' OpenDatabase every time the table is opened.
    ''' </summary>
    Private _emtgCritN As Integer = 0
    Private _emtgIdent As Integer = 0
    Private _emtgPropId As Integer = 0
    Private _mtgAcctNo As Integer = 0
    Private _mtgAmount As Integer = 0
    Private _mtgAssign As Integer = 0
    Private _mtgBookNo As Integer = 0
    Private _mtgDate As Integer = 0
    Private _mtgeCity As Integer = 0
    Private _mtgeName As Integer = 0
    Private _mtgeState As Integer = 0
    Private _mtgeStreet As Integer = 0
    Private _mtgeZip As Integer = 0
    Private _mtgOpenEnd As Integer = 0
    Private _mtgOther As Integer = 0
    Private _mtgPageNo As Integer = 0
    Private _mtgrCity As Integer = 0
    Private _mtgRecDate As Integer = 0
    Private _mtgrName As Integer = 0
    Private _mtgrState As Integer = 0
    Private _mtgrStreet As Integer = 0
    Private _mtgrZip As Integer = 0
    Private _mtgSat As Integer = 0

    Public Sub New(dataPath As String, dbEngine As DbRoutines)
        _dataPath = dataPath
        If dbEngine Is Nothing Then
            _dbEngine = New DbRoutines
            _ownsEngine = True
        Else
            _dbEngine = dbEngine
        End If
    End Sub

    ''' <summary>
    ''' Builds the starting entity for a read: identity, criteria and property numbers are -1, the
    ''' amount 0, the open-end flag False, the strings empty and both dates unset. Get_Field_Values
    ''' then overwrites every field except a date whose stored value is empty.
    ''' </summary>
    Private Function Initialize_Field_Values() As ccLink.EXISTMTG
        ' Sets values to null to insure that no value is
        ' passed to the database during an Add, which will
        ' override the default value set in the database.
        Dim fieldValues As New ccLink.EXISTMTG With {
            .EMTGCRITN = -1, ' An int can't accept a null value so using -1
            .EMTGIDENT = -1,
            .EMTGPROPID = -1,
            .MTGACCTNO = String.Empty,
            .MTGAMOUNT = 0,
            .MTGASSIGN = String.Empty,
            .MTGBOOKNO = String.Empty,
            .MTGECITY = String.Empty,
            .MTGENAME = String.Empty,
            .MTGESTATE = String.Empty,
            .MTGESTREET = String.Empty,
            .MTGEZIP = String.Empty,
            .MTGOPENEND = False,
            .MTGOTHER = String.Empty,
            .MTGPAGENO = String.Empty,
            .MTGRCITY = String.Empty,
            .MTGRNAME = String.Empty,
            .MTGRSTATE = String.Empty,
            .MTGRSTREET = String.Empty,
            .MTGRZIP = String.Empty,
            .MTGSAT = String.Empty
        }
        Initialize_Field_Values = fieldValues
    End Function

    Private Sub Set_Field_Pointers()
        ' Gets the pointer (column no) of each field. This is used
        ' instead of the field names for performance reasons.
        Try
            ' EMTGFILENO has no property on the entity; its pointer is used only to write the file
            ' number and to build search keys.
            _emtgFileNo = _dbEngine.GetFieldPointer(_existMtg, "EMTGFILENO")
            _emtgCritN = _dbEngine.GetFieldPointer(_existMtg, "EMTGCRITN")
            _emtgIdent = _dbEngine.GetFieldPointer(_existMtg, "EMTGIDENT")
            _emtgPropId = _dbEngine.GetFieldPointer(_existMtg, "EMTGPROPID")
            _mtgAcctNo = _dbEngine.GetFieldPointer(_existMtg, "MTGACCTNO")
            _mtgAmount = _dbEngine.GetFieldPointer(_existMtg, "MTGAMOUNT")
            _mtgAssign = _dbEngine.GetFieldPointer(_existMtg, "MTGASSIGN")
            _mtgBookNo = _dbEngine.GetFieldPointer(_existMtg, "MTGBOOKNO")
            _mtgDate = _dbEngine.GetFieldPointer(_existMtg, "MTGDATE")
            _mtgeCity = _dbEngine.GetFieldPointer(_existMtg, "MTGECITY")
            _mtgeName = _dbEngine.GetFieldPointer(_existMtg, "MTGENAME")
            _mtgeState = _dbEngine.GetFieldPointer(_existMtg, "MTGESTATE")
            _mtgeStreet = _dbEngine.GetFieldPointer(_existMtg, "MTGESTREET")
            _mtgeZip = _dbEngine.GetFieldPointer(_existMtg, "MTGEZIP")
            _mtgOpenEnd = _dbEngine.GetFieldPointer(_existMtg, "MTGOPENEND")
            _mtgOther = _dbEngine.GetFieldPointer(_existMtg, "MTGOTHER")
            _mtgPageNo = _dbEngine.GetFieldPointer(_existMtg, "MTGPAGENO")
            _mtgrCity = _dbEngine.GetFieldPointer(_existMtg, "MTGRCITY")
            _mtgrName = _dbEngine.GetFieldPointer(_existMtg, "MTGRNAME")
            _mtgRecDate = _dbEngine.GetFieldPointer(_existMtg, "MTGRECDATE")
            _mtgrState = _dbEngine.GetFieldPointer(_existMtg, "MTGRSTATE")
            _mtgrStreet = _dbEngine.GetFieldPointer(_existMtg, "MTGRSTREET")
            _mtgrZip = _dbEngine.GetFieldPointer(_existMtg, "MTGRZIP")
            _mtgSat = _dbEngine.GetFieldPointer(_existMtg, "MTGSAT")
        Catch ex As Exception
            ' Any engine error here propagates out of OpenDatabase to the public method that
            ' called it.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Reads the record the table is currently positioned on, so a seek or find must come first. On
    ''' an error a message box is shown and Nothing is returned, so a partly filled entity is never
    ''' passed on.
    ''' </summary>
    Private Function Get_Field_Values() As ccLink.EXISTMTG
        ' Gets the values of each field at the record pointer
        ' of the provided table.
        Dim entExistMtg As ccLink.EXISTMTG

        ' Starting from the defaults means an empty stored date leaves MTGDATE or MTGRECDATE
        ' without a value rather than at some default date.
        entExistMtg = Initialize_Field_Values()

        Try
            With entExistMtg
                .EMTGCRITN = _dbEngine.GetFieldValue_Integer(_emtgCritN)
                .EMTGIDENT = _dbEngine.GetFieldValue_Integer(_emtgIdent)
                .EMTGPROPID = _dbEngine.GetFieldValue_Integer(_emtgPropId)
                .MTGACCTNO = _dbEngine.GetFieldValue_String(_mtgAcctNo)
                .MTGAMOUNT = _dbEngine.GetFieldValue_Double(_mtgAmount)
                .MTGASSIGN = _dbEngine.GetFieldValue_Memo(_mtgAssign)
                .MTGBOOKNO = _dbEngine.GetFieldValue_String(_mtgBookNo)
                Dim dateValue As String = _dbEngine.GetFieldValue_Date(_mtgDate)
                ' An empty stored date leaves the property unset instead of being passed to Date.Parse.
                If dateValue <> String.Empty Then
                    ' Parsed with the invariant culture so the result does not depend on the
                    ' machine's regional settings.
                    .MTGDATE = Date.Parse(dateValue, Globalization.CultureInfo.InvariantCulture)
                End If
                .MTGECITY = _dbEngine.GetFieldValue_String(_mtgeCity)
                .MTGENAME = _dbEngine.GetFieldValue_Memo(_mtgeName)
                .MTGESTATE = _dbEngine.GetFieldValue_String(_mtgeState)
                .MTGESTREET = _dbEngine.GetFieldValue_String(_mtgeStreet)
                .MTGEZIP = _dbEngine.GetFieldValue_String(_mtgeZip)
                ' Open-end is stored as text; ConvertToBoolean turns "T" or "t" into True and any
                ' other text into False, matching the "T"/"F" written by UpdateRecord and
                ' AddNewRecords.
                .MTGOPENEND = ConvertToBoolean(_dbEngine.GetFieldValue_String(_mtgOpenEnd))
                .MTGOTHER = _dbEngine.GetFieldValue_Memo(_mtgOther)
                .MTGPAGENO = _dbEngine.GetFieldValue_String(_mtgPageNo)
                .MTGRCITY = _dbEngine.GetFieldValue_String(_mtgrCity)
                dateValue = _dbEngine.GetFieldValue_Date(_mtgRecDate)
                If dateValue <> String.Empty Then
                    .MTGRECDATE = Date.Parse(dateValue, Globalization.CultureInfo.InvariantCulture)
                End If
                .MTGRNAME = _dbEngine.GetFieldValue_Memo(_mtgrName)
                .MTGRSTATE = _dbEngine.GetFieldValue_String(_mtgrState)
                .MTGRSTREET = _dbEngine.GetFieldValue_String(_mtgrStreet)
                .MTGRZIP = _dbEngine.GetFieldValue_String(_mtgrZip)
                .MTGSAT = _dbEngine.GetFieldValue_String(_mtgSat)
            End With
        Catch ex As Exception
            ' The inner exception is shown in preference to the outer one whenever it exists.
            MsgBox(If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ex.ToString))
            entExistMtg = Nothing
        End Try

        Get_Field_Values = entExistMtg
    End Function

    ''' <summary>
    ''' Returns every record whose file number matches, searching after selecting the EMTGPROPDT
    ''' tag; with no match the list is empty. A record whose read fails is reported in a message box
    ''' and left out, so the list can be shorter than the number of matches.
    ''' </summary>
    Private Function Get_Field_Values(fileNo As String) As List(Of ccLink.EXISTMTG)
        ' Gets the values of each field at the record pointer
        ' of the provided table.
        Dim entExistMtg As ccLink.EXISTMTG
        Dim existMtgs As New List(Of ccLink.EXISTMTG)
        Dim queryString As String

        Try
            fileNo = fileNo.ToUpper
            _dbEngine.SelectTag(_existMtg, "EMTGPROPDT")
            ' The search key is built from the file-number field pointer and the upper-cased
            ' value; the same key is passed to FindDatabaseNext, and the loop stops at the first
            ' code other than Success.
            queryString = _dbEngine.PadSearch(_emtgFileNo, fileNo)
            _retCode = _dbEngine.FindDatabase(_existMtg, queryString)
            Do While _retCode = DbRoutines.RetCode.Success
                entExistMtg = Get_Field_Values()
                If entExistMtg IsNot Nothing Then existMtgs.Add(entExistMtg)
                _retCode = _dbEngine.FindDatabaseNext(_existMtg, queryString)
            Loop
        Catch ex As Exception
            Throw
        End Try

        Get_Field_Values = existMtgs
    End Function

    ''' <summary>
    ''' Seeks one record by identity on the EMTGIDENT tag; returns Nothing when the seek does not
    ''' succeed or when reading the record fails.
    ''' </summary>
    Private Function Get_Field_Values(id As Long) As ccLink.EXISTMTG
        Dim entExistMtg As ccLink.EXISTMTG = Nothing

        Try
            _dbEngine.SelectTag(_existMtg, "EMTGIDENT")
            _retCode = _dbEngine.SeekDatabase(_existMtg, id)
            If _retCode = DbRoutines.RetCode.Success Then entExistMtg = Get_Field_Values()
        Catch ex As Exception
            Throw
        End Try

        Get_Field_Values = entExistMtg
    End Function

    ''' <summary>
    ''' Public read by file number; the table is opened before the search and closed after it.
    ''' </summary>
    Public Function GetExistMtg(fileNo As String) As List(Of ccLink.EXISTMTG)
        Dim existMtgs As List(Of ccLink.EXISTMTG)
        fileNo = fileNo.ToUpper
        OpenDatabase()
        existMtgs = Get_Field_Values(fileNo)
        CloseDatabase()

        GetExistMtg = existMtgs
    End Function

    ''' <summary>
    ''' Returns Nothing when no record carries this identity.
    ''' </summary>
    Public Function GetExistMtg(id As Long) As ccLink.EXISTMTG
        Dim existMtg As ccLink.EXISTMTG
        OpenDatabase()
        existMtg = Get_Field_Values(id)
        CloseDatabase()

        GetExistMtg = existMtg
    End Function

    ''' <summary>
    ''' Removes the records that match both the file number and the property number, searching on
    ''' the FILEPROPDT tag.
    ''' </summary>
    Public Sub DeleteAllRecords(fileNo As String, propId As Integer)
        Dim queryString As String
        fileNo = fileNo.ToUpper
        OpenDatabase()
        _dbEngine.SelectTag(_existMtg, "FILEPROPDT")
        ' The key is the padded file number followed by the padded property id, so both must
        ' match; e.g. file "ab12" and property 7 search for the padded "AB12" joined to the padded
        ' 7.
        queryString = _dbEngine.PadSearch(_emtgFileNo, fileNo) + _dbEngine.PadSearch(_emtgPropId, propId)
        _retCode = _dbEngine.FindDatabase(_existMtg, queryString)
        Do While _retCode = DbRoutines.RetCode.Success
            If Not (_dbEngine.LockTheRecord(_existMtg) AndAlso _dbEngine.DeleteRecord(_existMtg)) Then Exit Do
            ' After each delete this repeats the first-match search instead of moving to the next
            ' match, so each pass takes whichever matching record remains. A record that cannot be
            ' locked or deleted ends the loop.
            _retCode = _dbEngine.FindDatabase(_existMtg, queryString)
        Loop
        CloseDatabase()
    End Sub

    Public Function UpdateRecord(entExistMtg As ccLink.EXISTMTG, fileNo As String) As Short
        ' With On Error Resume Next a failing statement is skipped and the following ones still
        ' run, so no exception reaches the caller. The result is the unlock code when the seek
        ' succeeded, otherwise the seek code.
        On Error Resume Next
        OpenDatabase()
        fileNo = fileNo.ToUpper
        _dbEngine.SelectTag(_existMtg, "EMTGIDENT")
        _retCode = _dbEngine.SeekDatabase(_existMtg, Convert.ToInt64(entExistMtg.EMTGIDENT.Value))

        If _retCode = DbRoutines.RetCode.Success Then
            If _dbEngine.LockTheRecord(_existMtg) Then
                ' The stored file number is replaced by the upper-cased parameter, so an update
                ' can move the record under a different file number.
                _dbEngine.SetFieldValue(_emtgFileNo, fileNo)
                ' Nullable values are written only when set, and an unset one leaves the stored
                ' value as it was; string fields are written whatever they hold.
                If entExistMtg.EMTGPROPID.HasValue Then _dbEngine.SetFieldValue(_emtgPropId, Convert.ToInt32(entExistMtg.EMTGPROPID.Value))
                _dbEngine.SetFieldValue(_emtgIdent, Convert.ToInt64(entExistMtg.EMTGIDENT.Value))
                _dbEngine.SetFieldValue(_mtgeName, entExistMtg.MTGENAME, DbRoutines.GetStringMethodTypes.MemoType)
                _dbEngine.SetFieldValue(_mtgeStreet, entExistMtg.MTGESTREET, DbRoutines.GetStringMethodTypes.StringType)
                _dbEngine.SetFieldValue(_mtgeCity, entExistMtg.MTGECITY, DbRoutines.GetStringMethodTypes.StringType)
                _dbEngine.SetFieldValue(_mtgeState, entExistMtg.MTGESTATE, DbRoutines.GetStringMethodTypes.StringType)
                _dbEngine.SetFieldValue(_mtgeZip, entExistMtg.MTGEZIP, DbRoutines.GetStringMethodTypes.StringType)
                _dbEngine.SetFieldValue(_mtgrName, entExistMtg.MTGRNAME, DbRoutines.GetStringMethodTypes.MemoType)
                _dbEngine.SetFieldValue(_mtgrStreet, entExistMtg.MTGRSTREET, DbRoutines.GetStringMethodTypes.StringType)
                _dbEngine.SetFieldValue(_mtgrCity, entExistMtg.MTGRCITY, DbRoutines.GetStringMethodTypes.StringType)
                _dbEngine.SetFieldValue(_mtgrState, entExistMtg.MTGRSTATE, DbRoutines.GetStringMethodTypes.StringType)
                _dbEngine.SetFieldValue(_mtgrZip, entExistMtg.MTGRZIP, DbRoutines.GetStringMethodTypes.StringType)
                ' Dates are written as month/day/year text, e.g. 5 March 2021 becomes
                ' "03/05/2021".
                If entExistMtg.MTGDATE.HasValue Then _dbEngine.SetFieldValue(_mtgDate, entExistMtg.MTGDATE.Value.ToString("MM/dd/yyyy"), DbRoutines.GetStringMethodTypes.DateType)
                If entExistMtg.MTGRECDATE.HasValue Then _dbEngine.SetFieldValue(_mtgRecDate, entExistMtg.MTGRECDATE.Value.ToString("MM/dd/yyyy"), DbRoutines.GetStringMethodTypes.DateType)
                If entExistMtg.MTGAMOUNT.HasValue Then _dbEngine.SetFieldValue(_mtgAmount, Convert.ToDouble(entExistMtg.MTGAMOUNT.Value))
                _dbEngine.SetFieldValue(_mtgBookNo, entExistMtg.MTGBOOKNO, DbRoutines.GetStringMethodTypes.StringType)
                _dbEngine.SetFieldValue(_mtgPageNo, entExistMtg.MTGPAGENO, DbRoutines.GetStringMethodTypes.StringType)
                _dbEngine.SetFieldValue(_mtgAcctNo, entExistMtg.MTGACCTNO, DbRoutines.GetStringMethodTypes.StringType)
                ' Open-end is stored as "T" or "F", the form ConvertToBoolean reads back.
                If entExistMtg.MTGOPENEND.HasValue Then
                    If entExistMtg.MTGOPENEND.Value Then
                        _dbEngine.SetFieldValue(_mtgOpenEnd, "T", DbRoutines.GetStringMethodTypes.StringType)
                    Else
                        _dbEngine.SetFieldValue(_mtgOpenEnd, "F", DbRoutines.GetStringMethodTypes.StringType)
                    End If
                End If
                _dbEngine.SetFieldValue(_mtgAssign, entExistMtg.MTGASSIGN, DbRoutines.GetStringMethodTypes.MemoType)
                _dbEngine.SetFieldValue(_mtgOther, entExistMtg.MTGOTHER, DbRoutines.GetStringMethodTypes.MemoType)
                _dbEngine.SetFieldValue(_mtgSat, entExistMtg.MTGSAT, DbRoutines.GetStringMethodTypes.StringType)
                If entExistMtg.EMTGCRITN.HasValue Then _dbEngine.SetFieldValue(_emtgCritN, entExistMtg.EMTGCRITN.Value)
            End If
            ' Unlock runs even when the lock did not succeed, and its code becomes the return
            ' value.
            _retCode = _dbEngine.UnlockTheRecord(_existMtg)
        End If
        CloseDatabase()

        UpdateRecord = _retCode
    End Function

    ''' <summary>
    ''' Adds each entity as a new record under the upper-cased file number, with the same error
    ''' skipping as UpdateRecord. The result is the code from the last record processed; with an
    ''' empty list nothing is added and whatever _retCode already held is returned.
    ''' </summary>
    Public Function AddNewRecords(existMtgs As List(Of ccLink.EXISTMTG), fileNo As String) As Short
        On Error Resume Next
        OpenDatabase()
        fileNo = fileNo.ToUpper
        Dim identity As Integer
        For Each entExistMtg In existMtgs
            ' Each record gets a new identity one past the last EMTGIDENT tag value, read again
            ' before every add; e.g. a last value of "41" gives 42. The entity's own EMTGIDENT is
            ' not used.
            identity = Val(_dbEngine.GetLastTagValue(_existMtg, "EMTGIDENT")) + 1
            ' When the add cannot start, this entity's fields are not written and the loop goes on
            ' to the next entity.
            _retCode = _dbEngine.AddRecordStart(_existMtg)

            If _retCode = DbRoutines.RetCode.Success Then
                _dbEngine.SetFieldValue(_emtgFileNo, fileNo)
                If entExistMtg.EMTGPROPID.HasValue Then _dbEngine.SetFieldValue(_emtgPropId, Convert.ToInt32(entExistMtg.EMTGPROPID.Value))
                _dbEngine.SetFieldValue(_emtgIdent, identity)
                _dbEngine.SetFieldValue(_mtgeName, entExistMtg.MTGENAME, DbRoutines.GetStringMethodTypes.MemoType)
                _dbEngine.SetFieldValue(_mtgeStreet, entExistMtg.MTGESTREET, DbRoutines.GetStringMethodTypes.StringType)
                _dbEngine.SetFieldValue(_mtgeCity, entExistMtg.MTGECITY, DbRoutines.GetStringMethodTypes.StringType)
                _dbEngine.SetFieldValue(_mtgeState, entExistMtg.MTGESTATE, DbRoutines.GetStringMethodTypes.StringType)
                _dbEngine.SetFieldValue(_mtgeZip, entExistMtg.MTGEZIP, DbRoutines.GetStringMethodTypes.StringType)
                _dbEngine.SetFieldValue(_mtgrName, entExistMtg.MTGRNAME, DbRoutines.GetStringMethodTypes.MemoType)
                _dbEngine.SetFieldValue(_mtgrStreet, entExistMtg.MTGRSTREET, DbRoutines.GetStringMethodTypes.StringType)
                _dbEngine.SetFieldValue(_mtgrCity, entExistMtg.MTGRCITY, DbRoutines.GetStringMethodTypes.StringType)
                _dbEngine.SetFieldValue(_mtgrState, entExistMtg.MTGRSTATE, DbRoutines.GetStringMethodTypes.StringType)
                _dbEngine.SetFieldValue(_mtgrZip, entExistMtg.MTGRZIP, DbRoutines.GetStringMethodTypes.StringType)
                If entExistMtg.MTGDATE.HasValue Then _dbEngine.SetFieldValue(_mtgDate, entExistMtg.MTGDATE.Value.ToString("MM/dd/yyyy"), DbRoutines.GetStringMethodTypes.DateType)
                If entExistMtg.MTGRECDATE.HasValue Then _dbEngine.SetFieldValue(_mtgRecDate, entExistMtg.MTGRECDATE.Value.ToString("MM/dd/yyyy"), DbRoutines.GetStringMethodTypes.DateType)
                If entExistMtg.MTGAMOUNT.HasValue Then _dbEngine.SetFieldValue(_mtgAmount, Convert.ToDouble(entExistMtg.MTGAMOUNT.Value))
                _dbEngine.SetFieldValue(_mtgBookNo, entExistMtg.MTGBOOKNO, DbRoutines.GetStringMethodTypes.StringType)
                _dbEngine.SetFieldValue(_mtgPageNo, entExistMtg.MTGPAGENO, DbRoutines.GetStringMethodTypes.StringType)
                _dbEngine.SetFieldValue(_mtgAcctNo, entExistMtg.MTGACCTNO, DbRoutines.GetStringMethodTypes.StringType)
                If entExistMtg.MTGOPENEND.HasValue Then
                    If entExistMtg.MTGOPENEND.Value Then
                        _dbEngine.SetFieldValue(_mtgOpenEnd, "T", DbRoutines.GetStringMethodTypes.StringType)
                    Else
                        _dbEngine.SetFieldValue(_mtgOpenEnd, "F", DbRoutines.GetStringMethodTypes.StringType)
                    End If
                End If
                _dbEngine.SetFieldValue(_mtgAssign, entExistMtg.MTGASSIGN, DbRoutines.GetStringMethodTypes.MemoType)
                _dbEngine.SetFieldValue(_mtgOther, entExistMtg.MTGOTHER, DbRoutines.GetStringMethodTypes.MemoType)
                _dbEngine.SetFieldValue(_mtgSat, entExistMtg.MTGSAT, DbRoutines.GetStringMethodTypes.StringType)
                If entExistMtg.EMTGCRITN.HasValue Then _dbEngine.SetFieldValue(_emtgCritN, entExistMtg.EMTGCRITN.Value)
                ' Its code replaces _retCode, so only the outcome for the last entity is returned.
                _retCode = _dbEngine.AddRecordFinish(_existMtg)
            End If
        Next
        CloseDatabase()

        AddNewRecords = _retCode
    End Function

    ''' <summary>
    ''' A failed open closes every table on the engine only when this class made it, so a caller's
    ''' shared engine keeps its tables. Field pointers are set only after a successful open.
    ''' </summary>
    Private Function OpenDatabase() As Boolean
        ' The file name is appended directly to _dataPath, so the path must already end with a
        ' separator.
        _existMtg = _dbEngine.OpenDatabase(_dataPath & "EXISTMTG.DBF")
        If _existMtg = 0 Then
            If _ownsEngine Then _dbEngine.CloseDatabasesAll()
            OpenDatabase = False
        Else
            ' Pointers are read only here, for the handle just returned.
            Set_Field_Pointers()
            OpenDatabase = True
        End If
    End Function

    Private Sub CloseDatabase()
        ' The check means that after a failed open, when the handle is 0, no engine close is
        ' called.
        If _existMtg <> 0 Then _dbEngine.CloseDatabase(_existMtg)
        _existMtg = 0
    End Sub

    ''' <summary>
    ''' Case-insensitive test: "t" or "T" gives True, any other text gives False.
    ''' </summary>
    Private Function ConvertToBoolean(value As String) As Boolean
        If value.ToUpper = "T" Then
            ConvertToBoolean = True
        Else
            ConvertToBoolean = False
        End If
    End Function

    ''' <summary>
    ''' Integer form: 0 gives False, any other value, e.g. -1 or 1, gives True.
    ''' </summary>
    Private Function ConvertToBoolean(value As Integer) As Boolean
        If value = 0 Then
            ConvertToBoolean = False
        Else
            ConvertToBoolean = True
        End If
    End Function

End Class
