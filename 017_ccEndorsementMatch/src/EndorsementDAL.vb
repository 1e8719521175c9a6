''' <summary>
''' Reads, writes and deletes endorsement rows in the ENDORSEMNT.DBF table through a DbRoutines
''' engine, and maps each row to the nested Endorsement class. Each public method opens the table,
''' which also resolves the column pointers, then selects an index tag, walks or changes records,
''' and closes the table in its Finally block, so no handle stays open between calls. The table
''' handle, the column pointers and the last return code are instance state shared by the private
''' helpers, so one instance must not run two operations at the same time. Reads turn the table's
''' doubles into two-decimal Decimals, and writes turn them back into Doubles.
''' </summary>
Public Class EndorsementDAL
    ''' <summary>
    ''' Engine that performs every table operation; it is never Nothing after construction, because
    ''' New supplies a fresh one when none is passed.
    ''' </summary>
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle set by OpenDatabase; zero means the table is not open, and both CloseDatabase
    ''' and every Finally block test for that value.
    ''' </summary>
    Private _endorsemnt As Integer = 0
    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' Last engine status, overwritten by each find, skip, lock, unlock and add step and compared
    ''' with DbRoutines.RetCode.Success to drive the loops.
    ''' </summary>
    Private _retCode As Short = 0

    ''' <summary>
    ''' Column pointers, one per table field, valid only for the handle they were resolved against;
    ''' Set_Field_Pointers refreshes them on every open.
    ''' </summary>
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



    ''' <summary>
    ''' Passing Nothing for dbEngine makes the instance build its own DbRoutines. dataPath is joined
    ''' directly to the file name, so it must already end with its path separator.
    ''' </summary>
    Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        _dataPath = dataPath
        If dbEngine Is Nothing Then
            _dbEngine = New DbRoutines()
        Else
            _dbEngine = dbEngine
        End If
    End Sub

    Private Function Initialize_Field_Values() As Endorsement
        ' Empty strings and zeros give a known starting point, so any property that
        ' Get_Field_Values fails to reach still holds a defined value.
        Return New Endorsement() With {
            .ID = 0,
            .UWCODE = String.Empty,
            .STATE = String.Empty,
            .AREA = String.Empty,
            .NAME = String.Empty,
            .PREFIX = String.Empty,
            .TYPE = 0,
            .PERCENT = 0D,
            .AMOUNT = 0D,
            .REMITON = 0D,
            .DOCCLASS = String.Empty,
            .DOCNAME = String.Empty,
            .DOCSUFFIX = String.Empty,
            .MINCHARGE = 0D,
            .MAXCHARGE = 0D,
            .RNDFACTOR = 0D
        }
    End Function

    Private Sub Set_Field_Pointers()
        ' Each column name must exist in the table; any lookup failure is rethrown, so
        ' OpenDatabase fails and the caller's Finally block still closes the handle.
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
        ' Because the item starts from the defaults, a read that throws partway leaves the later
        ' properties empty or zero instead of Nothing.
        Dim entItem As Endorsement = Initialize_Field_Values()

        Try
            entItem.ID = _dbEngine.GetFieldValue_Integer(_id)
            entItem.UWCODE = _dbEngine.GetFieldValue_String(_uwCode).Trim()
            entItem.STATE = _dbEngine.GetFieldValue_String(_state).Trim()
            entItem.AREA = _dbEngine.GetFieldValue_String(_area).Trim()
            entItem.NAME = _dbEngine.GetFieldValue_String(_name).Trim()
            entItem.PREFIX = _dbEngine.GetFieldValue_String(_prefix).Trim()
            entItem.TYPE = _dbEngine.GetFieldValue_Short(_type)
            ' Format with "N2" rounds the double to two decimals as text, and CDec parses that
            ' text back under the current culture; for example 1234.5 becomes "1,234.50" and then
            ' 1234.50 where the comma is the group separator.
            entItem.PERCENT = CDec(Format(_dbEngine.GetFieldValue_Double(_percent), "N2"))
            entItem.AMOUNT = CDec(Format(_dbEngine.GetFieldValue_Double(_amount), "N2"))
            entItem.REMITON = CDec(Format(_dbEngine.GetFieldValue_Double(_remiton), "N2"))
            ' DOCCLASS and DOCNAME keep the stored text as read, without the Trim that is applied
            ' to the other string columns.
            entItem.DOCCLASS = _dbEngine.GetFieldValue_String(_docClass)
            entItem.DOCNAME = _dbEngine.GetFieldValue_String(_docName)
            entItem.DOCSUFFIX = _dbEngine.GetFieldValue_String(_docSuffix).Trim()
            entItem.MINCHARGE = CDec(Format(_dbEngine.GetFieldValue_Double(_minCharge), "N2"))
            entItem.MAXCHARGE = CDec(Format(_dbEngine.GetFieldValue_Double(_maxCharge), "N2"))
            entItem.RNDFACTOR = CDec(Format(_dbEngine.GetFieldValue_Double(_rndFactor), "N2"))

        Catch ex As Exception
            ' A read error is not rethrown: the inner exception is shown if there is one, and the
            ' partly filled item is still returned and added to the caller's list.
            MsgBox(If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ex.ToString()))
        End Try

        Return entItem
    End Function

    ''' <summary>
    ''' Writes into the current record, so callers invoke it only after finding and locking a record
    ''' or after AddRecordStart, and then commit with UnlockTheRecord or AddRecordFinish.
    ''' </summary>
    Private Sub Set_Field_Values(ByVal entItem As Endorsement)
        Try
            With entItem
                _dbEngine.SetFieldValue(_id, .ID)
                _dbEngine.SetFieldValue(_uwCode, .UWCODE, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_state, .STATE, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_area, .AREA, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_name, .NAME, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_prefix, .PREFIX, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_type, .TYPE)
                ' Decimal properties are converted to Double because the numeric columns are
                ' written through the Double overload.
                _dbEngine.SetFieldValue(_percent, CDbl(.PERCENT))
                _dbEngine.SetFieldValue(_amount, CDbl(.AMOUNT))
                _dbEngine.SetFieldValue(_remiton, CDbl(.REMITON))
                _dbEngine.SetFieldValue(_docClass, .DOCCLASS, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_docName, .DOCNAME, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_docSuffix, .DOCSUFFIX, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_minCharge, CDbl(.MINCHARGE))
                _dbEngine.SetFieldValue(_maxCharge, CDbl(.MAXCHARGE))
                _dbEngine.SetFieldValue(_rndFactor, CDbl(.RNDFACTOR))
            End With
        Catch ex As Exception
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' Returns every record whose composite key matches the code, state and area in that order; the
    ''' list is empty when nothing matches or the table cannot be opened.
    ''' </summary>
    Public Function GetRecord(ByVal UWCode As String, ByVal UWState As String, ByVal UWArea As String) As List(Of Endorsement)
        Dim entItems As New List(Of Endorsement)

        Try
            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_endorsemnt, "UWCODE")
                ' Each part is padded by PadSearch against its own column pointer, and the three
                ' parts are joined in code, state and area order, so a change to this order
                ' changes which records match.
                Dim key As String = _dbEngine.PadSearch(_uwCode, UWCode) & _dbEngine.PadSearch(_state, UWState) & _dbEngine.PadSearch(_area, UWArea)
                _retCode = _dbEngine.FindDatabase(_endorsemnt, key)

                ' FindDatabaseNext is given the same key, so the loop keeps collecting while the
                ' next record still matches and stops at the first non-success status.
                Do While _retCode = DbRoutines.RetCode.Success
                    Dim entItem As Endorsement = Get_Field_Values()
                    If Not entItem Is Nothing Then
                        entItems.Add(entItem)
                    End If
                    _retCode = _dbEngine.FindDatabaseNext(_endorsemnt, key)
                Loop
            End If

        Catch ex As Exception
            Throw
        Finally
            ' Runs both on success and on a rethrown exception; a zero handle means the open
            ' failed and OpenDatabase has already closed everything.
            If _endorsemnt <> 0 Then CloseDatabase()
        End Try

        Return entItems
    End Function

    ''' <summary>
    ''' Returns every record in UWCODE tag order by moving to the top and skipping one record at a
    ''' time until the engine stops returning Success.
    ''' </summary>
    Public Function GetRecord() As List(Of Endorsement)
        Dim entItems As New List(Of Endorsement)

        Try
            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_endorsemnt, "UWCODE")
                _retCode = _dbEngine.TopDatabase(_endorsemnt)

                Do While _retCode = DbRoutines.RetCode.Success
                    Dim entItem As Endorsement = Get_Field_Values()
                    If Not entItem Is Nothing Then
                        entItems.Add(entItem)
                    End If
                    _retCode = _dbEngine.SkipDatabase(_endorsemnt, 1)
                Loop
            End If

        Catch ex As Exception
            Throw
        Finally
            If _endorsemnt <> 0 Then CloseDatabase()
        End Try

        Return entItems
    End Function

    ''' <summary>
    ''' Updates items with a positive ID and adds new ones. Returns True once any single item is
    ''' committed, so a True result does not mean every item was saved.
    ''' </summary>
    Public Function UpdateRecord(ByVal entItems As List(Of Endorsement)) As Boolean
        Dim status As Boolean = False

        Try
            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_endorsemnt, "ID")

                For Each entItem As Endorsement In entItems
                    ' A positive ID marks an existing record, which is located through the ID tag,
                    ' locked, overwritten and then unlocked to commit the change.
                    If entItem.ID > 0 Then
                        Dim key As String = _dbEngine.PadSearch(_id, entItem.ID)
                        _retCode = _dbEngine.FindDatabase(_endorsemnt, key)

                        ' An item whose ID is not found, or whose record cannot be locked, is
                        ' skipped without an error and does not set status.
                        If _retCode = DbRoutines.RetCode.Success AndAlso _dbEngine.LockTheRecord(_endorsemnt) = True Then
                            Set_Field_Values(entItem)
                            _retCode = _dbEngine.UnlockTheRecord(_endorsemnt)

                            If _retCode = DbRoutines.RetCode.Success Then
                                status = True
                            End If
                        End If
                    ElseIf Not String.IsNullOrWhiteSpace(entItem.NAME) Then
                        ' A new record gets one more than the last value on the ID tag, for
                        ' example "17" gives 18. The ID is written back onto the caller's object,
                        ' so the caller sees the assigned number. Items that have no positive ID
                        ' and a blank NAME are ignored.
                        Dim newID As Long = CLng(Val(_dbEngine.GetLastTagValue(_endorsemnt, "ID")) + 1)
                        entItem.ID = CInt(newID)

                        ' The new record's fields are filled only after AddRecordStart succeeds,
                        ' and the record is committed by AddRecordFinish.
                        _retCode = _dbEngine.AddRecordStart(_endorsemnt)

                        If _retCode = DbRoutines.RetCode.Success Then
                            Set_Field_Values(entItem)
                            _retCode = _dbEngine.AddRecordFinish(_endorsemnt)

                            If _retCode = DbRoutines.RetCode.Success Then
                                status = True
                            End If
                        End If
                    End If
                Next
            End If

        Catch ex As Exception
            Throw
        Finally
            If _endorsemnt <> 0 Then CloseDatabase()
        End Try

        Return status
    End Function

    ''' <summary>
    ''' Deletes every record matching the ID key and returns True if at least one was removed;
    ''' errors are shown in a message box instead of being thrown, and status still reflects any
    ''' deletions made before the error.
    ''' </summary>
    Public Function DeleteRecord(ByVal ID As Integer) As Boolean
        Dim status As Boolean = False

        Try
            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_endorsemnt, "ID")
                Dim key As String = _dbEngine.PadSearch(_id, ID)
                _retCode = _dbEngine.FindDatabase(_endorsemnt, key)
                Do While _retCode = DbRoutines.RetCode.Success
                    _dbEngine.DeleteRecord(_endorsemnt)
                    status = True
                    ' After each delete the same key is searched again instead of skipping, so the
                    ' loop ends only when the find no longer returns Success for that key.
                    _retCode = _dbEngine.FindDatabase(_endorsemnt, key)
                Loop
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            If _endorsemnt <> 0 Then CloseDatabase()
        End Try

        Return status
    End Function

    ''' <summary>
    ''' Same delete loop as the ID overload, but matched on the composite code, state and area key
    ''' built in the same order as in GetRecord.
    ''' </summary>
    Public Function DeleteRecord(ByVal UWCode As String, ByVal uwState As String, ByVal uwArea As String) As Boolean
        Dim status As Boolean = False

        Try
            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_endorsemnt, "UWCODE")
                Dim key As String = _dbEngine.PadSearch(_uwCode, UWCode) & _dbEngine.PadSearch(_state, uwState) & _dbEngine.PadSearch(_area, uwArea)
                _retCode = _dbEngine.FindDatabase(_endorsemnt, key)
                Do While _retCode = DbRoutines.RetCode.Success
                    _dbEngine.DeleteRecord(_endorsemnt)
                    status = True
                    _retCode = _dbEngine.FindDatabase(_endorsemnt, key)
                Loop
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            If _endorsemnt <> 0 Then CloseDatabase()
        End Try

        Return status
    End Function

    Private Function OpenDatabase() As Boolean
        ' The engine returns zero when the file cannot be opened, and the code treats that value
        ' as failure.
        _endorsemnt = _dbEngine.OpenDatabase(_dataPath & "ENDORSEMNT.DBF")
        If _endorsemnt = 0 Then
            ' On failure the engine closes every database it has open, not only this table.
            _dbEngine.CloseDatabasesAll()
            Return False
        Else
            ' Pointers are resolved again on each open because they belong to the handle that was
            ' just returned.
            Set_Field_Pointers()
            Return True
        End If
    End Function

    Private Sub CloseDatabase()
        If _endorsemnt <> 0 Then _dbEngine.CloseDatabase(_endorsemnt)
        ' Resetting the handle to zero lets the Finally checks and later calls see that the table
        ' is closed.
        _endorsemnt = 0
    End Sub

    ''' <summary>
    ''' Plain data holder for one table row; every field is either a value type or a string.
    ''' </summary>
    Public Class Endorsement
        Private _id As Integer
        Private _uwCode As String
        Private _state As String
        Private _area As String
        Private _name As String
        Private _prefix As String
        Private _type As Short
        Private _percent As Decimal
        Private _amount As Decimal
        Private _remiton As Decimal
        Private _docClass As String
        Private _docName As String
        Private _docSuffix As String
        Private _minCharge As Decimal
        Private _maxCharge As Decimal
        Private _rndFactor As Decimal

        Public Sub New()
        End Sub

        Public Function Copy() As Endorsement
            ' MemberwiseClone makes a shallow copy, but since every field is a value type or an
            ' immutable string, changing the copy never changes the original.
            Return CType(MemberwiseClone(), Endorsement)
        End Function

        Public Property ID() As Integer
            Get
                Return _id
            End Get
            Set(ByVal value As Integer)
                _id = value
            End Set
        End Property

        Public Property UWCODE() As String
            Get
                Return _uwCode
            End Get
            Set(ByVal value As String)
                _uwCode = value
            End Set
        End Property

        Public Property [STATE]() As String
            Get
                Return _state
            End Get
            Set(ByVal value As String)
                _state = value
            End Set
        End Property

        Public Property AREA() As String
            Get
                Return _area
            End Get
            Set(ByVal value As String)
                _area = value
            End Set
        End Property

        Public Property NAME() As String
            Get
                Return _name
            End Get
            Set(ByVal value As String)
                _name = value
            End Set
        End Property

        Public Property PREFIX() As String
            Get
                Return _prefix
            End Get
            Set(ByVal value As String)
                _prefix = value
            End Set
        End Property

        ''' <summary>
        ''' Filled from the table through GetFieldValue_Short and written back through the engine's
        ''' default SetFieldValue overload.
        ''' </summary>
        Public Property TYPE() As Short
            Get
                Return _type
            End Get
            Set(ByVal value As Short)
                _type = value
            End Set
        End Property

        ''' <summary>
        ''' When loaded through Get_Field_Values, this and the other Decimal properties hold values
        ''' already rounded to two decimals.
        ''' </summary>
        Public Property PERCENT() As Decimal
            Get
                Return _percent
            End Get
            Set(ByVal value As Decimal)
                _percent = value
            End Set
        End Property

        Public Property AMOUNT() As Decimal
            Get
                Return _amount
            End Get
            Set(ByVal value As Decimal)
                _amount = value
            End Set
        End Property

        Public Property REMITON() As Decimal
            Get
                Return _remiton
            End Get
            Set(ByVal value As Decimal)
                _remiton = value
            End Set
        End Property

        Public Property DOCCLASS() As String
            Get
                Return _docClass
            End Get
            Set(ByVal value As String)
                _docClass = value
            End Set
        End Property

        Public Property DOCNAME() As String
            Get
                Return _docName
            End Get
            Set(ByVal value As String)
                _docName = value
            End Set
        End Property

        Public Property DOCSUFFIX() As String
            Get
                Return _docSuffix
            End Get
            Set(ByVal value As String)
                _docSuffix = value
            End Set
        End Property

        Public Property MINCHARGE() As Decimal
            Get
                Return _minCharge
            End Get
            Set(ByVal value As Decimal)
                _minCharge = value
            End Set
        End Property

        Public Property MAXCHARGE() As Decimal
            Get
                Return _maxCharge
            End Get
            Set(ByVal value As Decimal)
                _maxCharge = value
            End Set
        End Property

        Public Property RNDFACTOR() As Decimal
            Get
                Return _rndFactor
            End Get
            Set(ByVal value As Decimal)
                _rndFactor = value
            End Set
        End Property

    End Class
End Class
