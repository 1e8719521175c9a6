''' <summary>
''' Reads and writes records of the PARCEL.DBF table through a DbRoutines engine that is either
''' passed in and shared, or created and owned here. Each public call opens the table, which also
''' looks up the field pointers from the new handle, then does its work and closes the table again,
''' so the handle and pointers held in fields are valid only within that call. Reads collect every
''' record whose padded FILENO key matches the uppercased file number. Saves search by file number,
''' property id and type code together, then either rewrite the TEXT memo of the match or append a
''' new record.
''' </summary>
Public Class ParcelDAL

    Private _dbEngine As DbRoutines = Nothing
    Private _parcels As Integer = 0
    Private _dataPath As String = String.Empty
    Private _retCode As Int16 = 0
    Private _ownsEngine As Boolean = False

    Public Sub New(dataPath As String, dbEngine As DbRoutines)
        _dataPath = dataPath

        ' An engine created here is owned, which lets OpenDatabase close all of its tables when
        ' the open fails; a passed-in engine is shared, so its other tables are left alone.
        If dbEngine Is Nothing Then
            _dbEngine = New DbRoutines
            _ownsEngine = True
        Else
            _dbEngine = dbEngine
        End If

    End Sub

    ''' <summary>
    ''' Defaults for a parcel read; PROPID -1 and empty strings remain in any field that a failed
    ''' read never reached.
    ''' </summary>
    Private Function Initialize_Field_Values() As ccLink.PARCEL

        Dim fv As New ccLink.PARCEL With {
            .PROPID = -1,
            .TYPECODE = String.Empty,
            .TEXT = String.Empty
        }

        Return fv

    End Function

#Region " Get Fields"

    ''' <summary>
    ''' Field pointers looked up by name from the current table handle; they are refreshed on every
    ''' successful open and used by every read and write.
    ''' </summary>
    Private _fileNo As Integer = 0
    Private _propId As Integer = 0
    Private _typeCode As Integer = 0
    Private _text As Integer = 0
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
    ''' Copies the current record into a new PARCEL; if a read throws, the error is shown in a
    ''' message box and the partly filled record is still returned.
    ''' </summary>
    Private Function Get_Field_Values() As ccLink.PARCEL

        Dim fv As ccLink.PARCEL = Initialize_Field_Values()

        Try

            fv.PROPID = _dbEngine.GetFieldValue_Integer(_propId)
            fv.TYPECODE = _dbEngine.GetFieldValue_String(_typeCode)
            fv.TEXT = _dbEngine.GetFieldValue_Memo(_text)

        Catch ex As Exception

            MsgBox(If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ex.Message))

        End Try

        Return fv

    End Function
    Private Function Get_Field_Values(fileNo As String) As List(Of ccLink.PARCEL)


        Dim fv As New List(Of ccLink.PARCEL)

        Try

            fileNo = fileNo.ToUpper

            ' The FILENO tag is selected before the key is built and searched, so the search and
            ' the next-match steps run on that tag.
            Call _dbEngine.SelectTag(_parcels, "FILENO")

            Dim sKey As String = _dbEngine.PadSearch(_fileNo, fileNo)

            _retCode = _dbEngine.FindDatabase(_parcels, sKey)

            ' The loop runs while each search step reports Success, so a file number with no
            ' records yields an empty list rather than Nothing.
            Do While (_retCode = DbRoutines.RetCode.Success)

                Dim parcel = Me.Get_Field_Values

                If parcel IsNot Nothing Then

                    fv.Add(parcel)

                End If

                _retCode = _dbEngine.FindDatabaseNext(_parcels, sKey)

            Loop

        Catch ex As Exception

            Throw

        End Try

        Return fv

    End Function


#End Region

#Region " Get Records"

    Public Function GetParcels(fileNo As String) As List(Of ccLink.PARCEL)

        ' fileNo must not be Nothing, as ToUpper runs before the Try; the Finally closes the table
        ' whether the open failed, the read threw or the list was returned.
        fileNo = fileNo.ToUpper

        Try

            If Not OpenDatabase() Then Return New List(Of ccLink.PARCEL)

            Return Me.Get_Field_Values(fileNo)

        Finally

            CloseDatabase()

        End Try

    End Function

#End Region

#Region " Update Functions "

    Public Function SaveParcel(entPARCEL As ccLink.PARCEL, fileNo As String, propId As Long, code As String) As Boolean

        Dim bStatus As Boolean = False

        Try

            _dbEngine.ResetCodebase()

            Dim isOpen As Boolean = OpenDatabase()

            If (isOpen) Then

                _dbEngine.ResetCodebase()

                _retCode = Set_Field_Values(entPARCEL, fileNo, propId, code)

                ' Only a Success code counts; Set_Field_Values returns -1 when it catches an
                ' error, which gives False here.
                If (_retCode = DbRoutines.RetCode.Success) Then

                    bStatus = True

                End If

            End If

        Catch ex As Exception

            Throw

        Finally

            ' A nonzero handle converts to True, so the table is closed only when it was actually
            ' opened.
            If (_parcels) Then

                Call CloseDatabase()

            End If

        End Try

        Return bStatus

    End Function

    ''' <summary>
    ''' Returns the engine code from the unlock or from AddRecordFinish; the local retcode, not the
    ''' _retCode field, is what the caller receives.
    ''' </summary>
    Private Function Set_Field_Values(entPARCEL As ccLink.PARCEL, fileNo As String, propId As Long, code As String) As Integer

        Dim retcode As Integer = -1

        Try

            fileNo = fileNo.ToUpper

            Call _dbEngine.SelectTag(_parcels, "FILENO")

            ' Joins the padded file number, property id and type code, in that order, into one key
            ' searched under the FILENO tag.
            Dim totalKey As String = _dbEngine.PadSearch(_fileNo, fileNo) & _dbEngine.PadSearch(_propId, propId) &
                _dbEngine.PadSearch(_typeCode, code)

            _retCode = _dbEngine.FindDatabase(_parcels, totalKey)

            If (_retCode = DbRoutines.RetCode.Success) Then

                ' If the lock cannot be taken, the text is left unchanged and the save reports failure.
                If (_dbEngine.LockTheRecord(_parcels)) Then

                    _dbEngine.SetFieldValue(_text, entPARCEL.TEXT, Enums.FieldType.Memo)

                    retcode = _dbEngine.UnlockTheRecord(_parcels)

                End If

            Else

                ' No match: a new record is appended with the file number, id, type code and text,
                ' and AddRecordFinish's code becomes the result.
                _retCode = _dbEngine.AddRecordStart(_parcels)

                _dbEngine.SetFieldValue(_fileNo, fileNo)
                _dbEngine.SetFieldValue(_propId, CInt(propId))
                _dbEngine.SetFieldValue(_typeCode, code)
                _dbEngine.SetFieldValue(_text, entPARCEL.TEXT, Enums.FieldType.Memo)

                retcode = _dbEngine.AddRecordFinish(_parcels)

            End If

        Catch ex As Exception

            MsgBox(If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ex.Message))

        End Try

        Return retcode

    End Function


#End Region

#Region " Open Close Database "

    Private Function OpenDatabase() As Boolean

        ' The file name is appended directly to _dataPath, so the path must already end in a
        ' directory separator.
        _parcels = _dbEngine.OpenDatabase(_dataPath & "PARCEL.DBF")

        ' A zero handle means the open failed. All tables of an engine this class made are closed
        ' and the caller gets False.
        If (_parcels = 0) Then

            If _ownsEngine Then Call _dbEngine.CloseDatabasesAll()

            Return False

        End If

        ' Pointers are looked up again after each open because they come from the new handle.
        Call Set_Field_Pointers()

        Return True

    End Function
    Private Sub CloseDatabase()

        If (_parcels) Then

            Call _dbEngine.CloseDatabase(_parcels)

        End If

        ' Zero marks the table as closed for the nonzero checks in SaveParcel and in this method.
        _parcels = 0

    End Sub

#End Region

End Class
