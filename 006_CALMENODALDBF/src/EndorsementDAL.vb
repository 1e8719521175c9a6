Imports CALMENO.DAL.EDMX.Models

''' <summary>
''' Data layer for ENDORSEMNT.DBF, an underwriter's endorsements by underwriter code, state and
''' area; the table lies in the underwriters folder that the data path names. Every public call
''' opens the table and closes it again in its Finally block, so no handle is held between calls.
''' </summary>
Public Class EndorsementDAL
    Private _dbEngine As DbRoutines = Nothing
    Private _endorsemnt As Integer = 0
    Private _dataPath As String = String.Empty
    Private _retCode As Short = 0

    Private _id As Integer = 0
    Private _uwCode As Integer = 0
    Private _state As Integer = 0
    Private _area As Integer = 0
    Private _name As Integer = 0
    Private _prefix As Integer = 0
    Private _type As Integer = 0
    Private _percent As Integer = 0
    Private _amount As Integer = 0
    Private _remiton As Integer = 0
    Private _docClass As Integer = 0
    Private _docName As Integer = 0
    Private _docSuffix As Integer = 0
    Private _minCharge As Integer = 0
    Private _maxCharge As Integer = 0
    Private _rndFactor As Integer = 0

    Public Sub New(dataPath As String, dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = dbEngine
    End Sub

    Private Sub Set_Field_Pointers()
        Try
            _id = _dbEngine.GetFieldPointer(_endorsemnt, "ID")
            _uwCode = _dbEngine.GetFieldPointer(_endorsemnt, "UWCODE")
            _state = _dbEngine.GetFieldPointer(_endorsemnt, "STATE")
            _area = _dbEngine.GetFieldPointer(_endorsemnt, "AREA")
            _name = _dbEngine.GetFieldPointer(_endorsemnt, "NAME")
            _prefix = _dbEngine.GetFieldPointer(_endorsemnt, "PREFIX")
            _type = _dbEngine.GetFieldPointer(_endorsemnt, "TYPE")
            _percent = _dbEngine.GetFieldPointer(_endorsemnt, "PERCENT")
            _amount = _dbEngine.GetFieldPointer(_endorsemnt, "AMOUNT")
            _remiton = _dbEngine.GetFieldPointer(_endorsemnt, "REMITON")
            _docClass = _dbEngine.GetFieldPointer(_endorsemnt, "DOCCLASS")
            _docName = _dbEngine.GetFieldPointer(_endorsemnt, "DOCNAME")
            _docSuffix = _dbEngine.GetFieldPointer(_endorsemnt, "DOCSUFFIX")
            _minCharge = _dbEngine.GetFieldPointer(_endorsemnt, "MINCHARGE")
            _maxCharge = _dbEngine.GetFieldPointer(_endorsemnt, "MAXCHARGE")
            _rndFactor = _dbEngine.GetFieldPointer(_endorsemnt, "RNDFACTOR")
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Private Function Get_Field_Values() As Endorsement
        Dim entItem As New Endorsement()
        Try
            With entItem
                .ID = _dbEngine.GetFieldValue_Integer(_id)
                .UWCODE = _dbEngine.GetFieldValue_String(_uwCode)
                .STATE = _dbEngine.GetFieldValue_String(_state)
                .AREA = _dbEngine.GetFieldValue_String(_area)
                .NAME = _dbEngine.GetFieldValue_String(_name)
                .PREFIX = _dbEngine.GetFieldValue_String(_prefix)
                .TYPE = _dbEngine.GetFieldValue_Integer(_type)
                .PERCENT = _dbEngine.GetFieldValue_Double(_percent)
                .AMOUNT = _dbEngine.GetFieldValue_Double(_amount)
                .REMITON = _dbEngine.GetFieldValue_Double(_remiton)
                .DOCCLASS = _dbEngine.GetFieldValue_String(_docClass)
                .DOCNAME = _dbEngine.GetFieldValue_String(_docName)
                .DOCSUFFIX = _dbEngine.GetFieldValue_String(_docSuffix)
                .MINCHARGE = _dbEngine.GetFieldValue_Double(_minCharge)
                .MAXCHARGE = _dbEngine.GetFieldValue_Double(_maxCharge)
                .RNDFACTOR = _dbEngine.GetFieldValue_Double(_rndFactor)
            End With
        Catch ex As Exception
            Throw
        End Try
        Return entItem
    End Function

    ''' <summary>
    ''' Writes into the current record, so the caller must have locked it or started an append.
    ''' An amount that is Nothing is stored as 0.
    ''' </summary>
    Private Sub Set_Field_Values(entItem As Endorsement)
        Try
            With entItem
                _dbEngine.SetFieldValue(_id, .ID)
                _dbEngine.SetFieldValue(_uwCode, .UWCODE, FieldType.Character)
                _dbEngine.SetFieldValue(_state, .STATE, FieldType.Character)
                _dbEngine.SetFieldValue(_area, .AREA, FieldType.Character)
                _dbEngine.SetFieldValue(_name, .NAME, FieldType.Character)
                _dbEngine.SetFieldValue(_prefix, .PREFIX, FieldType.Character)
                _dbEngine.SetFieldValue(_type, .TYPE)
                _dbEngine.SetFieldValue(_percent, .PERCENT.GetValueOrDefault())
                _dbEngine.SetFieldValue(_amount, .AMOUNT.GetValueOrDefault())
                _dbEngine.SetFieldValue(_remiton, .REMITON.GetValueOrDefault())
                _dbEngine.SetFieldValue(_docClass, .DOCCLASS, FieldType.Character)
                _dbEngine.SetFieldValue(_docName, .DOCNAME, FieldType.Character)
                _dbEngine.SetFieldValue(_docSuffix, .DOCSUFFIX, FieldType.Character)
                _dbEngine.SetFieldValue(_minCharge, .MINCHARGE.GetValueOrDefault())
                _dbEngine.SetFieldValue(_maxCharge, .MAXCHARGE.GetValueOrDefault())
                _dbEngine.SetFieldValue(_rndFactor, .RNDFACTOR.GetValueOrDefault())
            End With
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' The endorsements of one underwriter code, state and area, in name order; an empty list when
    ''' there are none.
    ''' </summary>
    Public Function GetRecord(UWCode As String, UWState As String, UWArea As String) As List(Of Endorsement)
        Dim arr As New List(Of Endorsement)
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_endorsemnt, "UWCODE")
                ' Each part is padded to its own field width, so the joined key lines up with the
                ' UWCODE tag key column for column.
                Dim pSearch As String = _dbEngine.PadSearch(_uwCode, UWCode) & _dbEngine.PadSearch(_state, UWState) & _dbEngine.PadSearch(_area, UWArea)
                _retCode = _dbEngine.FindDatabase(_endorsemnt, pSearch)
                Do While _retCode = DbRoutines.RetCode.Success
                    arr.Add(Get_Field_Values())
                    _retCode = _dbEngine.FindDatabaseNext(_endorsemnt, pSearch)
                Loop
            End If
        Catch ex As Exception
            Throw
        Finally
            If _endorsemnt <> 0 Then CloseDatabase()
        End Try
        Return arr
    End Function

    ''' <summary>
    ''' An item with an ID above zero rewrites the record with that ID. An item without one but
    ''' with a name is added under the next ID, which is set on the item. Any other item is
    ''' skipped. True when at least one record was written.
    ''' </summary>
    Public Function UpdateRecord(entItems As List(Of Endorsement)) As Boolean
        Dim result As Boolean = False
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_endorsemnt, "ID")
                For Each entItem As Endorsement In entItems
                    If entItem.ID > 0 Then
                        _retCode = _dbEngine.FindDatabase(_endorsemnt, entItem.ID)
                        If _retCode = DbRoutines.RetCode.Success AndAlso _dbEngine.LockTheRecord(_endorsemnt) Then
                            Set_Field_Values(entItem)
                            If _dbEngine.UnlockTheRecord(_endorsemnt) = 0 Then result = True
                        End If
                    ElseIf Not String.IsNullOrWhiteSpace(entItem.NAME) Then
                        ' The new ID is the last value in the ID tag plus one: after 41 comes 42.
                        entItem.ID = CInt(Val(_dbEngine.GetLastTagValue(_endorsemnt, "ID"))) + 1
                        _retCode = _dbEngine.AddRecordStart(_endorsemnt)
                        If _retCode = DbRoutines.RetCode.Success Then
                            Set_Field_Values(entItem)
                            If _dbEngine.AddRecordFinish(_endorsemnt) = 0 Then result = True
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            Throw
        Finally
            If _endorsemnt <> 0 Then CloseDatabase()
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Marks the endorsement with this ID deleted. True when one was found.
    ''' </summary>
    Public Function DeleteRecord(ID As Integer) As Boolean
        Dim result As Boolean = False
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_endorsemnt, "ID")
                _retCode = _dbEngine.FindDatabase(_endorsemnt, ID)
                If _retCode = DbRoutines.RetCode.Success Then result = _dbEngine.DeleteRecord(_endorsemnt)
            End If
        Catch ex As Exception
            Throw
        Finally
            If _endorsemnt <> 0 Then CloseDatabase()
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Marks every endorsement of this underwriter code, state and area deleted. True when at least
    ''' one was found.
    ''' </summary>
    Public Function DeleteRecord(UWCode As String, UWState As String, UWArea As String) As Boolean
        Dim result As Boolean = False
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_endorsemnt, "UWCODE")
                Dim pSearch As String = _dbEngine.PadSearch(_uwCode, UWCode) & _dbEngine.PadSearch(_state, UWState) & _dbEngine.PadSearch(_area, UWArea)
                ' The tags leave deleted records out, so seeking the same key again finds the next
                ' one still standing.
                _retCode = _dbEngine.FindDatabase(_endorsemnt, pSearch)
                Do While _retCode = DbRoutines.RetCode.Success
                    If Not _dbEngine.DeleteRecord(_endorsemnt) Then Exit Do
                    result = True
                    _retCode = _dbEngine.FindDatabase(_endorsemnt, pSearch)
                Loop
            End If
        Catch ex As Exception
            Throw
        Finally
            If _endorsemnt <> 0 Then CloseDatabase()
        End Try
        Return result
    End Function

    Private Function OpenDatabase() As Boolean
        _endorsemnt = _dbEngine.OpenDatabase(_dataPath & "ENDORSEMNT.DBF")
        If _endorsemnt = 0 Then Return False
        ' Field pointers belong to this handle, so they are fetched again on every open.
        Set_Field_Pointers()
        Return True
    End Function

    Private Sub CloseDatabase()
        If _endorsemnt <> 0 Then _dbEngine.CloseDatabase(_endorsemnt)
        _endorsemnt = 0
    End Sub
End Class
