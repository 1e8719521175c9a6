' Reads and writes SUBCONDO records in the SUBCONDO.DBF file through a DbRoutines engine,
' converting between table fields and SUBCONDO entities. Each public operation opens the file,
' which stores a handle and resolves field pointers, then positions itself with an index tag and a
' padded search key, and closes the file in a Finally block. The handle and the field pointers are
' instance state shared by every method and are valid only between OpenDatabase and CloseDatabase,
' so calls on one instance must not overlap. Engine exceptions are rethrown unchanged to the
' caller.
Imports CALMENO.DAL.EDMX

Public Class SubCondoDAL
    ''' <summary>
    ''' Handle returned by the engine for the open file; 0 means nothing is open, and every Finally
    ''' block checks it before closing.
    ''' </summary>
    Private _dbEngine As DbRoutines = Nothing
    Private _subCondo As Integer = 0
    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' Return code of the last engine call, compared against DbRoutines.RetCode.Success to decide
    ''' each next step.
    ''' </summary>
    Private _retCode As Short = 0
    ''' <summary>
    ''' These field pointers belong to the handle they were resolved on, so Set_Field_Pointers
    ''' refills them on every open.
    ''' </summary>
    Private _code As Integer = 0
    Private _name As Integer = 0
    Private _city As Integer = 0
    Private _state As Integer = 0
    Private _zip As Integer = 0
    Private _county As Integer = 0
    Private _bookNo As Integer = 0
    Private _pageNo As Integer = 0
    Private _parcelId As Integer = 0

    ''' <summary>
    ''' dataPath is joined directly to "SUBCONDO.DBF", so it must end with a separator; for example,
    ''' "C:\data\" gives "C:\data\SUBCONDO.DBF".
    ''' </summary>
    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = dbEngine
    End Sub

    ''' <summary>
    ''' Blank entity that serves as the starting point in Get_Field_Values, so any property not read
    ''' from the record keeps these defaults.
    ''' </summary>
    Public Function Initialize_Field_Values() As SUBCONDO

        Return New SUBCONDO With {.CODE = String.Empty,
            .NAME = String.Empty,
            .CITY = 0,
            .STATE = String.Empty,
            .ZIP = String.Empty,
            .COUNTY = String.Empty,
            .BOOKNO = String.Empty,
            .PAGENO = String.Empty,
            .PARCELID = String.Empty
        }
    End Function

    ''' <summary>
    ''' Resolves column positions by name on the current handle and must run after each successful
    ''' open, before any read or write of field values.
    ''' </summary>
    Private Sub Set_Field_Pointers()

        Try
            _code = _dbEngine.GetFieldPointer(_subCondo, "CODE")
            _name = _dbEngine.GetFieldPointer(_subCondo, "NAME")
            _city = _dbEngine.GetFieldPointer(_subCondo, "CITY")
            _state = _dbEngine.GetFieldPointer(_subCondo, "STATE")
            _zip = _dbEngine.GetFieldPointer(_subCondo, "ZIP")

            _county = _dbEngine.GetFieldPointer(_subCondo, "COUNTY")
            _bookNo = _dbEngine.GetFieldPointer(_subCondo, "BOOKNO")
            _pageNo = _dbEngine.GetFieldPointer(_subCondo, "PAGENO")
            _parcelId = _dbEngine.GetFieldPointer(_subCondo, "PARCELID")

        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Copies the current record into a new entity, so the caller must first position the handle
    ''' with FindDatabase, TopDatabase or SkipDatabase.
    ''' </summary>
    Private Function Get_Field_Values() As SUBCONDO

        Dim entItem As SUBCONDO = Initialize_Field_Values()

        Try

            entItem.CODE = _dbEngine.GetFieldValue_String(_code)
            entItem.NAME = _dbEngine.GetFieldValue_String(_name)
            entItem.CITY = _dbEngine.GetFieldValue_String(_city)
            entItem.STATE = _dbEngine.GetFieldValue_Memo(_state)
            entItem.ZIP = _dbEngine.GetFieldValue_String(_zip)

            entItem.COUNTY = _dbEngine.GetFieldValue_String(_county)
            entItem.BOOKNO = _dbEngine.GetFieldValue_String(_bookNo)
            entItem.PAGENO = _dbEngine.GetFieldValue_String(_pageNo)
            entItem.PARCELID = _dbEngine.GetFieldValue_String(_parcelId)

        Catch ex As Exception
            Throw
        End Try

        Return entItem
    End Function

    ''' <summary>
    ''' Writes into the current record and is called only between AddRecordStart/AddRecordFinish or
    ''' LockTheRecord/UnlockTheRecord; CODE is stored upper-cased so that lookups with an
    ''' upper-cased key find it.
    ''' </summary>
    Private Sub Set_Field_Values(entItem As SUBCONDO)

        Try

            With entItem
                _dbEngine.SetFieldValue(_code, .CODE.ToUpper)
                _dbEngine.SetFieldValue(_name, .NAME)
                _dbEngine.SetFieldValue(_city, .CITY)
                _dbEngine.SetFieldValue(_state, .STATE)
                _dbEngine.SetFieldValue(_zip, .ZIP)

                _dbEngine.SetFieldValue(_county, .COUNTY)
                _dbEngine.SetFieldValue(_bookNo, .BOOKNO)
                _dbEngine.SetFieldValue(_pageNo, .PAGENO)
                _dbEngine.SetFieldValue(_parcelId, .PARCELID)
            End With

        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Appends a record without first searching for its code, and returns True only when the open,
    ''' AddRecordStart and AddRecordFinish all succeed.
    ''' </summary>
    Public Function AddRecord(entItem As SUBCONDO) As Boolean

        Dim ret As Boolean = False
        Try
            If OpenDatabase() Then

                _retCode = _dbEngine.AddRecordStart(_subCondo)
                If _retCode = DbRoutines.RetCode.Success Then
                    Set_Field_Values(entItem)
                    _retCode = _dbEngine.AddRecordFinish(_subCondo)
                    If _retCode = DbRoutines.RetCode.Success Then ret = True
                End If

            End If

        Catch ex As Exception
            Throw
        Finally
            ' Closes only when a handle was obtained; an open failure leaves _subCondo at 0, so
            ' nothing is closed.
            If _subCondo <> 0 Then CloseDatabase()
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Locates the record through the CODE index with the key as given, and returns the engine's
    ''' delete result, or False when the open or the search fails.
    ''' </summary>
    Public Function DeleteRecord(code As String) As Boolean
        Dim ret As Boolean = False
        Try

            If OpenDatabase() Then
                Dim search As String = String.Empty
                _dbEngine.SelectTag(_subCondo, "CODE")
                ' PadSearch receives the CODE field pointer, so the key is prepared for that field
                ' before the indexed search.
                search = _dbEngine.PadSearch(_code, code)
                _retCode = _dbEngine.FindDatabase(_subCondo, search)
                If _retCode = DbRoutines.RetCode.Success Then ret = _dbEngine.DeleteRecord(_subCondo)
            End If
        Catch ex As Exception

            Throw
        Finally
            If _subCondo <> 0 Then CloseDatabase()
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' FindDatabase positions on the first entry matching the county in COUNTY order, and
    ''' FindDatabaseNext moves through later matches; an empty list means no match or no open file.
    ''' </summary>
    Public Function GetRecordByCounty(county As String) As List(Of SUBCONDO)
        Dim records As New List(Of SUBCONDO)
        Dim Item As SUBCONDO = Nothing
        Try
            If OpenDatabase() Then
                Dim search As String = String.Empty
                _dbEngine.SelectTag(_subCondo, "COUNTY")
                search = _dbEngine.PadSearch(_county, county)
                _retCode = _dbEngine.FindDatabase(_subCondo, search)
                ' The loop stops at the first non-success code, whether that means the matches ran
                ' out or another result came back.
                While _retCode = DbRoutines.RetCode.Success
                    Item = Get_Field_Values()
                    If Item IsNot Nothing Then
                        records.Add(Item)
                    End If
                    _retCode = _dbEngine.FindDatabaseNext(_subCondo, search)
                End While
            End If
        Catch ex As Exception
            Throw
        Finally
            If _subCondo <> 0 Then CloseDatabase()
        End Try
        Return records
    End Function

    ''' <summary>
    ''' Uses the same find-then-next pattern as GetRecordByCounty, on the STATE tag and its field
    ''' pointer.
    ''' </summary>
    Public Function GetRecordByState(state As String) As List(Of SUBCONDO)
        Dim records As New List(Of SUBCONDO)
        Dim Item As SUBCONDO = Nothing
        Try
            If OpenDatabase() Then
                Dim search As String = String.Empty
                _dbEngine.SelectTag(_subCondo, "STATE")
                search = _dbEngine.PadSearch(_state, state)
                _retCode = _dbEngine.FindDatabase(_subCondo, search)
                While _retCode = DbRoutines.RetCode.Success
                    Item = Get_Field_Values()
                    If Item IsNot Nothing Then
                        records.Add(Item)
                    End If
                    _retCode = _dbEngine.FindDatabaseNext(_subCondo, search)
                End While
            End If
        Catch ex As Exception
            Throw
        Finally
            If _subCondo <> 0 Then CloseDatabase()
        End Try
        Return records
    End Function

    ''' <summary>
    ''' Returns Nothing when the file cannot be opened or no record matches the code.
    ''' </summary>
    Public Function GetRecord(code As String) As SUBCONDO
        Dim Item As SUBCONDO = Nothing
        Try
            If OpenDatabase() Then
                Dim search As String = String.Empty
                _dbEngine.SelectTag(_subCondo, "CODE")
                search = _dbEngine.PadSearch(_code, code)
                _retCode = _dbEngine.FindDatabase(_subCondo, search)
                If _retCode = DbRoutines.RetCode.Success Then Item = Get_Field_Values()
            End If
        Catch ex As Exception
            Throw
        Finally
            If _subCondo <> 0 Then CloseDatabase()
        End Try
        Return Item
    End Function

    ''' <summary>
    ''' Walks the whole file in CODE order from the top, numbering entities from 1 as they are read;
    ''' for example, the third record gets SubCondoID 3, so the numbers shift when records are added
    ''' or deleted.
    ''' </summary>
    Public Function GetRecord() As List(Of SUBCONDO)
        Dim records As New List(Of SUBCONDO)
        Dim Item As SUBCONDO = Nothing
        Dim nextID As Integer = 1
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_subCondo, "CODE")
                _retCode = _dbEngine.TopDatabase(_subCondo)
                While _retCode = DbRoutines.RetCode.Success
                    Item = Get_Field_Values()
                    If Item IsNot Nothing Then
                        Item.SubCondoID = nextID
                        records.Add(Item)
                        nextID += 1
                    End If
                    ' Advances to the next record in tag order; a non-success code ends the loop.
                    _retCode = _dbEngine.SkipDatabase(_subCondo)
                End While
            End If
        Catch ex As Exception
            Throw
        Finally
            If _subCondo <> 0 Then CloseDatabase()
        End Try
        Return records
    End Function

    ''' <summary>
    ''' Works as an upsert: a code that is not found becomes a new record, and a found code has its
    ''' record overwritten while locked; returns False if the lock or the final step fails.
    ''' </summary>
    Public Function UpdateRecord(entItem As SUBCONDO) As Boolean

        Dim ret As Boolean = False
        Try
            If OpenDatabase() Then
                Dim search As String = String.Empty
                _dbEngine.SelectTag(_subCondo, "CODE")
                ' Upper-casing the key matches how Set_Field_Values stores CODE, so an existing
                ' record is found whatever case the caller passes.
                search = _dbEngine.PadSearch(_code, entItem.CODE.ToUpper)

                _retCode = _dbEngine.FindDatabase(_subCondo, search)
                If _retCode <> DbRoutines.RetCode.Success Then
                    _retCode = _dbEngine.AddRecordStart(_subCondo)
                    If _retCode = DbRoutines.RetCode.Success Then
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.AddRecordFinish(_subCondo)
                        If _retCode = DbRoutines.RetCode.Success Then ret = True
                    End If

                Else
                    'update
                    If _dbEngine.LockTheRecord(_subCondo) Then
                        ' Overwrites the record FindDatabase positioned on, and the result of
                        ' UnlockTheRecord alone decides the return value.
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.UnlockTheRecord(_subCondo)
                        If _retCode = DbRoutines.RetCode.Success Then ret = True
                    End If
                End If

            End If
        Catch ex As Exception

            Throw
        Finally
            If _subCondo <> 0 Then CloseDatabase()
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' A zero handle means the open failed; the field pointers are then left unrefreshed and
    ''' callers skip all work.
    ''' </summary>
    Private Function OpenDatabase() As Boolean

        _subCondo = _dbEngine.OpenDatabase(_dataPath & "SUBCONDO.DBF")
        If _subCondo = 0 Then
            Return False
        Else
            Set_Field_Pointers()
            Return True
        End If
    End Function

    ''' <summary>
    ''' Resets the handle to 0 even after closing, so a second call does nothing and the Finally
    ''' checks stay correct.
    ''' </summary>
    Private Sub CloseDatabase()
        If _subCondo <> 0 Then _dbEngine.CloseDatabase(_subCondo)
        _subCondo = 0

    End Sub

End Class
