' Stores and retrieves order-class codes in ORDERCLASS.DBF through the DbRoutines engine given to
' the constructor, mapping the table's one ORDERCLASS field to the ORDERCLASS1 property of an
' ORDERCLASS item. Each public method runs a complete open, work and close cycle, with the close
' in Finally, so nothing stays open between calls. OpenDatabase saves the handle in _orderClasses
' and then fetches the field pointer that Get_Field_Values and Set_Field_Values use on the current
' record. Searches select the ORDERCLASS tag and look up a PadSearch key, and writes happen only
' inside AddRecordStart/AddRecordFinish or LockTheRecord/UnlockTheRecord pairs. Write and delete
' methods rethrow errors, while the readers report them in a message box.
Imports CALMENO.DAL.EDMX

Public Class OrderClassDAL

#Region "Global Variables, Constants and Properties"

    ''' <summary>
    ''' Engine instance from the caller; every table call goes through it with _orderClasses as the
    ''' handle.
    ''' </summary>
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Open table handle, or 0 when the table is closed or opening failed.
    ''' </summary>
    Private _orderClasses As Integer = 0
    ''' <summary>
    ''' Placed directly before "ORDERCLASS.DBF", so the caller must supply any trailing separator.
    ''' </summary>
    Private _dataPath As String = String.Empty
    Private _retCode As Short = 0

    ''' <summary>
    ''' Engine pointer to the ORDERCLASS field, fetched again after each open.
    ''' </summary>
    Private _orderClass As Integer = 0

#End Region

#Region "Construstor"

    Public Sub New(dataPath As String, dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = dbEngine
    End Sub

#End Region

#Region "Private general Proc"

    ''' <summary>
    ''' Starting item for reads, with ORDERCLASS1 set to an empty string.
    ''' </summary>
    Private Function Initialize_Field_Values() As ORDERCLASS

        Dim orderClassItem = New ORDERCLASS

        orderClassItem.ORDERCLASS1 = String.Empty

        Return orderClassItem

    End Function

    ''' <summary>
    ''' Needs a valid _orderClasses handle, which is why only OpenDatabase calls it.
    ''' </summary>
    Private Sub Set_Field_Pointers()

        Try
            _orderClass = _dbEngine.GetFieldPointer(_orderClasses, "ORDERCLASS")
        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Reads ORDERCLASS1 from whichever record the engine is positioned on, so a Top, Skip or Find
    ''' call must come first.
    ''' </summary>
    Private Function Get_Field_Values() As ORDERCLASS
        Dim orderClassItem = Initialize_Field_Values()
        Try
            orderClassItem.ORDERCLASS1 = _dbEngine.GetFieldValue_String(_orderClass)
        Catch ex As Exception
            Throw
        End Try
        Return orderClassItem
    End Function

    ''' <summary>
    ''' Writes ORDERCLASS1 as a character field into the record being added or the locked record.
    ''' </summary>
    Private Sub Set_Field_Values(entItem As ORDERCLASS)

        Try
            _dbEngine.SetFieldValue(_orderClass, entItem.ORDERCLASS1, FieldType.Character)
        Catch ex As Exception
            Throw
        End Try

    End Sub

#End Region

#Region "CRUD Proc"

    ''' <summary>
    ''' Adds the items one by one. The result becomes True once any item finishes with Success and
    ''' stays True even if later items fail; an empty list or a table that will not open returns
    ''' False.
    ''' </summary>
    Public Function AddRecord(entItems As List(Of ORDERCLASS)) As Boolean

        Dim ret As Boolean = False

        Try
            ' Open dbf
            If OpenDatabase() Then
                ' Add Record 
                For Each entItem In entItems
                    ' A failed start skips this item and moves on to the next one.
                    _retCode = _dbEngine.AddRecordStart(_orderClasses)
                    If (_retCode = DbRoutines.RetCode.Success) Then
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.AddRecordFinish(_orderClasses)
                        If (_retCode = DbRoutines.RetCode.Success) Then
                            ret = True
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            Throw
        Finally
            ' Close dbf
            If Not _orderClasses = 0 Then CloseDatabase()
        End Try

        Return ret

    End Function

    ''' <summary>
    ''' True only if the table opens and both the start and the finish of the add report Success.
    ''' </summary>
    Public Function AddRecord(entItem As ORDERCLASS) As Boolean

        Dim ret As Boolean = False

        Try
            ' Open dbf
            If OpenDatabase() Then
                ' Add Record
                _retCode = _dbEngine.AddRecordStart(_orderClasses)
                If (_retCode = DbRoutines.RetCode.Success) Then

                    Set_Field_Values(entItem)

                    _retCode = _dbEngine.AddRecordFinish(_orderClasses)
                    If (_retCode = DbRoutines.RetCode.Success) Then
                        ret = True
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            ' Close dbf
            If Not _orderClasses = 0 Then CloseDatabase()
        End Try

        Return ret

    End Function

    ''' <summary>
    ''' Looks up ORDERCLASSName on the ORDERCLASS tag and deletes the record found; a failed lookup
    ''' returns False without changing the table.
    ''' </summary>
    Public Function DeleteRecord(ORDERCLASSName As String) As Boolean

        Dim ret As Boolean = False

        Try
            ' Open dbf
            If OpenDatabase() Then
                ' Delete Record
                _dbEngine.SelectTag(_orderClasses, "ORDERCLASS")
                Dim szorderClass As String = _dbEngine.PadSearch(_orderClass, ORDERCLASSName)
                _retCode = _dbEngine.FindDatabase(_orderClasses, szorderClass)
                If (_retCode = DbRoutines.RetCode.Success) Then
                    ret = _dbEngine.DeleteRecord(_orderClasses)
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            ' Close dbf
            If Not _orderClasses = 0 Then CloseDatabase()
        End Try

        Return ret

    End Function

    ''' <summary>
    ''' Collects every record in ORDERCLASS tag order. The loop ends at the first non-Success result
    ''' from TopDatabase or SkipDatabase, so an empty table gives an empty list; errors go to a
    ''' message box and the rows read so far are returned.
    ''' </summary>
    Public Function GetRecord() As List(Of ORDERCLASS)

        Dim orderClassList = New List(Of ORDERCLASS)

        Try
            ' Open dbf
            If OpenDatabase() Then
                _dbEngine.SelectTag(_orderClasses, "ORDERCLASS")
                _retCode = _dbEngine.TopDatabase(_orderClasses)
                While _retCode = DbRoutines.RetCode.Success
                    Dim orderClassItem = Get_Field_Values()
                    If orderClassItem IsNot Nothing Then orderClassList.Add(orderClassItem)
                    _retCode = _dbEngine.SkipDatabase(_orderClasses)
                End While
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            ' Close dbf
            If Not _orderClasses = 0 Then CloseDatabase()
        End Try

        Return orderClassList

    End Function

    ''' <summary>
    ''' Returns Nothing for a table that does not open, an unknown name or a reported error.
    ''' </summary>
    Public Function GetRecord(name As String) As ORDERCLASS

        Dim orderClassItem As ORDERCLASS = Nothing

        Try
            ' Open dbf
            If OpenDatabase() Then
                ' Get Record by Index
                _dbEngine.SelectTag(_orderClasses, "ORDERCLASS")
                Dim szorderClass As String = _dbEngine.PadSearch(_orderClass, name)
                _retCode = _dbEngine.FindDatabase(_orderClasses, szorderClass)
                If (_retCode = DbRoutines.RetCode.Success) Then
                    orderClassItem = Get_Field_Values()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            ' Close dbf
            If Not _orderClasses = 0 Then CloseDatabase()
        End Try

        Return orderClassItem
    End Function

    ''' <summary>
    ''' Inserts the item when its ORDERCLASS1 is not on the tag. Otherwise it locks the found
    ''' record, writes the item over it and returns True only if the unlock reports Success.
    ''' </summary>
    Public Function UpdateRecord(entItem As ORDERCLASS) As Boolean

        Dim ret As Boolean = False

        Try
            ' Open dbf
            If OpenDatabase() Then
                ' Update Record
                ' Get Record by Index
                _dbEngine.SelectTag(_orderClasses, "ORDERCLASS")
                Dim szorderClass As String = _dbEngine.PadSearch(_orderClass, entItem.ORDERCLASS1)
                _retCode = _dbEngine.FindDatabase(_orderClasses, szorderClass)
                If (_retCode <> DbRoutines.RetCode.Success) Then
                    ' Add Record
                    _retCode = _dbEngine.AddRecordStart(_orderClasses)
                    If (_retCode = DbRoutines.RetCode.Success) Then
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.AddRecordFinish(_orderClasses)
                        If (_retCode = DbRoutines.RetCode.Success) Then
                            ret = True
                        End If
                    End If
                Else
                    ' If the lock fails, nothing is written and False is returned.
                    If _dbEngine.LockTheRecord(_orderClasses) Then
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.UnlockTheRecord(_orderClasses)
                        If (_retCode = DbRoutines.RetCode.Success) Then
                            ret = True
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            ' Close dbf
            If Not _orderClasses = 0 Then CloseDatabase()
        End Try

        Return ret
    End Function

#End Region

#Region "Private Proc"

    ''' <summary>
    ''' Builds the path from _dataPath and opens it; handle 0 means failure and skips the
    ''' field-pointer lookup.
    ''' </summary>
    Private Function OpenDatabase() As Boolean

        _orderClasses = _dbEngine.OpenDatabase(_dataPath & "ORDERCLASS.DBF")

        If (_orderClasses = 0) Then
            Return False
        End If

        Set_Field_Pointers()

        Return True

    End Function

    ''' <summary>
    ''' Clears the handle after closing so the Finally checks see the table as closed.
    ''' </summary>
    Private Sub CloseDatabase()
        If Not (_orderClasses = 0) Then
            _dbEngine.CloseDatabase(_orderClasses)
        End If
        _orderClasses = 0
    End Sub

    ''' <summary>
    ''' Case-insensitive match on "T": "t" gives True, "F" or "" gives False, and Nothing throws.
    ''' </summary>
    Private Function ConvertToBoolean(value As String) As Boolean
        If value.ToUpper = "T" Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' 0 gives False; 1, -1 or any other value gives True.
    ''' </summary>
    Private Function ConvertToBoolean(value As Integer) As Boolean
        If value = 0 Then
            Return False
        End If
        Return True
    End Function

#End Region

End Class
