Imports System.IO
Imports welteTix

''' <summary>
''' Each public call opens TsData.DBF, creating it if missing, and closes it in Finally. _tsData is
''' non-zero only while a call is running.
''' </summary>
Public Class TsDataDAL
#Region "CLASS LEVEL VARIABLES"

    Private _dbEngine As DbRoutines = Nothing

    'Local Variables used to initialize file and field pointers and contain return values.
    Private _tsData As Integer = 0

    ''' <summary>
    ''' Must end with a directory separator, since file names are appended to it without one.
    ''' </summary>
    Private _dataPath As String = String.Empty
    Private _retCode As Short = 0

    ''' <summary>
    ''' These hold field positions, not data. They are valid only after Set_Field_Pointers has run
    ''' on an open table.
    ''' </summary>
    Private _tsDataId As Integer = 0
    Private _tsActId As Integer = 0
    Private _tsFileNo As Integer = 0
    Private _tsReferenc As Integer = 0
    Private _tsUserId As Integer = 0
    Private _tsStartDat As Integer = 0
    Private _tsStartTim As Integer = -1
    Private _tsEndDate As Integer = 0
    Private _tsEndTime As Integer = -1
    Private _tsElapsed As Integer = 0

#End Region

#Region "CLASS METHODS"


    ''' <summary>
    ''' When an engine is passed, it is shared with its other users. When Nothing is passed, this
    ''' object creates its own engine.
    ''' </summary>
    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        MyBase.New()

        _dataPath = dataPath
        'Set the Database Engine to the passed Engine object, or create a new one
        If dbEngine Is Nothing Then
            _dbEngine = New DbRoutines
        Else
            _dbEngine = dbEngine
        End If
    End Sub
    ''' <summary>
    ''' Ids and times default to -1, so a new entry counts as unset until it is saved.
    ''' </summary>
    Public Function Initialize_Field_Values() As TsData
        '------------------------------------------------------------------------------
        '--- The purpose of this method is to initialize the field value ----
        '--- variables within the data class.
        '------------------------------------------------------------------------------
        Return New TsData With {
            .tsDataId = -1,
            .tsActId = -1,
            .tsFileNo = String.Empty,
            .tsReferenc = String.Empty,
            .tsUserId = -1,
            .tsStartDat = String.Empty,
            .tsStartTim = -1,
            .tsEndDate = String.Empty,
            .tsEndTime = -1,
            .tsElapsed = 0
                }
    End Function
    Public Sub Set_Field_Pointers()
        '------------------------------------------------------------------------------
        '--- The purpose of this method is to set the field pointer variables to the ----
        '--- to the field position of each. Code the return values from each field to the ----
        '--- the field pointer variables to the field positions.
        '------------------------------------------------------------------------------

        'Set the field pointers to the field position.
        _tsDataId = _dbEngine.GetFieldPointer(_tsData, "TSDATAID")
        ' A zero pointer for the key field resets the engine before the other fields are looked
        ' up.
        If _tsDataId = 0 Then _dbEngine.ResetCodebase()
        _tsActId = _dbEngine.GetFieldPointer(_tsData, "TSACTID")
        _tsFileNo = _dbEngine.GetFieldPointer(_tsData, "TSFILENO")
        _tsReferenc = _dbEngine.GetFieldPointer(_tsData, "TSREFERENC")
        _tsUserId = _dbEngine.GetFieldPointer(_tsData, "TSUSERID")
        _tsStartDat = _dbEngine.GetFieldPointer(_tsData, "TSSTARTDAT")
        _tsStartTim = _dbEngine.GetFieldPointer(_tsData, "TSSTARTTIM")
        _tsEndDate = _dbEngine.GetFieldPointer(_tsData, "TSENDDATE")
        _tsEndTime = _dbEngine.GetFieldPointer(_tsData, "TSENDTIME")
        _tsElapsed = _dbEngine.GetFieldPointer(_tsData, "TSELAPSED")
    End Sub
    ''' <summary>
    ''' Returns Nothing when the table cannot be opened or the id is not found. Errors are rethrown
    ''' to the caller.
    ''' </summary>
    Public Function GetRecord(ByVal tsDataId As Integer) As TsData
        '------------------------------------------------------------------------------
        '--- The purpose of this method is to search the database and find the ----
        '--- record with the primary key value contained within the parameter. ----
        '--- If found, set the item record with the matching record. ----
        '--- Trap any errors in the error handling section.
        '------------------------------------------------------------------------------
        Dim entItem As TsData = Nothing
        Try
            '---Open / Create the databases
            If OpenDatabase() Then
                '--- Select the required tag and seek the record for the primary key ----
                _dbEngine.SelectTag(_tsData, "TSDATAID")
                _retCode = _dbEngine.SeekDatabase(_tsData, tsDataId)
                If _retCode = DbRetCode.Success Then
                    '--- Set field values
                    entItem = Get_Field_Values()
                End If
            End If
        Catch ex As Exception
            'Throw execption back to the Viewer/Calling object.
            Throw
        Finally
            '---Close the database, if opened
            If _tsData Then CloseDatabase()
        End Try
        '--- Return either an object instance or nothing.
        Return entItem
    End Function
    ''' <summary>
    ''' Errors are dropped, and the records read so far are returned.
    ''' </summary>
    Public Function GetRecord(ByVal fileNumber As String, ByVal operId As Integer, ByVal activityId As Integer, ByVal fromDate As String, ByVal toDate As String) As List(Of TsData)
        '------------------------------------------------------------------------------
        '--- The purpose of this method is to search the database and find the ----
        '--- records matching the file number, operator, activity and date range. ----
        '--- Trap any errors in the error handling section.
        '------------------------------------------------------------------------------
        Dim workList As New List(Of TsData)
        Try
            '---Open / Create the databases
            If OpenDatabase() Then
                '--- Select the required tag and build the filter for the query ----
                _dbEngine.SelectTag(_tsData, "TSSTARTDAT")
                Dim filterString As String = String.Empty
                Dim dateString As String = String.Empty
                Dim description As String = String.Empty

                If fileNumber <> String.Empty Then
                    ' Apostrophes are removed so the value cannot close the quoted literal in the
                    ' filter expression.
                    filterString &= "TSFILENO = '" & fileNumber.Replace("'", String.Empty) & "' .AND. "
                End If

                ' A zero operator or activity id means no restriction on that field. An empty file
                ' number or date means the same for its field.
                If operId <> 0 Then
                    filterString &= "TSUSERID = " & operId & " .AND. "
                End If

                If activityId <> 0 Then
                    filterString &= "TSACTID = " & activityId & " .AND. "
                End If

                If fromDate <> String.Empty Then
                    ' Builds a YYYYMMDD key to compare with DTOS(TSSTARTDAT). The input must have
                    ' the year at positions 6-9, the month at 0-1 and the day at 3-4, as in
                    ' MM/DD/YYYY. A string shorter than ten characters throws here, before any
                    ' record is read, so the Catch returns an empty list.
                    Dim filterDate As String = String.Format("{0}{1}{2}", fromDate.Substring(6, 4) _
                                                                         , fromDate.Substring(0, 2) _
                                                                         , fromDate.Substring(3, 2))
                    filterString &= "DTOS(TSSTARTDAT) >= '" & filterDate & "' .AND. "
                End If

                If toDate <> String.Empty Then
                    Dim filterDate As String = String.Format("{0}{1}{2}", toDate.Substring(6, 4) _
                                                                         , toDate.Substring(0, 2) _
                                                                         , toDate.Substring(3, 2))
                    filterString &= "DTOS(TSSTARTDAT) <= '" & filterDate & "' .AND. "
                End If

                ' Every clause above ends in " .AND. ", so this term must stay last to complete
                ' the expression. With no criteria given, the filter matches every live record.
                filterString &= ".NOT. DELETED()"

                Dim relation As Integer = _dbEngine.RelationInitialize(_tsData)
                _dbEngine.RelationQuerySet(relation, filterString)
                Dim relationCode As Integer = _dbEngine.RelationTop(relation)
                While relationCode = 0
                    ' Each match becomes one list entry, read through the field pointers set by
                    ' OpenDatabase.
                    If Get_Field_Values() IsNot Nothing Then
                        workList.Add(Get_Field_Values())
                    End If
                    relationCode = _dbEngine.RelationSkip(relation, 1)
                End While


                ' The relation is released before the table is closed in Finally.
                relationCode = _dbEngine.RelationFree(relation, False)
            End If
        Catch ex As Exception
            'Ignore the error and return the records found so far.
        Finally
            '---Close the database, if opened
            If _tsData Then CloseDatabase()
        End Try
        '--- Return the list of records found.
        Return workList
    End Function
    Public Function GetRecord(ByVal tsFileNo As String) As List(Of TsData)
        '------------------------------------------------------------------------------
        '--- The purpose of this method is to search the database and find a ----
        '--- record with the passed file number.
        '--- Trap any errors in the error handling block.
        '------------------------------------------------------------------------------
        Dim workList As New List(Of TsData)
        Try
            '---Open / Create the databases
            If OpenDatabase() Then
                '--- Select the required tag and seek the records for the file number ----
                _dbEngine.SelectTag(_tsData, "TSFILENO")
                ' The TSFILENO tag is keyed on UPPER(TSFILENO). The loop reads matches one by one
                ' until SeekDatabaseNext returns non-zero.
                _retCode = _dbEngine.SeekDatabase(_tsData, _tsFileNo, tsFileNo)
                While _retCode = DbRetCode.Success
                    Dim entItem As TsData = (Get_Field_Values())
                    If entItem IsNot Nothing Then
                        workList.Add(entItem)
                    End If
                    _retCode = _dbEngine.SeekDatabaseNext(_tsData, _tsFileNo, tsFileNo)
                End While
            End If
        Catch ex As Exception
            'Ignore the error and return the records found so far.
        Finally
            '---Close the database, if opened
            If _tsData Then CloseDatabase()
        End Try
        '--- Return the list of records found.
        Return workList
    End Function
    ''' <summary>
    ''' Errors are dropped, and the records found so far are returned.
    ''' </summary>
    Public Function GetRecord_All(ByVal tsUserId As Integer) As List(Of TsData)
        '------------------------------------------------------------------------------
        '--- The purpose of this method is to search the database and find all records given matching 
        '--- User
        '--- If found, set the work list with the matching record(s).
        '--- Trap any errors in the error handling block.
        '------------------------------------------------------------------------------
        Dim workList As New List(Of TsData)
        Try
            '---Open / Create the databases
            If OpenDatabase() Then
                '--- Select the required tag and find the records for the user.---
                _dbEngine.SelectTag(_tsData, "TSUSERID")
                _retCode = _dbEngine.FindDatabase(_tsData, tsUserId)
                While _retCode = DbRetCode.Success
                    Dim entItem As TsData = (Get_Field_Values())
                    If entItem IsNot Nothing Then
                        workList.Add(entItem)
                    End If
                    _retCode = _dbEngine.FindDatabaseNext(_tsData, tsUserId)
                End While
            End If
        Catch ex As Exception
            'Ignore the error and return the records found so far.
        Finally
            '---Close the database, if opened
            If _tsData Then CloseDatabase()
        End Try
        '--- Return the list of records found.
        Return workList
    End Function

    Public Function Get_Field_Values_Current(ByVal tsUserId As Integer) As TsData
        '--- PURPOSE: Get the open record for the current user

        Dim entItem As TsData = Nothing
        Try
            '---Open the databases
            If OpenDatabase() Then
                ' This tag only holds open entries, so the first match is the user's current
                ' unfinished entry. It returns Nothing if none exists.
                _dbEngine.SelectTag(_tsData, "TSUSERIDOP")
                _retCode = _dbEngine.SeekDatabase(_tsData, _tsUserId, tsUserId.ToString)
                If _retCode = DbRetCode.Success Then
                    entItem = (Get_Field_Values())
                End If
            End If
        Catch ex As Exception
            'Ignore the error and return nothing.
        Finally
            '---Close the database, if opened
            If _tsData Then CloseDatabase()
        End Try

        Return entItem
    End Function

    Public Function Get_Field_Values() As TsData
        '--- PURPOSE: The purpose of this method is to capture the values contained within the database fields
        '--- for the current record set.

        'Load an instance of the related type object and place the field values within
        Dim entItem = Initialize_Field_Values()
        'Get the field values
        Try
            ' Any failure stops the remaining reads, and the error is dropped. Fields not reached
            ' keep the defaults from Initialize_Field_Values: -1 for ids and times, empty for
            ' strings, 0 for elapsed. The result is therefore never Nothing.
            entItem.tsDataId = _dbEngine.GetFieldValue_Integer(_tsDataId)
            entItem.tsActId = _dbEngine.GetFieldValue_Integer(_tsActId)
            entItem.tsFileNo = _dbEngine.GetFieldValue_String(_tsFileNo)
            entItem.tsReferenc = _dbEngine.GetFieldValue_String(_tsReferenc)
            entItem.tsUserId = _dbEngine.GetFieldValue_Integer(_tsUserId)
            entItem.tsStartDat = _dbEngine.GetFieldValue_Date(_tsStartDat)
            entItem.tsStartTim = _dbEngine.GetFieldValue_Integer(_tsStartTim)
            entItem.tsEndDate = _dbEngine.GetFieldValue_Date(_tsEndDate)
            entItem.tsEndTime = _dbEngine.GetFieldValue_Integer(_tsEndTime)
            entItem.tsElapsed = _dbEngine.GetFieldValue_Integer(_tsElapsed)
        Catch ex As Exception
        End Try
        Return entItem
    End Function
    Public Sub Set_Field_Values(ByVal entItem As TsData)
        '--- PURPOSE: The purpose of this method is to set the database fields with the values contained
        '--- within the instance variables.
        'Set the field values.
        Try
            With entItem
                ' Numeric fields are written as Double. Any failure skips the fields after it, and
                ' the error is passed on to the caller.
                _dbEngine.SetFieldValue(_tsDataId, CDbl(.tsDataId))
                _dbEngine.SetFieldValue(_tsActId, CDbl(.tsActId))
                _dbEngine.SetFieldValue(_tsFileNo, .tsFileNo, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_tsReferenc, .tsReferenc, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_tsUserId, CDbl(.tsUserId))
                _dbEngine.SetFieldValue(_tsStartDat, .tsStartDat, Enums.FieldType.Dates)
                _dbEngine.SetFieldValue(_tsStartTim, CDbl(.tsStartTim))
                _dbEngine.SetFieldValue(_tsEndDate, .tsEndDate, Enums.FieldType.Dates)
                _dbEngine.SetFieldValue(_tsEndTime, CDbl(.tsEndTime))
                _dbEngine.SetFieldValue(_tsElapsed, CDbl(.tsElapsed))
            End With
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Returns False when creation or opening fails. On True, the field pointers are set for the
    ''' open table.
    ''' </summary>
    Public Function OpenDatabase() As Boolean
        '------------------------------------------------------------------------------
        '--- The purpose of this method is to open / create the database and set the field pointers ----
        '--- on the database. This function will return TRUE if no errors were detected, ----
        '--- else it will return FALSE.                                                                    ----
        '------------------------------------------------------------------------------
        '---If the databases do not exist, then create them
        If Not File.Exists(String.Format("{0}TsData.DBF", _dataPath)) Then
            'The databases have not been created yet
            If CreateDatabase(_dataPath) = False Then
                Return False
            End If
        End If
        '---Open the databases
        _tsData = _dbEngine.OpenDatabase(String.Format("{0}TsData.DBF", _dataPath))
        ' A zero handle means the open failed. CloseDatabasesAll closes every table on this
        ' engine, including tables other objects opened on a shared engine.
        If _tsData = 0 Then
            _dbEngine.CloseDatabasesAll()
            Return False
        End If

        '---Set the field pointers
        Set_Field_Pointers()
        Return True
    End Function
    ''' <summary>
    ''' On Error Resume Next stays active through the field and tag setup. Success is judged only by
    ''' the engine error code after d4create.
    ''' </summary>
    Public Function CreateDatabase(ByVal dataPath As String) As Boolean
        '------------------------------------------------------------------------------
        '--- The purpose of this method is to create the database with the specified field values.                   ----
        '--- This function will return TRUE if no errors were detected, else it will return FALSE.       ----
        '------------------------------------------------------------------------------
        Dim dbfReturnCode As Integer = 0
        Dim fields As CodeBase.FIELD4INFO()
        Dim tags As CodeBase.TAG4INFO()
        ' The counters start at -1, so each increment followed by ReDim Preserve fills the next
        ' slot from index 0.
        Dim fieldCount As Integer = -1
        Dim tagCount As Integer = -1
        Dim errorString As String = Nothing

        'Create the databases.
        On Error Resume Next
        'Define the fields for the TsData database.
        fieldCount += 1
        ReDim Preserve fields(fieldCount)
        fields(fieldCount).fName = "TSDATAID"
        fields(fieldCount).ftype = "N"
        ' Numeric widths limit stored values. The id allows up to 10 digits, the activity, user
        ' and times up to 6, and elapsed up to 8.
        fields(fieldCount).flength = 10
        fields(fieldCount).fdecimals = 0
        fieldCount += 1
        ReDim Preserve fields(fieldCount)
        fields(fieldCount).fName = "TSACTID"
        fields(fieldCount).ftype = "N"
        fields(fieldCount).flength = 6
        fields(fieldCount).fdecimals = 0
        fieldCount += 1
        ReDim Preserve fields(fieldCount)
        fields(fieldCount).fName = "TSFILENO"
        fields(fieldCount).ftype = "C"
        fields(fieldCount).flength = 20
        fields(fieldCount).fdecimals = 0
        fieldCount += 1
        ReDim Preserve fields(fieldCount)
        fields(fieldCount).fName = "TSREFERENC"
        fields(fieldCount).ftype = "C"
        fields(fieldCount).flength = 50
        fields(fieldCount).fdecimals = 0
        fieldCount += 1
        ReDim Preserve fields(fieldCount)
        fields(fieldCount).fName = "TSUSERID"
        fields(fieldCount).ftype = "N"
        fields(fieldCount).flength = 6
        fields(fieldCount).fdecimals = 0
        fieldCount += 1
        ReDim Preserve fields(fieldCount)
        fields(fieldCount).fName = "TSSTARTDAT"
        fields(fieldCount).ftype = "D"
        fields(fieldCount).flength = 8
        fields(fieldCount).fdecimals = 0
        fieldCount += 1
        ReDim Preserve fields(fieldCount)
        fields(fieldCount).fName = "TSSTARTTIM"
        fields(fieldCount).ftype = "N"
        fields(fieldCount).flength = 6
        fields(fieldCount).fdecimals = 0
        fieldCount += 1
        ReDim Preserve fields(fieldCount)
        fields(fieldCount).fName = "TSENDDATE"
        fields(fieldCount).ftype = "D"
        fields(fieldCount).flength = 8
        fields(fieldCount).fdecimals = 0
        fieldCount += 1
        ReDim Preserve fields(fieldCount)
        fields(fieldCount).fName = "TSENDTIME"
        fields(fieldCount).ftype = "N"
        fields(fieldCount).flength = 6
        fields(fieldCount).fdecimals = 0
        fieldCount += 1
        ReDim Preserve fields(fieldCount)
        fields(fieldCount).fName = "TSELAPSED"
        fields(fieldCount).ftype = "N"
        fields(fieldCount).flength = 8
        fields(fieldCount).fdecimals = 0

        'Define the index tags for the TsData database.
        tagCount += 1
        ReDim Preserve tags(tagCount)
        tags(tagCount).name = "TSDATAID"
        tags(tagCount).expression = "TSDATAID"
        tags(tagCount).filter_Renamed = ".NOT. Deleted ()"
        tags(tagCount).unique = 20
        tags(tagCount).descending = 0
        tagCount += 1
        ReDim Preserve tags(tagCount)
        tags(tagCount).name = "TSACTID"
        tags(tagCount).expression = "TSACTID"
        tags(tagCount).filter_Renamed = ".NOT. Deleted ()"
        tags(tagCount).unique = 0
        tags(tagCount).descending = 0
        tagCount += 1
        ReDim Preserve tags(tagCount)
        tags(tagCount).name = "TSFILENO"
        ' This key is upper case, so file numbers that differ only in case share the same tag
        ' entries.
        tags(tagCount).expression = "UPPER (TSFILENO)"
        tags(tagCount).filter_Renamed = ".NOT. Deleted ()"
        tags(tagCount).unique = 0
        tags(tagCount).descending = 0
        tagCount += 1
        ReDim Preserve tags(tagCount)
        tags(tagCount).name = "TSUSERID"
        tags(tagCount).expression = "TSUSERID"
        tags(tagCount).filter_Renamed = ".NOT. Deleted ()"
        tags(tagCount).unique = 0
        tags(tagCount).descending = 0
        tagCount += 1
        ReDim Preserve tags(tagCount)
        tags(tagCount).name = "TSUSERIDOP"
        tags(tagCount).expression = "TSUSERID"
        ' DTOS of a blank date gives eight spaces, so this tag holds only live entries with no end
        ' date yet. Seeking a user on it finds that user's open entry.
        tags(tagCount).filter_Renamed = "DTOS(TSENDDATE) = '        ' .AND. .NOT. Deleted ()"
        tags(tagCount).unique = 0
        tags(tagCount).descending = 0
        tagCount += 1
        ReDim Preserve tags(tagCount)
        tags(tagCount).name = "TSSTARTDAT"
        tags(tagCount).expression = "TSSTARTDAT"
        tags(tagCount).filter_Renamed = ".NOT. Deleted ()"
        tags(tagCount).unique = 0
        tags(tagCount).descending = 0

        'Create the database
        dbfReturnCode = CodeBase.d4create(_dbEngine.Cb, String.Format("{0}TsData.DBF", dataPath), fields, tags)
        If CodeBase.code4errorCode(_dbEngine.Cb, -5) < 0 Then
            Dim errorBox As Integer = CodeBase.error4set(_dbEngine.Cb, 0)
            errorString = CodeBase.error4text(_dbEngine.Cb, errorBox) & Environment.NewLine & "Error Code: " & errorBox
            MsgBox("Error - TsData was not created." & Environment.NewLine & errorString, MsgBoxStyle.Critical, "DBFCreate_TSDATA")
            Return False
        End If
        '---close the database
        _retCode = _dbEngine.CloseDatabase(dbfReturnCode)
        Return True
    End Function

    ''' <summary>
    ''' Errors are rethrown. False means the open or the append failed.
    ''' </summary>
    Public Function AddRecord(ByVal entItem As TsData) As Boolean
        '------------------------------------------------------------------------------
        '--- The purpose of this method is to set up and add a new record to the database. ----
        '--- This function will return TRUE if no errors were detected, else it will return FALSE. ----
        '--- Accepts a TsData object that has the appropriate values set for each field in the record.
        '--- Returns True of False to indicate the success of the add operation.
        '--- Trap any errors in the error handling block.
        '------------------------------------------------------------------------------
        Dim rc As Boolean = False
        Try
            '---Open / Create the databases
            If OpenDatabase() Then
                '--- Calculate the next unique ID when the id is not set.
                If entItem.tsDataId <= 0 Then entItem.tsDataId = Val(_dbEngine.GetLastTagValue(_tsData, "TSDATAID")) + 1
                _retCode = _dbEngine.AddRecordStart(_tsData)
                If _retCode = DbRetCode.Success Then
                    '--- Set field values
                    Set_Field_Values(entItem)
                    _retCode = _dbEngine.AddRecordFinish(_tsData)
                    If _retCode = DbRetCode.Success Then
                        rc = True
                    End If
                End If
            End If
        Catch ex As Exception
            'Throw execption back to the Viewer/Calling object.
            Throw
        Finally
            '--close the database, if opened
            If _tsData Then CloseDatabase()
        End Try
        Return rc
    End Function
    ''' <summary>
    ''' Errors are dropped, and False is returned.
    ''' </summary>
    Public Function UpdateRecord(ByVal entItem As TsData) As Boolean
        '------------------------------------------------------------------------------
        '--- The purpose of this method is to search for the record and update the database ----
        '--- with the values contained within the object instance. ----
        '--- This function will return TRUE if no errors were detected, else it will return FALSE. ----
        '--- Trap any errors in the error handling section.
        '------------------------------------------------------------------------------
        Dim rc As Boolean = False
        Try
            '---Open the database
            If OpenDatabase() Then
                '--- Calculate the next unique ID when the id is not set.
                If entItem.tsDataId <= 0 Then entItem.tsDataId = Val(_dbEngine.GetLastTagValue(_tsData, "TSDATAID")) + 1
                _dbEngine.SelectTag(_tsData, "TSDATAID")
                _retCode = _dbEngine.SeekDatabase(_tsData, CDbl(entItem.tsDataId))
                ' When no record has this id, the entry is added instead. This makes UpdateRecord
                ' also usable for inserts.
                If _retCode <> DbRetCode.Success Then
                    '--- Add the new Data record
                    _retCode = _dbEngine.AddRecordStart(_tsData)
                    If _retCode = DbRetCode.Success Then
                        '--- Set field values
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.AddRecordFinish(_tsData)
                        If _retCode = DbRetCode.Success Then
                            rc = True
                        End If
                    End If
                Else
                    ' The record changes only when the lock is obtained. Otherwise the method
                    ' returns False and leaves the record as it was.
                    If _dbEngine.LockTheRecord(_tsData) = True Then
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.UnlockTheRecord(_tsData)
                        If _retCode = DbRetCode.Success Then
                            rc = True
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            'Ignore the error and return False.
        Finally
            '--close the database, if opened
            If _tsData Then CloseDatabase()
        End Try
        Return rc
    End Function
    ''' <summary>
    ''' Both paths must end with a directory separator. Any exception is shown in a message box and
    ''' returns False.
    ''' </summary>
    Public Function RebuildTsData(ByVal currentPath As String, tempPath As String) As Boolean
        '---------------------------------------------------------------------------------------------------
        '   The purpose of this function is to rebuild the TsData database, to ensure that all records
        '   properly installed.
        '---------------------------------------------------------------------------------------------------
        Dim rebuildFlag As Boolean = False
        Dim outputCurrentFile As Integer = 0
        Dim outputTempFile As Integer = 0
        Dim fieldPtr As Integer = 0
        Dim elapsedPtr As Integer = 0
        Dim keyValue As Integer = 0

        ' The temporary files are removed first so that CreateDatabase starts from an empty table.
        Try
            '---Delete the temporary database (DBF)
            If File.Exists(String.Format("{0}TsData.DBF", tempPath)) Then
                File.Delete(tempPath & "TsData.DBF")
            End If
            '---Delete the temporary database (cdx)
            If File.Exists(String.Format("{0}TsData.CDX", tempPath)) Then
                File.Delete(tempPath & "TsData.CDX")
            End If
            '---Delete the temporary database (fpt)
            If File.Exists(String.Format("{0}TsData.FPT", tempPath)) Then
                File.Delete(tempPath & "TsData.FPT")
            End If
            '---Create the temporary database
            If Not CreateDatabase(tempPath) Then
                Return False
            End If

            '---Copy the database before attempting to open the database exclusively
            If File.Exists(String.Format("{0}TsData.DBF", currentPath)) Then
                ' Backups go into a BACKUP folder under currentPath, and they are made before the
                ' exclusive open. If that folder is missing, File.Copy throws and the Catch
                ' returns False before the live table is touched.
                File.Copy(currentPath & "TsData.DBF", currentPath & "BACKUP\TsData.DBF", True)
            Else
                Return False
            End If
            If File.Exists(String.Format("{0}TsData.CDX", currentPath)) Then
                File.Copy(currentPath & "TsData.CDX", currentPath & "BACKUP\TsData.CDX", True)
            End If
            If File.Exists(String.Format("{0}TsData.FPT", currentPath)) Then
                File.Copy(currentPath & "TsData.FPT", currentPath & "BACKUP\TsData.FPT", True)
            End If

            '---Open the current database exclusively
            outputCurrentFile = _dbEngine.OpenDatabaseExclusive(String.Format("{0}TsData.DBF", currentPath))
            '---Make sure the output file was opened
            If outputCurrentFile = 0 Then
                Return False
            End If
            'When the TsDataId field does not exist, flag this and start number the records.
            Dim autoTsDataId As Boolean = False
            ' When the source table has no TSDATAID field, records get new ids 1, 2, 3 and so on,
            ' in the order they are read.
            If _dbEngine.GetFieldPointer(outputCurrentFile, "TSDATAID") <= 0 Then
                autoTsDataId = True
            End If
            '---Select the tag on the Current file before reading the records
            _dbEngine.SelectTag(outputCurrentFile, 0)
            '---Open the temporary database exclusively
            outputTempFile = _dbEngine.OpenDatabaseExclusive(String.Format("{0}TsData.DBF", tempPath))
            '---Make sure the output file was opened
            If outputTempFile = 0 Then
                '---close all databases
                _dbEngine.CloseDatabasesAll()
                Return False
            End If
            '---get the field pointer for the tsDataId field
            fieldPtr = 0
            fieldPtr = _dbEngine.GetFieldPointer(outputTempFile, "TSDATAID")
            '---make sure the field pointer is present
            If fieldPtr <= 0 Then
                '---close all databases
                _dbEngine.CloseDatabasesAll()
                Return False
            End If
            '---get the field pointer for the tsElapsed field
            elapsedPtr = 0
            elapsedPtr = _dbEngine.GetFieldPointer(outputTempFile, "TSELAPSED")
            '---make sure the field pointer is present
            If elapsedPtr <= 0 Then
                '---close all databases
                _dbEngine.CloseDatabasesAll()
                Return False
            End If
            keyValue = 0
            '---read the first record in the current database
            _retCode = _dbEngine.TopDatabase(outputCurrentFile)
            While _retCode = DbRetCode.Success
                '-- Is the record deleted?

                If Not _dbEngine.IsRecordDeleted(outputCurrentFile) Then
                    '---set up to add the record to the output file
                    _retCode = _dbEngine.AddRecordStart(outputTempFile)

                    '---move all the fields from the current file to the output file
                    _dbEngine.MoveAllDatabaseFields(outputCurrentFile, outputTempFile)

                    '---set the elapsed value when it is empty
                    If _dbEngine.GetFieldValue_Integer(elapsedPtr) = 0 Then
                        _dbEngine.SetFieldValue(elapsedPtr, 1)
                    End If
                    If autoTsDataId Then
                        keyValue += 1
                        _dbEngine.SetFieldValue(fieldPtr, keyValue)
                    End If

                    '---add the record to the output file
                    _retCode = _dbEngine.AddRecordFinish(outputTempFile)
                End If

                '---read the next record from the current databse
                _retCode = _dbEngine.SkipDatabase(outputCurrentFile, 1)
            End While

            '---close all databases
            _dbEngine.CloseDatabasesAll()

            'Copy the new database(s) to the live directory
            '---Copy the temporary database (DBF)
            If File.Exists(String.Format("{0}TsData.DBF", tempPath)) Then
                ' The rebuilt files replace the live ones, and existing files are overwritten.
                File.Copy(tempPath & "TsData.DBF", currentPath & "TsData.DBF", True)
            End If
            '---Copy the temporary database (cdx)
            If File.Exists(String.Format("{0}TsData.CDX", tempPath)) Then
                File.Copy(tempPath & "TsData.CDX", currentPath & "TsData.CDX", True)
            End If
            '---Copy the temporary database (fpt)
            If File.Exists(String.Format("{0}TsData.FPT", tempPath)) Then
                File.Copy(tempPath & "TsData.FPT", currentPath & "TsData.FPT", True)
            End If

            rebuildFlag = True
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            Return False
        End Try
        Return rebuildFlag
    End Function
    ''' <summary>
    ''' Returns True once the record is locked and deleted. Errors are rethrown.
    ''' </summary>
    Public Function DeleteRecord(ByVal id As Long) As Boolean
        '------------------------------------------------------------------------------
        '--- The purpose of this function is to find the record requested and delete it. ----
        '--- This function will return TRUE if no errors were detected, else it will return FALSE. ----
        '--- Trap any errors in the error handling block.
        '------------------------------------------------------------------------------
        Dim retCode As Boolean = False
        Try
            '---Open the database
            If OpenDatabase() Then
                _dbEngine.SelectTag(_tsData, "TSDATAID")
                _retCode = _dbEngine.SeekDatabase(_tsData, CDbl(id))
                If _retCode = DbRetCode.Success Then
                    '--- Lock and Delete the record
                    If _dbEngine.LockTheRecord(_tsData) = True Then
                        ' The record leaves every tag, since each tag filters on .NOT. Deleted().
                        ' RebuildTsData later drops it from the table.
                        _dbEngine.DeleteRecord(_tsData)
                        retCode = True
                    End If
                End If
            End If
        Catch ex As Exception
            'Throw execption back to the Viewer/Calling object.
            Throw
        Finally
            '---Close the database, if opened
            If _tsData Then CloseDatabase()
        End Try
        Return retCode
    End Function
    Private Sub CloseDatabase()
        '------------------------------------------------------------------------------
        '--- The purpose of this method is to close the databases to ensure a clean ----
        '--- environment for the calling object. ----
        '------------------------------------------------------------------------------
        '--- close the database, if opened
        If _tsData Then _dbEngine.CloseDatabase(_tsData)
        ' Resetting the handle marks the table closed for the `If _tsData` checks in each Finally.
        _tsData = 0
    End Sub
#End Region
End Class
''' <summary>
''' Dates are held as strings and ids as Long. The DAL writes numbers as Double, within the field
''' widths set in CreateDatabase.
''' </summary>
Public Class TsData

#Region "CLASS LEVEL VARIABLES"
    Private _tsDataId As Long
    Private _tsActId As Long
    Private _tsFileNo As String
    Private _tsReferenc As String
    Private _tsUserId As Long
    Private _tsStartDat As String
    Private _tsStartTim As Long
    Private _tsEndDate As String
    Private _tsEndTime As Long
    Private _tsElapsed As Long

#End Region

#Region "CLASS PROPERTIES"
    ''' <summary>
    ''' Initialize_Field_Values replaces these zeros with -1 for ids and times.
    ''' </summary>
    Public Sub New()
        '------------------------------------------------------------------------------
        '--- The purposed of this method is to initialize the variables contained within the object. ----
        '------------------------------------------------------------------------------
        tsDataId = 0
        tsActId = 0
        tsFileNo = String.Empty
        tsReferenc = String.Empty
        tsUserId = 0
        tsStartDat = String.Empty
        tsStartTim = 0
        tsEndDate = String.Empty
        tsEndTime = 0
        tsElapsed = 0
    End Sub

    Public Property tsDataId() As Long
        Get
            Return _tsDataId
        End Get
        Set(ByVal value As Long)
            _tsDataId = value
        End Set
    End Property

    Public Property tsActId() As Long
        Get
            Return _tsActId
        End Get
        Set(ByVal value As Long)
            _tsActId = value
        End Set
    End Property
    Public Property tsFileNo() As String
        Get
            Return _tsFileNo
        End Get
        Set(ByVal value As String)
            _tsFileNo = value
        End Set
    End Property
    Public Property tsReferenc() As String
        Get
            Return _tsReferenc
        End Get
        Set(ByVal value As String)
            _tsReferenc = value
        End Set
    End Property

    Public Property tsUserId() As Long
        Get
            Return _tsUserId
        End Get
        Set(ByVal value As Long)
            _tsUserId = value
        End Set
    End Property

    Public Property tsStartDat() As String
        Get
            Return _tsStartDat
        End Get
        Set(ByVal value As String)
            _tsStartDat = value
        End Set
    End Property
    Public Property tsStartTim() As Long
        Get
            Return _tsStartTim
        End Get
        Set(ByVal value As Long)
            _tsStartTim = value
        End Set
    End Property

    Public Property tsEndDate() As String
        Get
            Return _tsEndDate
        End Get
        Set(ByVal value As String)
            _tsEndDate = value
        End Set
    End Property

    Public Property tsEndTime() As Long
        Get
            Return _tsEndTime
        End Get
        Set(ByVal value As Long)
            _tsEndTime = value
        End Set
    End Property

    Public Property tsElapsed() As Long
        Get
            Return _tsElapsed
        End Get
        Set(ByVal value As Long)
            _tsElapsed = value
        End Set
    End Property
#End Region

End Class
