' Gives record-level access to the CCMASTER.DBF table through the _dbEngine wrapper: it adds,
' updates, fetches, deletes, searches, locks and unlocks records keyed by file number. Each public
' method follows the same path. It opens the table, which also loads the field pointers. It then
' selects an index tag and positions with SeekDatabase or FindDatabase. It reads or writes through
' Get_Field_Values and Set_Field_Values, and closes the table again, mostly from a Finally block.
' The open handle lives in the shared _ccMaster field, so nested or overlapping calls on one
' instance would share and reset the same handle. File numbers are upper-cased before they are
' searched or written.
Imports CALMENO.DAL.EDMX
Imports CALMENO.DAL.EDMX.Models

Imports System.IO
Imports System.Windows.Forms

Partial Public Class CcMasterDAL

    'Private members    

    'Field pointers...

    Public Function AddRecord(ByVal entData As CCMasterExt, ByVal fileNo As String) As Boolean

        ' Returns True only when AddRecordStart returns 0 and AddRecordFinish reports Success. If
        ' the table cannot be opened or the add is refused, the result is False. Engine exceptions
        ' are rethrown after the Finally block closes the table.
        Dim retVal As Boolean = False
        Dim existingData As CCMasterExt = Nothing

        Try

            fileNo = fileNo.ToUpper()

            If (OpenDatabase()) Then

                'Make sure that Blank record is not there...
                _dbEngine.SelectTag(_ccMaster, "FILENO")
                ' Looks up the blank record stored under the all-zeros file number. When it is
                ' found, its values become the template for the new record, so any column not
                ' overwritten below keeps the template's value.
                _retCode = _dbEngine.SeekDatabase(_ccMaster, _fileNo, "00000000000000")
                If (_retCode = DbRoutines.RetCode.Success) Then existingData = Get_Field_Values()
                ' With no blank record, the caller's own object is written as is, so every column
                ' comes from entData.
                If (existingData Is Nothing) Then
                    existingData = entData
                Else
                    'Modify Value...
                    existingData.FILENO = fileNo.ToUpper()
                    ' Only the columns listed here are copied from entData. A CCMasterExt property
                    ' missing from this list keeps whatever the blank record held.
                    existingData.CLOSEDATE = entData.CLOSEDATE
                    existingData.REFINANCE = entData.REFINANCE
                    existingData.LOANAMOUNT = entData.LOANAMOUNT
                    existingData.SALESPRICE = entData.SALESPRICE
                    existingData.CLOSETYPE = entData.CLOSETYPE
                    existingData.AGNTFILENO = entData.AGNTFILENO
                    existingData.BNAMES = entData.BNAMES
                    existingData.BNAMESAKA = entData.BNAMESAKA
                    existingData.BNAMESJOIN = entData.BNAMESJOIN
                    existingData.SNAMES = entData.SNAMES
                    existingData.SNAMESAKA = entData.SNAMESAKA
                    existingData.SNAMESJOIN = entData.SNAMESJOIN
                    existingData.LENDNAME = entData.LENDNAME
                    existingData.LENDSTRET1 = entData.LENDSTRET1
                    existingData.LENDCITY = entData.LENDCITY
                    existingData.LENDSTATE = entData.LENDSTATE
                    existingData.LENDZIP = entData.LENDZIP
                    existingData.LENDCONTCT = entData.LENDCONTCT
                    existingData.LENDEMAIL = entData.LENDEMAIL
                    existingData.LENDPHONE1 = entData.LENDPHONE1
                    existingData.RLT1NAME = entData.RLT1NAME
                    existingData.RLT1STRET1 = entData.RLT1STRET1
                    existingData.RLT1CITY = entData.RLT1CITY
                    existingData.RLT1STATE = entData.RLT1STATE
                    existingData.RLT1ZIP = entData.RLT1ZIP
                    existingData.RLT1CONTCT = entData.RLT1CONTCT
                    existingData.RLT1EMAIL = entData.RLT1EMAIL
                    existingData.RLT1PHONE1 = entData.RLT1PHONE1
                    existingData.RLT2NAME = entData.RLT2NAME
                    existingData.RLT2STRET1 = entData.RLT2STRET1
                    existingData.RLT2CITY = entData.RLT2CITY
                    existingData.RLT2STATE = entData.RLT2STATE
                    existingData.RLT2ZIP = entData.RLT2ZIP
                    existingData.RLT2CONTCT = entData.RLT2CONTCT
                    existingData.RLT2EMAIL = entData.RLT2EMAIL
                    existingData.RLT2PHONE1 = entData.RLT2PHONE1
                    existingData.FLIPCASH = entData.FLIPCASH
                End If

                'Add New Record
                If (_dbEngine.AddRecordStart(_ccMaster) = 0) Then
                    Set_Field_Values(existingData, fileNo)
                    _retCode = _dbEngine.AddRecordFinish(_ccMaster)
                    ' retVal becomes True only when AddRecordFinish returns Success. Otherwise the
                    ' method returns False without raising an error.
                    If (_retCode = DbRoutines.RetCode.Success) Then retVal = True
                End If

            End If

            Return retVal

        Catch ex As Exception
            Throw
        Finally
            ' _ccMaster is a numeric handle converted to Boolean here, so CloseDatabase runs for
            ' any nonzero handle and is skipped when OpenDatabase left it at 0. The Finally block
            ' runs after both the Return and the rethrow.
            If (_ccMaster) Then CloseDatabase()
        End Try

    End Function

    ''' <summary>
    ''' Seeks the exact upper-cased file number on the FILENO tag and returns whatever the engine's
    ''' DeleteRecord reports. A missing record or an unopened table yields False.
    ''' </summary>
    Public Function DeleteRecord(ByVal fileNo As String) As Boolean

        Dim retVal As Boolean = False

        Try

            fileNo = fileNo.ToUpper()

            If (OpenDatabase()) Then

                _dbEngine.SelectTag(_ccMaster, "FILENO")
                _retCode = _dbEngine.SeekDatabase(_ccMaster, _fileNo, fileNo)

                If (_retCode = DbRoutines.RetCode.Success) Then

                    'Delete the Record...
                    retVal = _dbEngine.DeleteRecord(_ccMaster)

                End If
            End If

            Return retVal

        Catch ex As Exception
            Throw
        Finally
            If (_ccMaster) Then CloseDatabase()
        End Try

    End Function

    ''' <summary>
    ''' Returns the record's values for an exact FILENO match. It returns Nothing when the table
    ''' cannot be opened or no record matches.
    ''' </summary>
    Public Function GetRecord(ByVal fileNo As String) As CCMasterExt

        Dim retVal As CCMasterExt = Nothing

        Try

            fileNo = fileNo.ToUpper()

            If (OpenDatabase()) Then

                _dbEngine.SelectTag(_ccMaster, "FILENO")
                _retCode = _dbEngine.SeekDatabase(_ccMaster, _fileNo, fileNo)

                If (_retCode = DbRoutines.RetCode.Success) Then
                    'return object
                    retVal = Get_Field_Values()
                End If
            End If

            Return retVal

        Catch ex As Exception
            Throw
        Finally
            If (_ccMaster) Then CloseDatabase()
        End Try

    End Function

    ''' <summary>
    ''' Gathers records matching one status-plus-user key across four index tags, in this order:
    ''' operator, closer prep, closer officer, order taken by. The first pass adds every hit. Later
    ''' passes add a record only if no collected record has the same FILENO, so a file found under
    ''' both the operator and closer-prep tags appears once. The result is an empty list, never
    ''' Nothing, when nothing matches.
    ''' </summary>
    Public Function GetRecordsByFileStatusAndUser(ByVal fileStatus As String, ByVal user As String) As List(Of CCMasterExt)

        Dim retVal As New List(Of CCMasterExt)
        Dim value As CCMasterExt

        Try

            If (OpenDatabase()) Then

                Dim userSearch As String

                'Search by fileStatus = [H,U,P] and User = [Operator]
                userSearch = _dbEngine.PadSearch(_sitleOpe, user)

                _dbEngine.SelectTag(_ccMaster, "FSTITLOPER")
                ' The key is the status followed by the padded user; for example, status "h" with
                ' user "JS" becomes "H" plus the padded "JS". FindDatabase positions on the first
                ' match, and FindDatabaseNext continues with the same key until it stops returning
                ' Success.
                _retCode = _dbEngine.FindDatabase(_ccMaster, fileStatus.ToUpper() & userSearch)

                Do While _retCode = DbRoutines.RetCode.Success

                    value = Get_Field_Values()
                    If value IsNot Nothing Then retVal.Add(value)
                    _retCode = _dbEngine.FindDatabaseNext(_ccMaster, fileStatus.ToUpper() & userSearch)

                Loop

                'Search by fileStatus = [H,U,P] and User = [CloserPrep]
                _dbEngine.SelectTag(_ccMaster, "FSCLOSPREP")
                _retCode = _dbEngine.FindDatabase(_ccMaster, fileStatus.ToUpper() & userSearch)
                Do While _retCode = DbRoutines.RetCode.Success
                    Dim val As CCMasterExt = Get_Field_Values()
                    If val IsNot Nothing Then
                        ' A linear scan of the records already collected keeps FILENO values
                        ' unique across tags. The cost grows with the result size times the number
                        ' of matches.
                        Dim count As Integer = retVal.Where(Function(x) x.FILENO = val.FILENO).Count
                        If count = 0 Then retVal.Add(val)
                    End If
                    _retCode = _dbEngine.FindDatabaseNext(_ccMaster, fileStatus.ToUpper() & userSearch)
                Loop

                'Search by fileStatus = [H,U,P] and User = [CloserOfficer]
                _dbEngine.SelectTag(_ccMaster, "FSCLOSOFCR")
                _retCode = _dbEngine.FindDatabase(_ccMaster, fileStatus.ToUpper() & userSearch)
                Do While _retCode = DbRoutines.RetCode.Success
                    Dim val As CCMasterExt = Get_Field_Values()
                    If val IsNot Nothing Then
                        Dim count As Integer = retVal.Where(Function(x) x.FILENO = val.FILENO).Count
                        If count = 0 Then retVal.Add(val)
                    End If
                    _retCode = _dbEngine.FindDatabaseNext(_ccMaster, fileStatus.ToUpper() & userSearch)
                Loop

                'Search by fileStatus = [H,U,P] and User = [OrderTakenBy]
                _dbEngine.SelectTag(_ccMaster, "FSORDTAKBY")
                _retCode = _dbEngine.FindDatabase(_ccMaster, fileStatus.ToUpper() & userSearch)
                Do While _retCode = DbRoutines.RetCode.Success
                    Dim val As CCMasterExt = Get_Field_Values()
                    If val IsNot Nothing Then
                        Dim count As Integer = retVal.Where(Function(x) x.FILENO = val.FILENO).Count
                        If count = 0 Then retVal.Add(val)
                    End If
                    _retCode = _dbEngine.FindDatabaseNext(_ccMaster, fileStatus.ToUpper() & userSearch)
                Loop

            End If

            Return retVal

        Catch ex As Exception
            Throw
        Finally
            If (_ccMaster) Then CloseDatabase()
        End Try

    End Function

    ''' <summary>
    ''' Unlike GetRecordsByFileStatusAndUser, this returns Nothing rather than an empty list when no
    ''' record matches, so callers must check for Nothing. The list is created on the first
    ''' non-Nothing record.
    ''' </summary>
    Public Function GetRecordPartial(ByVal fileNo As String) As List(Of CCMasterExt)

        Dim retVal As List(Of CCMasterExt) = Nothing
        Dim value As CCMasterExt

        Try

            fileNo = fileNo.ToUpper()

            If (OpenDatabase()) Then

                _dbEngine.SelectTag(_ccMaster, "FILENO")
                ' Uses FindDatabase rather than SeekDatabase. It passes the same key to
                ' FindDatabaseNext to walk every record the engine treats as a match for it.
                _retCode = _dbEngine.FindDatabase(_ccMaster, fileNo)

                Do While _retCode = DbRoutines.RetCode.Success

                    value = Get_Field_Values()
                    If value IsNot Nothing Then
                        If retVal Is Nothing Then retVal = New List(Of CCMasterExt)
                        retVal.Add(value)
                    End If
                    _retCode = _dbEngine.FindDatabaseNext(_ccMaster, fileNo)

                Loop

            End If

            Return retVal

        Catch ex As Exception
            Throw
        Finally
            If (_ccMaster) Then CloseDatabase()
        End Try

    End Function

    ''' <summary>
    ''' Reports the first role in which Code appears, checking the customer, searcher and lender
    ''' tags in that order. Msg is assigned only on a hit; otherwise it keeps the value the caller
    ''' passed in.
    ''' </summary>
    Public Sub CheckCustCodeLendCodeSearchCode(Code As String, ByRef Msg As String)
        Dim FileNo As String = String.Empty
        Try
            If (OpenDatabase()) Then
                _dbEngine.SelectTag(_ccMaster, "CUSTCODE")
                _retCode = _dbEngine.FindDatabase(_ccMaster, Code)
                If _retCode = DbRoutines.RetCode.Success Then
                    ' Reads the file number of the record just found, through the _fileNo field
                    ' pointer.
                    FileNo = _dbEngine.GetFieldValue_String(Me._fileNo)
                    Msg = Code & " is the Customer for File Number " + FileNo + " ."
                    ' Exit Sub inside Try still runs the Finally block, so the table is closed on
                    ' this path as well.
                    Exit Sub
                End If
                _dbEngine.SelectTag(_ccMaster, "SRCHCODE")
                _retCode = _dbEngine.FindDatabase(_ccMaster, Code)
                If _retCode = DbRoutines.RetCode.Success Then
                    FileNo = _dbEngine.GetFieldValue_String(Me._fileNo)
                    Msg = Code & " is the Searcher for File Number " + FileNo + " ."
                    Exit Sub
                End If
                _dbEngine.SelectTag(_ccMaster, "LENDCODE")
                _retCode = _dbEngine.FindDatabase(_ccMaster, Code)
                If _retCode = DbRoutines.RetCode.Success Then
                    FileNo = _dbEngine.GetFieldValue_String(Me._fileNo)
                    Msg = Code & " is the Lender for File Number " + FileNo + " ."
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If (_ccMaster) Then
                CloseDatabase()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the record exists and LockTheRecord returns 0. For any other lock result
    ''' it calls UnlockTheRecord and returns False. A missing record or an unopened table also
    ''' yields False.
    ''' </summary>
    Public Function IsRecordLocked(ByVal fileNo As String) As Boolean
        'This method will check whether a record is locked or not.

        Dim retVal As Boolean = False

        fileNo = fileNo.ToUpper()

        If (OpenDatabase()) Then

            _dbEngine.SelectTag(_ccMaster, "FILENO")
            _retCode = _dbEngine.SeekDatabase(_ccMaster, _fileNo, fileNo)

            If (_retCode = DbRoutines.RetCode.Success) Then

                If _dbEngine.LockTheRecord(_ccMaster) = 0 Then
                    retVal = True
                Else
                    _retCode = _dbEngine.UnlockTheRecord(_ccMaster)
                    retVal = False
                End If

            End If

            CloseDatabase()

        End If

        Return retVal

    End Function

    ''' <summary>
    ''' Seeks the record, and when LockTheRecord's result evaluates as True it unlocks at once
    ''' without calling Set_Field_Values, so no caller data is written. True is returned only on
    ''' that path.
    ''' </summary>
    Public Function UnlockWithoutSaving(ByVal fileno As String) As Boolean

        Dim retVal As Boolean = False

        fileno = fileno.ToUpper()

        If OpenDatabase() Then

            _dbEngine.SelectTag(_ccMaster, "FILENO")
            _retCode = _dbEngine.SeekDatabase(_ccMaster, _fileNo, fileno)

            ' AndAlso short-circuits, so LockTheRecord is attempted only after a successful seek.
            If _retCode = DbRoutines.RetCode.Success AndAlso _dbEngine.LockTheRecord(_ccMaster) Then
                _retCode = _dbEngine.UnlockTheRecord(_ccMaster)
                retVal = True
            End If

            CloseDatabase()

        End If

        Return retVal

    End Function

    ''' <summary>
    ''' Edits the record in place when its file number exists. Otherwise it falls through to the
    ''' same blank-template add path as AddRecord. In the edit path, success is judged by
    ''' UnlockTheRecord's return code after the fields are written.
    ''' </summary>
    Public Function UpdateRecord(ByVal entData As CCMasterExt, ByVal fileNo As String) As Boolean

        Dim retVal As Boolean = False
        Dim existingData As CCMasterExt = Nothing

        Try
            fileNo = fileNo.ToUpper()

            If (OpenDatabase()) Then

                _dbEngine.SelectTag(_ccMaster, "FILENO")
                _retCode = _dbEngine.SeekDatabase(_ccMaster, _fileNo, fileNo.ToUpper())
                If (_retCode = DbRoutines.RetCode.Success) Then
                    'Edit Existing Record
                    If (_dbEngine.LockTheRecord(_ccMaster)) Then

                        ' Fields are written while the record is locked, and the lock is released
                        ' straight after.
                        Set_Field_Values(entData, fileNo.ToUpper())
                        _retCode = _dbEngine.UnlockTheRecord(_ccMaster)
                        If (_retCode = DbRoutines.RetCode.Success) Then retVal = True

                    End If
                Else

                    'Make sure that Blank record is not there...
                    _retCode = _dbEngine.SeekDatabase(_ccMaster, _fileNo, "00000000000000")
                    ' After the key seek fails, the FILENO tag is still selected, so this seek
                    ' finds the blank record. The template and copy rules then match AddRecord.
                    If (_retCode = DbRoutines.RetCode.Success) Then existingData = Get_Field_Values()
                    If (existingData Is Nothing) Then
                        existingData = entData
                    Else
                        'Modify Value...
                        existingData.FILENO = fileNo.ToUpper()
                        existingData.CLOSEDATE = entData.CLOSEDATE
                        existingData.REFINANCE = entData.REFINANCE
                        existingData.LOANAMOUNT = entData.LOANAMOUNT
                        existingData.SALESPRICE = entData.SALESPRICE
                        existingData.CLOSETYPE = entData.CLOSETYPE
                        existingData.AGNTFILENO = entData.AGNTFILENO
                        existingData.BNAMES = entData.BNAMES
                        existingData.BNAMESAKA = entData.BNAMESAKA
                        existingData.BNAMESJOIN = entData.BNAMESJOIN
                        existingData.SNAMES = entData.SNAMES
                        existingData.SNAMESAKA = entData.SNAMESAKA
                        existingData.SNAMESJOIN = entData.SNAMESJOIN
                        existingData.LENDNAME = entData.LENDNAME
                        existingData.LENDSTRET1 = entData.LENDSTRET1
                        existingData.LENDCITY = entData.LENDCITY
                        existingData.LENDSTATE = entData.LENDSTATE
                        existingData.LENDZIP = entData.LENDZIP
                        existingData.LENDCONTCT = entData.LENDCONTCT
                        existingData.LENDEMAIL = entData.LENDEMAIL
                        existingData.LENDPHONE1 = entData.LENDPHONE1
                        existingData.RLT1NAME = entData.RLT1NAME
                        existingData.RLT1STRET1 = entData.RLT1STRET1
                        existingData.RLT1CITY = entData.RLT1CITY
                        existingData.RLT1STATE = entData.RLT1STATE
                        existingData.RLT1ZIP = entData.RLT1ZIP
                        existingData.RLT1CONTCT = entData.RLT1CONTCT
                        existingData.RLT1EMAIL = entData.RLT1EMAIL
                        existingData.RLT1PHONE1 = entData.RLT1PHONE1
                        existingData.RLT2NAME = entData.RLT2NAME
                        existingData.RLT2STRET1 = entData.RLT2STRET1
                        existingData.RLT2CITY = entData.RLT2CITY
                        existingData.RLT2STATE = entData.RLT2STATE
                        existingData.RLT2ZIP = entData.RLT2ZIP
                        existingData.RLT2CONTCT = entData.RLT2CONTCT
                        existingData.RLT2EMAIL = entData.RLT2EMAIL
                        existingData.RLT2PHONE1 = entData.RLT2PHONE1
                        existingData.FLIPCASH = entData.FLIPCASH
                    End If

                    'Add New Record
                    If (_dbEngine.AddRecordStart(_ccMaster) = 0) Then
                        Set_Field_Values(existingData, fileNo)
                        _retCode = _dbEngine.AddRecordFinish(_ccMaster)
                        If (_retCode = DbRoutines.RetCode.Success) Then retVal = True
                    End If

                End If
            End If

            Return retVal

        Catch ex As Exception
            Throw
        Finally
            If (_ccMaster) Then CloseDatabase()
        End Try

    End Function

    Public Function LockRecord(ByVal fileNo As String) As Boolean

        Dim retVal As Boolean = False

        fileNo = fileNo.ToUpper()

        Try

            If (OpenDatabase()) Then

                _dbEngine.SelectTag(_ccMaster, "FILENO")
                _retCode = _dbEngine.SeekDatabase(_ccMaster, _fileNo, fileNo)

                If (_retCode = DbRoutines.RetCode.Success) Then

                    If _dbEngine.LockTheRecord(_ccMaster) = True Then retVal = True

                End If

            End If

        Catch ex As Exception

        Finally

            ' Uses a "> 0" test rather than Boolean conversion. A handle of 0 means the table was
            ' never opened or is already closed.
            If (_ccMaster > 0) Then CloseDatabase()

        End Try

        Return retVal

    End Function

    'Note: Method use to fetch the character count of a field in a particular table
    Public Sub GetFieldProperties(ByVal propertyName As String, ByRef fieldType As String, ByRef fieldLength As Integer, ByRef fieldDecimals As Integer)
        ' Only "prevfileno", in any letter case, is handled; for other names the ByRef outputs
        ' keep the caller's values. The table is opened first so that Set_Field_Pointers has
        ' loaded _prevFileNo.
        If (OpenDatabase()) Then
            Select Case propertyName.ToLower()
                Case "prevfileno"
                    _dbEngine.GetFieldPropertiesByPointer(_prevFileNo, fieldType, fieldLength, fieldDecimals)
                Case Else
            End Select
            CloseDatabase()
        End If
    End Sub

    'Private method...
    Private Function OpenDatabase() As Boolean

        ' _dataPath is joined directly to the file name, so it must already end with a path
        ' separator.
        _ccMaster = _dbEngine.OpenDatabase(_dataPath & "CCMASTER.DBF")

        ' A return of 0 from the engine signals that the open failed. Any other value is kept in
        ' _ccMaster as the handle for every later call until CloseDatabase.
        If (_ccMaster = 0) Then

            Return False

        Else

            'Set Field Pointers...
            Set_Field_Pointers()
            ' Field pointers are reloaded on every open, because the methods above read and write
            ' fields right after opening.
            Return True

        End If

    End Function

    Private Sub CloseDatabase()

        If (_ccMaster) Then
            _dbEngine.CloseDatabase(_ccMaster)
        End If

        ' Resetting to 0 makes the Finally checks and later calls treat the table as closed, even
        ' when it was never opened.
        _ccMaster = 0 'False

    End Sub

    Private Function ConvertToBoolean(ByVal value As String) As Boolean

        ' Only "T", in either case, maps to True; any other text, such as "F" or "Y", gives False.
        If value.ToUpper() = "T" Then
            Return True
        Else
            Return False
        End If

    End Function

    Private Function ConvertToBoolean(ByVal value As Integer) As Boolean

        ' Zero is False, and every other value, including negatives, is True.
        If value = 0 Then
            Return False
        Else
            Return True
        End If

    End Function

End Class
