' Stores and fetches PARCEL records in PARCEL.DBF, keyed by file number, property id and type
' code, through a shared DbRoutines engine. Every public method opens the table, which looks up
' the four field pointers, works through an index tag, and then closes in Finally. The handle and
' pointers are therefore valid only inside one call. GetParcels lists the parcels for a file
' number, and SaveParcel either rewrites the memo text of an existing key or adds a new record.
' The two DeleteRecord overloads remove by file number alone or by file number plus property id.
Imports CALMENO.DAL.EDMX

Public Class ParcelDAL


#Region "Variables"
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle from OpenDatabase; 0 when closed.
    ''' </summary>
    Private _parcels As Integer = 0
    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' Last engine return code; also where SaveParcel leaves the add or update result.
    ''' </summary>
    Private _retCode As Short = 0

#End Region

#Region "Field Pointers"
    ''' <summary>
    ''' Pointers for the four columns, set on each open.
    ''' </summary>
    Private _fileNo As Int32 = 0
    Private _propId As Int32 = 0
    Private _typeCode As Int32 = 0
    Private _text As Int32 = 0
#End Region

#Region "Constructors"
    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = dbEngine
    End Sub
#End Region

#Region "Methods"

    ''' <summary>
    ''' PROPID starts at -1 so an item whose id was never read can be told apart; no file number is
    ''' kept on the entity.
    ''' </summary>
    Private Function Initialize_Field_Values() As PARCEL
        Return New PARCEL() With {.PROPID = -1,
                                  .TYPECODE = String.Empty,
                                  .TEXT = String.Empty
                               }
    End Function

    Private Sub Set_Field_Pointers()

        Try
            _fileNo = _dbEngine.GetFieldPointer(_parcels, "FILENO")
            _propId = _dbEngine.GetFieldPointer(_parcels, "PROPID")
            _typeCode = _dbEngine.GetFieldPointer(_parcels, "TYPECODE")
            _text = _dbEngine.GetFieldPointer(_parcels, "TEXT")

        Catch ex As Exception
            Throw
        End Try


    End Sub

    ''' <summary>
    ''' Reads the current record. An error is shown in a message box and the partly filled item is
    ''' returned.
    ''' </summary>
    Private Function Get_Field_Values() As PARCEL
        Dim parcelItem = Initialize_Field_Values()
        Try
            With parcelItem
                .PROPID = _dbEngine.GetFieldValue_Integer(_propId)
                .TYPECODE = _dbEngine.GetFieldValue_String(_typeCode)
                .TEXT = _dbEngine.GetFieldValue_Memo(_text)

            End With
        Catch ex As Exception
            MsgBox(If(ex.InnerException, ex).ToString)
        End Try

        Return parcelItem

    End Function

    ''' <summary>
    ''' Expects the table to be open already. The file number is upper-cased to match how
    ''' Set_Field_Values stores it, then searched unpadded on the FILENO tag, and each further match
    ''' is added.
    ''' </summary>
    Private Function Get_Field_Values(fileNo As String) As List(Of PARCEL)
        Dim parcels As New List(Of PARCEL)

        Try
            fileNo = fileNo.ToUpper

            _dbEngine.SelectTag(_parcels, "FILENO")
            _retCode = _dbEngine.FindDatabase(_parcels, fileNo)
            While _retCode = DbRoutines.RetCode.Success
                Dim parcelItem = Get_Field_Values()
                If parcelItem IsNot Nothing Then
                    parcels.Add(parcelItem)

                End If

                _retCode = _dbEngine.FindDatabaseNext(_parcels, fileNo)
            End While
        Catch ex As Exception
            Throw
        End Try
        Return parcels
    End Function

    ''' <summary>
    ''' ToUpper runs before Try, so a Nothing fileNo throws before any open. Both returns inside Try
    ''' still close the table in Finally.
    ''' </summary>
    Public Function GetParcels(fileNo As String) As List(Of PARCEL)
        fileNo = fileNo.ToUpper

        Try
            If Not OpenDatabase() Then Return New List(Of PARCEL)
            Return Get_Field_Values(fileNo)
        Finally
            CloseDatabase()
        End Try
    End Function

    ''' <summary>
    ''' Returns String.Empty unless PARCEL.DBF cannot be opened. The add or update code is kept only in _retCode.
    ''' </summary>
    Public Function SaveParcel(entPARCEL As PARCEL, fileNo As String, propId As Long, code As String) As String
        Dim _retMessage As String = String.Empty
        Try
            If Not OpenDatabase() Then
                _retMessage = "PARCEL.DBF could not be opened."
                Return _retMessage
            End If

            _retCode = Set_Field_Values(entPARCEL, fileNo, propId, code)
        Finally
            CloseDatabase()
        End Try
        Return _retMessage
    End Function

    ''' <summary>
    ''' The first match is located with SeekDatabase, and later matches with FindDatabaseNext on the
    ''' padded file number. The result reflects only the last delete.
    ''' </summary>
    Public Function DeleteRecord(fileNo As String) As Boolean
        Dim _retBool As Boolean = False
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_parcels, "FileNo")
                _retCode = _dbEngine.SeekDatabase(_parcels, _fileNo, fileNo)
                While _retCode = DbRoutines.RetCode.Success
                    _retBool = _dbEngine.DeleteRecord(_parcels)
                    _retCode = _dbEngine.FindDatabaseNext(_parcels, _dbEngine.PadSearch(_fileNo, fileNo))
                End While
            End If
        Catch ex As Exception
            Throw
        Finally
            ' Closes only when the open produced a nonzero handle.
            If _parcels Then CloseDatabase()
        End Try
        Return _retBool
    End Function


    Public Function DeleteRecord(fileNo As String, propId As Long) As Boolean
        Dim _retBool As Boolean = False
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_parcels, "FileNo")
                ' The key is the padded file number joined to the padded property id, searched on
                ' the FileNo tag.
                Dim searchText = _dbEngine.PadSearch(_fileNo, fileNo) & _dbEngine.PadSearch(_propId, propId)
                _retCode = _dbEngine.FindDatabase(_parcels, searchText)
                While _retCode = DbRoutines.RetCode.Success
                    _retBool = _dbEngine.DeleteRecord(_parcels)
                    ' Leaving on the first failed delete makes the method return False.
                    If Not _retBool Then Exit While
                    ' Each pass repeats the first search rather than moving on, so the loop ends
                    ' once the key is no longer found or a delete fails.
                    _retCode = _dbEngine.FindDatabase(_parcels, searchText)
                End While
            End If
        Catch ex As Exception
            Throw
        Finally
            If _parcels Then CloseDatabase()
        End Try
        Return _retBool
    End Function


    ''' <summary>
    ''' Upsert on the full key. The file number is upper-cased, and the key is built from three
    ''' padded parts. If a record is found, it is locked and only its TEXT memo is rewritten, while
    ''' the key fields stay as they are. Otherwise a new record gets all four fields. For example,
    ''' saving the same file, id and code twice adds a record the first time and updates its memo
    ''' the second time. Errors appear in a message box instead of propagating.
    ''' </summary>
    Private Function Set_Field_Values(entPARCEL As PARCEL, fileNo As String, propId As Long, code As String) As Int32
        Try
            fileNo = fileNo.ToUpper

            _dbEngine.SelectTag(_parcels, "FILENO")
            Dim searchText = _dbEngine.PadSearch(_fileNo, fileNo) & _dbEngine.PadSearch(_propId, propId) & _dbEngine.PadSearch(_typeCode, code)
            _retCode = _dbEngine.FindDatabase(_parcels, searchText)


            If _retCode = DbRoutines.RetCode.Success Then
                ' If the lock fails, nothing is written and _retCode keeps the find result.
                If _dbEngine.LockTheRecord(_parcels) Then
                    With entPARCEL
                        _dbEngine.SetFieldValue(_text, .TEXT, FieldType.Memo)
                    End With
                    _retCode = _dbEngine.UnlockTheRecord(_parcels)
                End If
            Else
                _retCode = _dbEngine.AddRecordStart(_parcels)
                ' Key fields are written without a field type argument; only the memo is tagged.
                _dbEngine.SetFieldValue(_fileNo, fileNo)
                _dbEngine.SetFieldValue(_propId, propId)
                _dbEngine.SetFieldValue(_typeCode, code)
                _dbEngine.SetFieldValue(_text, entPARCEL.TEXT, FieldType.Memo)

                _retCode = _dbEngine.AddRecordFinish(_parcels)

            End If


        Catch ex As Exception
            MsgBox(If(ex.InnerException, ex).ToString)
        End Try
        Return 0
    End Function

    Private Function OpenDatabase() As Boolean

        ' Plain concatenation, so _dataPath needs a trailing separator.
        _parcels = _dbEngine.OpenDatabase(_dataPath & "PARCEL.DBF")
        If _parcels = 0 Then
            Return False
        End If
        Set_Field_Pointers()

        Return True

    End Function

    Private Sub CloseDatabase()
        If _parcels Then
            _dbEngine.CloseDatabase(_parcels)
        End If
        ' Assigning Nothing to the Integer handle stores 0.
        _parcels = Nothing

    End Sub


#End Region

End Class
