' Reads and writes rows of the BSCORP.DBF table through a DbRoutines engine and maps each row to a
' BSCORP entity. Every public operation first calls OpenDatabase, which stores the table handle in
' _bsCorp and looks up the field pointers by name, then closes the table in its Finally block, so
' no handle stays open between calls. Rows are found through the CORPFILENO tag using a key made
' of the padded file number, the upper-cased flag and the padded order. A shorter front part of
' that key returns every row for a file number, or for a file number and flag. The handle, the
' pointers and the last return code live in fields, so calls on one instance must not overlap.
Imports welteTix.ccLink.Data
Imports welteTix.ccLink
Imports dalreZa

Imports System.Net.Mail
Imports MailBee
Imports MailBee.Html
Imports MailBee.ImapMail
Imports MailBee.Pop3Mail
Imports MailBee.Security
Imports MailBee.SmtpMail
Imports MailBee.Mime

Imports System.IO

Imports IxmeFen.Tables        ' used to reference db tables

''' <summary>
''' Holds no rows itself; its fields carry only the engine, the open table handle and the field
''' pointers for the call in progress.
''' </summary>
Public Class BsCorpDAL
    ''' <summary>
    ''' The engine is either passed in by the caller or created by the constructor, and all table
    ''' access goes through it.
    ''' </summary>
    Dim _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle returned by the engine's OpenDatabase. Zero means the table is not open, and
    ''' the Finally blocks and CloseDatabase test for zero before closing.
    ''' </summary>
    Dim _bsCorp As Integer = 0
    ''' <summary>
    ''' This prefix is joined straight onto BSCORP.DBF with no separator added, so it must end with
    ''' a path separator; for example, data\ gives data\BSCORP.DBF.
    ''' </summary>
    Dim _dataPath As String = String.Empty
    ''' <summary>
    ''' Return code of the most recent engine call, compared against DbRoutines.RetCode.Success;
    ''' every operation overwrites it.
    ''' </summary>
    Dim _retCode As Short = 0
    ''' <summary>
    ''' True only when the constructor created the engine itself. OpenDatabase uses it to decide
    ''' whether it may close every table on the engine.
    ''' </summary>
    Dim _ownsEngine As Boolean = False
    '
    Dim _corpFileNo As Integer = 0        '   1000 C CORPFILENO"
    ''' <summary>
    ''' These fields, together with _corpFileNo, hold the pointers that Set_Field_Pointers fetches
    ''' by field name on each open. They stay zero until the first successful open and are
    ''' meaningful only while that handle is open.
    ''' </summary>
    Dim _corpFlag As Integer = 0        '   1001 C CORPFLAG"
    Dim _corpOrder As Integer = 0      '   1002 N CORPORDER"
    Dim _corpName As Integer = 0        '   1003 M CORPNAME"
    Dim _corpState As Integer = 0        '   1004 C CORPSTATE"
    Dim _corpSign1 As Integer = 0        '   1005 C CORPSIGN1"
    Dim _corpTitle1 As Integer = 0        '   1006 C CORPTITLE1"
    Dim _corpSubNm1 As Integer = 0        '   1007 C CORPSUBNM1"
    Dim _corpSign2 As Integer = 0        '   1008 C CORPSIGN2"
    Dim _corpTitle2 As Integer = 0        '   1009 C CORPTITLE2"
    Dim _corpSubNm2 As Integer = 0        '   1010 C CORPSUBNM2"
    Dim _corpSign3 As Integer = 0        '   1011 C CORPSIGN3"
    Dim _corpTitle3 As Integer = 0        '   1012 C CORPTITLE3"
    Dim _corpSubNm3 As Integer = 0        '   1013 C CORPSUBNM3"
    ' ==================================================================================================
    '   constructor
    ' ==================================================================================================
    Public Sub New(ByVal dataPath As String, dbEngine As DbRoutines)
        ' ==================================================================================================
        '   dbEngine     - database engine from calling program
        '   dataPath     - path to connection strings
        ' ==================================================================================================
        _dataPath = dataPath

        ' When no engine is supplied, the class builds its own and records that it owns it, which
        ' lets a failed open close all of that engine's tables.
        If dbEngine Is Nothing Then
            _dbEngine = New DbRoutines
            _ownsEngine = True
        Else
            ' A caller's engine is used as given and is never closed as a whole by this class;
            ' only the BSCORP handle that this class opened is closed.
            _dbEngine = dbEngine
        End If

    End Sub
    ' ==================================================================================================
    '   Initialize_Field_Values()
    ' ==================================================================================================
    Public Function Initialize_Field_Values() As BSCORP
        ' Blank entity with every string set to String.Empty and CORPORDER set to 0 instead of
        ' being left without a value, so reading CORPORDER.Value from it does not throw.
        ' Get_Field_Values starts from this entity.
        Dim returnValue As New BSCORP With {
            .CORPFILENO = String.Empty,
            .CORPFLAG = String.Empty,
            .CORPORDER = 0,
            .CORPNAME = String.Empty,
            .CORPSTATE = String.Empty,
            .CORPSIGN1 = String.Empty,
            .CORPTITLE1 = String.Empty,
            .CORPSUBNM1 = String.Empty,
            .CORPSIGN2 = String.Empty,
            .CORPTITLE2 = String.Empty,
            .CORPSUBNM2 = String.Empty,
            .CORPSIGN3 = String.Empty,
            .CORPTITLE3 = String.Empty,
            .CORPSUBNM3 = String.Empty
        }
        Return returnValue
    End Function
    ' ==================================================================================================
    '   Set_Field_Pointers
    ' ==================================================================================================
    Private Sub Set_Field_Pointers()

        ' Pointers are looked up by name against the handle just opened, so they must be fetched
        ' again after every open. If a lookup throws, the exception goes up to the caller. Because
        ' OpenDatabase has already set _bsCorp by then, the calling method's Finally block still
        ' closes the table.
        Try
            _corpFileNo = _dbEngine.GetFieldPointer(_bsCorp, "CORPFILENO")          '   1000 C CORPFILENO"
            _corpFlag = _dbEngine.GetFieldPointer(_bsCorp, "CORPFLAG")          '   1001 C CORPFLAG"
            _corpOrder = _dbEngine.GetFieldPointer(_bsCorp, "CORPORDER")          '   1002 N CORPORDER"
            _corpName = _dbEngine.GetFieldPointer(_bsCorp, "CORPNAME")          '   1003 M CORPNAME"
            _corpState = _dbEngine.GetFieldPointer(_bsCorp, "CORPSTATE")          '   1004 C CORPSTATE"
            _corpSign1 = _dbEngine.GetFieldPointer(_bsCorp, "CORPSIGN1")          '   1005 C CORPSIGN1"
            _corpTitle1 = _dbEngine.GetFieldPointer(_bsCorp, "CORPTITLE1")          '   1006 C CORPTITLE1"
            _corpSubNm1 = _dbEngine.GetFieldPointer(_bsCorp, "CORPSUBNM1")          '   1007 C CORPSUBNM1"
            _corpSign2 = _dbEngine.GetFieldPointer(_bsCorp, "CORPSIGN2")          '   1008 C CORPSIGN2"
            _corpTitle2 = _dbEngine.GetFieldPointer(_bsCorp, "CORPTITLE2")          '   1009 C CORPTITLE2"
            _corpSubNm2 = _dbEngine.GetFieldPointer(_bsCorp, "CORPSUBNM2")          '   1010 C CORPSUBNM2"
            _corpSign3 = _dbEngine.GetFieldPointer(_bsCorp, "CORPSIGN3")          '   1011 C CORPSIGN3"
            _corpTitle3 = _dbEngine.GetFieldPointer(_bsCorp, "CORPTITLE3")          '   1012 C CORPTITLE3"
            _corpSubNm3 = _dbEngine.GetFieldPointer(_bsCorp, "CORPSUBNM3")          '   1013 C CORPSUBNM3"
        Catch ex As Exception
            '
            '   throw an error which can be caught by the calling program
            '
            Throw
        End Try

    End Sub
    ' ==================================================================================================
    '   Get_Field_Values()
    ' ==================================================================================================
    Private Function Get_Field_Values() As BSCORP
        ' Reads the row the engine is currently positioned on, so it is valid only right after
        ' FindDatabase or FindDatabaseNext returned Success. Each field uses the getter that
        ' matches its type: the integer getter for CORPORDER and the memo getter for CORPNAME.
        Dim returnValue As BSCORP = Initialize_Field_Values()
        Try
            '   1000 C CORPFILENO"
            returnValue.CORPFILENO = _dbEngine.GetFieldValue_String(_corpFileNo)
            '   1001 C CORPFLAG"
            returnValue.CORPFLAG = _dbEngine.GetFieldValue_String(_corpFlag)
            '   1002 N CORPORDER"
            returnValue.CORPORDER = _dbEngine.GetFieldValue_Integer(_corpOrder)
            '   1003 M CORPNAME"
            returnValue.CORPNAME = _dbEngine.GetFieldValue_Memo(_corpName)
            '   1004 C CORPSTATE"
            returnValue.CORPSTATE = _dbEngine.GetFieldValue_String(_corpState)
            '   1005 C CORPSIGN1"
            returnValue.CORPSIGN1 = _dbEngine.GetFieldValue_String(_corpSign1)
            '   1006 C CORPTITLE1"
            returnValue.CORPTITLE1 = _dbEngine.GetFieldValue_String(_corpTitle1)
            '   1007 C CORPSUBNM1"
            returnValue.CORPSUBNM1 = _dbEngine.GetFieldValue_String(_corpSubNm1)
            '   1008 C CORPSIGN2"
            returnValue.CORPSIGN2 = _dbEngine.GetFieldValue_String(_corpSign2)
            '   1009 C CORPTITLE2"
            returnValue.CORPTITLE2 = _dbEngine.GetFieldValue_String(_corpTitle2)
            '   1010 C CORPSUBNM2"
            returnValue.CORPSUBNM2 = _dbEngine.GetFieldValue_String(_corpSubNm2)
            '   1011 C CORPSIGN3"
            returnValue.CORPSIGN3 = _dbEngine.GetFieldValue_String(_corpSign3)
            '   1012 C CORPTITLE3"
            returnValue.CORPTITLE3 = _dbEngine.GetFieldValue_String(_corpTitle3)
            '   1013 C CORPSUBNM3"
            returnValue.CORPSUBNM3 = _dbEngine.GetFieldValue_String(_corpSubNm3)
        Catch ex As Exception
            '
            '   throw an error which can be caught by the calling program
            '
            Throw
        End Try

        Return returnValue

    End Function
    ' ==================================================================================================
    '   Set_Field_Values()
    ' ==================================================================================================
    Private Sub Set_Field_Values(entItem As BSCORP, fileNo As String)

        ' Writes into whatever row the engine currently holds. Callers invoke it only between
        ' AddRecordStart and AddRecordFinish, or after LockTheRecord and before UnlockTheRecord.
        Try
            With entItem
                '
                '   1000 C CORPFILENO"
                '
                fileNo = fileNo.ToUpper()
                ' The file number comes from the fileNo parameter, not from entItem.CORPFILENO. An
                ' empty value leaves the field unwritten, so updating an existing row with an
                ' empty fileNo keeps its stored file number. A Nothing fileNo throws at the
                ' ToUpper call just above.
                If fileNo <> String.Empty Then
                    _dbEngine.SetFieldValue(_corpFileNo, fileNo.ToUpper, DbRoutines.GetStringMethodTypes.StringType)
                End If
                '
                '   1001 C CORPFLAG"
                '
                _dbEngine.SetFieldValue(_corpFlag, .CORPFLAG, DbRoutines.GetStringMethodTypes.StringType)
                '
                '   1002 N CORPORDER"
                '
                If .CORPORDER.HasValue Then
                    ' Reached only when the nullable CORPORDER has a value; otherwise the order
                    ' field is not written and keeps whatever the row already holds.
                    _dbEngine.SetFieldValue(_corpOrder, .CORPORDER.Value)
                End If
                '
                '   1003 M CORPNAME"
                '
                _dbEngine.SetFieldValue(_corpName, .CORPNAME, DbRoutines.GetStringMethodTypes.MemoType)
                '
                '   1004 C CORPSTATE"
                '
                _dbEngine.SetFieldValue(_corpState, .CORPSTATE, DbRoutines.GetStringMethodTypes.StringType)
                '
                '   1005 C CORPSIGN1"
                '
                _dbEngine.SetFieldValue(_corpSign1, .CORPSIGN1, DbRoutines.GetStringMethodTypes.StringType)
                '
                '   1006 C CORPTITLE1"
                '
                _dbEngine.SetFieldValue(_corpTitle1, .CORPTITLE1, DbRoutines.GetStringMethodTypes.StringType)
                '
                '   1007 C CORPSUBNM1"
                '
                _dbEngine.SetFieldValue(_corpSubNm1, .CORPSUBNM1, DbRoutines.GetStringMethodTypes.StringType)
                '
                '   1008 C CORPSIGN2"
                '
                _dbEngine.SetFieldValue(_corpSign2, .CORPSIGN2, DbRoutines.GetStringMethodTypes.StringType)
                '
                '   1009 C CORPTITLE2"
                '
                _dbEngine.SetFieldValue(_corpTitle2, .CORPTITLE2, DbRoutines.GetStringMethodTypes.StringType)
                '
                '   1010 C CORPSUBNM2"
                '
                _dbEngine.SetFieldValue(_corpSubNm2, .CORPSUBNM2, DbRoutines.GetStringMethodTypes.StringType)
                '
                '   1011 C CORPSIGN3"
                '
                _dbEngine.SetFieldValue(_corpSign3, .CORPSIGN3, DbRoutines.GetStringMethodTypes.StringType)
                '
                '   1012 C CORPTITLE3"
                '
                _dbEngine.SetFieldValue(_corpTitle3, .CORPTITLE3, DbRoutines.GetStringMethodTypes.StringType)
                '
                '   1013 C CORPSUBNM3"
                '
                _dbEngine.SetFieldValue(_corpSubNm3, .CORPSUBNM3, DbRoutines.GetStringMethodTypes.StringType)
                '
            End With
        Catch ex As Exception
            ' A failure stops the writes at that field and passes the exception to the caller,
            ' whose Finally block closes the table.
            Throw
        End Try
    End Sub
    ' ==================================================================================================
    '   AddRecord()
    ' ==================================================================================================
    Public Function AddRecord(entItem As BSCORP, fileNo As String) As Boolean

        ' Stays False whenever the open, AddRecordStart or AddRecordFinish does not succeed; only
        ' the full sequence returns True.
        AddRecord = False
        '
        '   Add Record
        '
        Try
            ' A Nothing fileNo throws here, before the table is opened, so there is nothing to
            ' close.
            fileNo = fileNo.ToUpper()
            '
            '   open database
            '
            If OpenDatabase() = True Then
                '
                '   insert the record
                '
                _retCode = _dbEngine.AddRecordStart(_bsCorp)
                ' Fields can be set only after AddRecordStart succeeds; AddRecordFinish then
                ' stores the new row.
                If _retCode = DbRoutines.RetCode.Success Then
                    '
                    '   set field values
                    '
                    Set_Field_Values(entItem, fileNo.ToUpper)
                    '
                    '   complete record insertion
                    '
                    _retCode = _dbEngine.AddRecordFinish(_bsCorp)
                    If _retCode = DbRoutines.RetCode.Success Then
                        Return True
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            ' _bsCorp is zero when the open failed, so only a table that was actually opened gets
            ' closed, whether the method succeeded, failed or threw.
            If _bsCorp <> 0 Then
                CloseDatabase()
            End If
        End Try

    End Function
    ' ==================================================================================================
    '   AddRecord()
    ' ==================================================================================================
    Public Function AddRecord(entItems As List(Of BSCORP), fileNo As String) As Boolean
        '
        '   Add list of records for the given fileNo
        '
        AddRecord = False

        Try
            fileNo = fileNo.ToUpper()
            '
            '   open database
            '
            If OpenDatabase() = True Then
                ' Every entity is written under the same fileNo, and each gets its own
                ' start-and-finish pair on the one open handle. A failed item is skipped and the
                ' loop continues, so True means at least one row was added, not that all were. An
                ' empty list opens and closes the table and returns False.
                For Each entItem As BSCORP In entItems
                    '
                    '   insert the record
                    '
                    _retCode = _dbEngine.AddRecordStart(_bsCorp)
                    If _retCode = DbRoutines.RetCode.Success Then
                        '
                        '   set field values
                        '
                        Set_Field_Values(entItem, fileNo.ToUpper)
                        '
                        '   complete record insertion
                        '
                        _retCode = _dbEngine.AddRecordFinish(_bsCorp)
                        If _retCode = DbRoutines.RetCode.Success Then
                            AddRecord = True
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            Throw
        Finally
            If _bsCorp <> 0 Then
                CloseDatabase()
            End If
        End Try

    End Function
    ' ==================================================================================================
    '   DeleteRecord() - 
    '       
    ' ==================================================================================================
    Public Function DeleteRecord(fileNo As String, flag As String, order As Integer) As Boolean
        '   if successful returns true
        DeleteRecord = False
        Dim searchValue As String
        '
        '   Delete Record
        '
        Try
            '
            '   open database
            '
            If OpenDatabase() = True Then
                ' Here the file number is upper-cased only after the open succeeds, so a Nothing
                ' fileNo throws while the table is open, and the Finally block closes it.
                fileNo = fileNo.ToUpper()
                '
                '   set index
                '
                _dbEngine.SelectTag(_bsCorp, "CORPFILENO")
                '
                '   do the find
                '
                searchValue = _dbEngine.PadSearch(_corpFileNo, fileNo) _
                        + flag.ToUpper().Trim() _
                        + _dbEngine.PadSearch(_corpOrder, order)
                '
                _retCode = _dbEngine.FindDatabase(_bsCorp, searchValue)
                ' The key has all three parts, so the find targets the single row for that file
                ' number, flag and order. For example, fileNo ab1, flag " r " and order 2 give
                ' PadSearch of AB1, then R, then PadSearch of 2.
                If _retCode = DbRoutines.RetCode.Success Then
                    '
                    '   delete the record
                    '
                    If _dbEngine.LockTheRecord(_bsCorp) Then
                        ' The row must be locked before it is deleted. True is reported once the
                        ' lock is held and the delete has been issued; False is reported when the
                        ' row is not found or cannot be locked.
                        _dbEngine.DeleteRecord(_bsCorp)
                        '
                        '   successful delete
                        '
                        DeleteRecord = True
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _bsCorp <> 0 Then
                CloseDatabase()
            End If
        End Try

    End Function
    ' ==================================================================================================
    '   GetRecord(key) - return entity for given key
    ' ==================================================================================================
    Public Function GetRecord(fileNo As String) As List(Of BSCORP)

        ' Starts empty, so a failed open or a file number with no rows returns an empty list
        ' rather than Nothing.
        Dim returnValue As New List(Of BSCORP)

        Try
            '
            '   open database
            '
            If OpenDatabase() = True Then
                fileNo = fileNo.ToUpper()
                '
                '   set index
                '
                _dbEngine.SelectTag(_bsCorp, "CORPFILENO")
                '
                '   define the search string
                '
                Dim searchValue As String = _dbEngine.PadSearch(_corpFileNo, fileNo)
                '
                _retCode = _dbEngine.FindDatabase(_bsCorp, searchValue)
                '
                '   loop through associated records
                '
                While _retCode = DbRoutines.RetCode.Success
                    ' The key holds only the padded file number, so each pass reads one more row
                    ' that matches that part of the key, as positioned by the last find.
                    Dim entItem As BSCORP = Get_Field_Values()
                    If entItem IsNot Nothing Then
                        '
                        '   add to collection
                        '
                        returnValue.Add(entItem)
                    End If
                    ' Advancing with the same key makes the loop end as soon as the engine reports
                    ' anything other than Success.
                    _retCode = _dbEngine.FindDatabaseNext(_bsCorp, searchValue)
                End While
            End If
        Catch ex As Exception
            Throw
        Finally
            If _bsCorp <> 0 Then
                CloseDatabase()
            End If
        End Try

        Return returnValue
    End Function
    ' ==================================================================================================
    ' GetRecord()
    ' ==================================================================================================
    Public Function GetRecord(fileNo As String, flag As String) As List(Of BSCORP)

        ' Returns an empty list when the open fails or nothing matches.
        Dim returnValue As New List(Of BSCORP)

        Try
            fileNo = fileNo.ToUpper()
            '
            '   open database
            '
            If OpenDatabase() = True Then
                '
                '   set index
                '
                _dbEngine.SelectTag(_bsCorp, "CORPFILENO")
                '
                '   define the search string
                '
                Dim searchValue As String = _dbEngine.PadSearch(_corpFileNo, fileNo) _
                        + flag.ToUpper().Trim()
                '
                _retCode = _dbEngine.FindDatabase(_bsCorp, searchValue)
                '
                '   loop through associated records
                '
                While _retCode = DbRoutines.RetCode.Success
                    ' The key is the padded file number followed by the upper-cased, trimmed flag.
                    ' The order is left open, so every order under that flag is returned.
                    Dim entItem As BSCORP = Get_Field_Values()
                    If entItem IsNot Nothing Then
                        '
                        '   add collection
                        '
                        returnValue.Add(entItem)
                    End If
                    _retCode = _dbEngine.FindDatabaseNext(_bsCorp, searchValue)
                End While
            End If
        Catch ex As Exception
            Throw
        Finally
            If _bsCorp <> 0 Then
                CloseDatabase()
            End If
        End Try

        Return returnValue
    End Function
    ' ==================================================================================================
    ' GetRecord()
    ' ==================================================================================================
    Public Function GetRecord(fileNo As String, flag As String, order As Integer) As BSCORP

        ' Stays Nothing when the open fails or no row has the exact key, so callers must test for
        ' Nothing.
        Dim returnValue As BSCORP = Nothing
        Dim searchValue As String

        Try
            fileNo = fileNo.ToUpper()
            '
            '   open database
            '
            If OpenDatabase() = True Then
                '
                '   set index
                '
                _dbEngine.SelectTag(_bsCorp, "CORPFILENO")
                '
                '   define the search string
                '
                searchValue = _dbEngine.PadSearch(_corpFileNo, fileNo) _
                        + flag.ToUpper().Trim() _
                        + _dbEngine.PadSearch(_corpOrder, order)
                '
                _retCode = _dbEngine.FindDatabase(_bsCorp, searchValue)
                ' Only one row is read, because the full key identifies a single file number, flag
                ' and order.
                If _retCode = DbRoutines.RetCode.Success Then
                    returnValue = Get_Field_Values()
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _bsCorp <> 0 Then
                CloseDatabase()
            End If
        End Try

        Return returnValue

    End Function
    ' ==================================================================================================
    '   update_record()
    ' ==================================================================================================
    Public Function UpdateRecord(entItem As BSCORP, fileNo As String) As Boolean

        Dim searchValue As String
        ' True only when the row was either added through a full start-and-finish, or found,
        ' locked, written and unlocked; every other outcome returns False.
        UpdateRecord = False

        Try
            fileNo = fileNo.ToUpper()
            If OpenDatabase() = True Then
                ' Selecting the CORPFILENO tag before the find makes FindDatabase search on the
                ' combined key built below.
                _dbEngine.SelectTag(_bsCorp, "CORPFILENO")
                ' The key takes the flag and order from the entity, while the stored file number
                ' comes from fileNo. CORPORDER.Value throws InvalidOperationException when the
                ' order has no value, and a Nothing CORPFLAG throws at ToUpper; in either case the
                ' Finally block still closes the table.
                searchValue = _dbEngine.PadSearch(_corpFileNo, fileNo.ToUpper()) _
                    + entItem.CORPFLAG.ToUpper().Trim() _
                    + _dbEngine.PadSearch(_corpOrder, entItem.CORPORDER.Value)
                _retCode = _dbEngine.FindDatabase(_bsCorp, searchValue)
                '
                '   if not found, add it
                '
                If _retCode <> DbRoutines.RetCode.Success Then
                    '
                    '   insert the record
                    '
                    _retCode = _dbEngine.AddRecordStart(_bsCorp)
                    ' Any find result other than Success, not only a missing key, leads to
                    ' inserting the entity as a new row.
                    If _retCode = DbRoutines.RetCode.Success Then
                        '
                        '   set field values
                        '
                        Set_Field_Values(entItem, fileNo)
                        '
                        '   complete record insertion
                        '
                        _retCode = _dbEngine.AddRecordFinish(_bsCorp)
                        If _retCode = DbRoutines.RetCode.Success Then
                            Return True
                        End If
                    End If
                Else
                    ' An existing row is overwritten in place only when it can be locked; if the
                    ' lock fails, nothing is written and False is returned.
                    If _dbEngine.LockTheRecord(_bsCorp) Then
                        '
                        '   set field values
                        '
                        Set_Field_Values(entItem, fileNo)
                        '
                        '   unlock the record
                        '
                        _retCode = _dbEngine.UnlockTheRecord(_bsCorp)
                        ' The result depends on the unlock, since the field writes above return no
                        ' code.
                        If _retCode = DbRoutines.RetCode.Success Then
                            Return True
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _bsCorp <> 0 Then
                CloseDatabase()
            End If
        End Try

    End Function
    ''' <summary>
    ''' Applies the single-entity update to each item under one open table: rows that match an
    ''' entity's key are overwritten, the rest are inserted, and all are written under the same
    ''' fileNo.
    ''' </summary>
    Public Function UpdateRecord(entItems As List(Of BSCORP), fileNo As String) As Boolean
        '
        '   Update list of corporate catagories for the given fileNo. Add those that aren't currently in the file
        '
        Dim searchValue As String
        UpdateRecord = False

        Try
            fileNo = fileNo.ToUpper()
            If OpenDatabase() = True Then
                ' The tag is selected once for the whole loop, since every find uses the same
                ' index.
                _dbEngine.SelectTag(_bsCorp, "CORPFILENO")
                For Each entItem As BSCORP In entItems
                    ' An entity with no CORPORDER value or a Nothing CORPFLAG throws here and
                    ' stops the loop, while the entities before it stay written.
                    searchValue = _dbEngine.PadSearch(_corpFileNo, fileNo.ToUpper()) _
                        + entItem.CORPFLAG.ToUpper().Trim() _
                        + _dbEngine.PadSearch(_corpOrder, entItem.CORPORDER.Value)
                    _retCode = _dbEngine.FindDatabase(_bsCorp, searchValue)
                    '
                    '   if not found, add it
                    '
                    If _retCode <> DbRoutines.RetCode.Success Then
                        '
                        '   insert the record
                        '
                        _retCode = _dbEngine.AddRecordStart(_bsCorp)
                        If _retCode = DbRoutines.RetCode.Success Then
                            '
                            '   set field values
                            '
                            Set_Field_Values(entItem, fileNo)
                            '
                            '   complete record insertion
                            '
                            _retCode = _dbEngine.AddRecordFinish(_bsCorp)
                            If _retCode = DbRoutines.RetCode.Success Then
                                ' True means at least one entity was added or updated; later
                                ' failures do not clear it, and an empty list returns False.
                                UpdateRecord = True
                            End If
                        End If
                    Else
                        If _dbEngine.LockTheRecord(_bsCorp) Then
                            '
                            '   set field values
                            '
                            Set_Field_Values(entItem, fileNo)
                            '
                            '   unlock the record
                            '
                            _retCode = _dbEngine.UnlockTheRecord(_bsCorp)
                            If _retCode = DbRoutines.RetCode.Success Then
                                UpdateRecord = True
                            End If
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            Throw
        Finally
            If _bsCorp <> 0 Then
                CloseDatabase()
            End If
        End Try

    End Function
    ' ==================================================================================================
    ' OpenDatabase()
    ' ==================================================================================================
    Private Function OpenDatabase() As Boolean
        '
        '   open database
        '
        _bsCorp = _dbEngine.OpenDatabase(_dataPath & "BSCORP.DBF")
        ' Zero means the open failed. CloseDatabasesAll acts on the whole engine, so it is called
        ' only when this class made the engine, never on a caller's shared instance.
        If _bsCorp = 0 Then
            If _ownsEngine Then _dbEngine.CloseDatabasesAll()
            Return False
        Else
            ' Pointers are refreshed on every successful open because they belong to the handle
            ' just returned; until they are, Get_Field_Values and Set_Field_Values cannot be used.
            Set_Field_Pointers()
            Return True
        End If

    End Function
    ' ==================================================================================================
    ' CloseDatabase
    ' ==================================================================================================
    Private Sub CloseDatabase()
        If _bsCorp <> 0 Then
            _dbEngine.CloseDatabase(_bsCorp)
        End If
        ' Resetting to zero marks the table as closed, so a second call does nothing and the
        ' Finally checks in the public methods skip the close.
        _bsCorp = 0
    End Sub
End Class
