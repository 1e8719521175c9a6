' Reads and writes endorsement rows in the ENDORSEMNT.DBF table through a DbRoutines engine that
' the caller passes in. Each public call opens the table, caches one field pointer per column,
' does its work and closes the table in a Finally block. The handle and pointers kept in instance
' fields are therefore valid only inside a single call. Lookups seek the UWCODE tag with a padded
' composite key and walk the matches with FindDatabaseNext. Saves seek the ID tag to overwrite an
' existing row under a record lock, or append a new row numbered one past the highest ID.
Imports welteTix.Model

Public Class EndorsementDAL
    Dim _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle returned by DbRoutines.OpenDatabase. Zero means the table is not open, which
    ''' CloseDatabase and each Finally block test before closing.
    ''' </summary>
    Dim _endorsemnt As Integer = 0
    Dim _dataPath As String = String.Empty
    ''' <summary>
    ''' Last status from DbRoutines, compared with RetCode.Success to decide whether a seek, unlock
    ''' or add worked.
    ''' </summary>
    Dim _retCode As Short = 0
    ''' <summary>
    ''' The pointers from here down are filled by Set_Field_Pointers after each open and passed to
    ''' every GetFieldValue, SetFieldValue and PadSearch call. They stay zero until the first
    ''' successful open.
    ''' </summary>
    Dim _id As Integer = 0
    Dim _uwCode As Integer = 0
    Dim _state As Integer = 0
    Dim _area As Integer = 0
    Dim _name As Integer = 0
    Dim _prefix As Integer = 0
    Dim _type As Integer = 0
    Dim _percent As Integer = 0
    Dim _amount As Integer = 0
    Dim _remiton As Integer = 0
    Dim _docClass As Integer = 0
    Dim _docName As Integer = 0
    Dim _docSuffix As Integer = 0
    Dim _minCharge As Integer = 0
    Dim _maxCharge As Integer = 0
    Dim _rndFactor As Integer = 0

    Public Sub New(dataPath As String, dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = dbEngine
    End Sub

    ''' <summary>
    ''' Supplies defaults so that a record whose read fails part-way holds empty strings and zeros,
    ''' not Nothing, in the fields not yet filled.
    ''' </summary>
    Private Function Initialize_Field_Values() As Model.Endorsement
        Return New Model.Endorsement() With {
            .ID = 0,
            .UWCODE = String.Empty,
            .STATE = String.Empty,
            .AREA = String.Empty,
            .NAME = String.Empty,
            .TYPE = 0,
            .PERCENT = 0.0,
            .AMOUNT = 0.0,
            .REMITON = 0.0,
            .DOCCLASS = String.Empty,
            .DOCNAME = String.Empty,
            .DOCSUFFIX = String.Empty,
            .MINCHARGE = 0.0,
            .MAXCHARGE = 0.0,
            .RNDFACTOR = 0.0
            }
    End Function

    ''' <summary>
    ''' Must run right after OpenDatabase gets a handle and before any field is read or written,
    ''' because every pointer is obtained from the current handle. Any lookup failure propagates to
    ''' the caller.
    ''' </summary>
    Private Sub Set_Field_Pointers()
        Try
            ''Initialize the data pointer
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

    ''' <summary>
    ''' Copies the fields of the record the engine is currently positioned on. A read error is shown
    ''' in a message box instead of being thrown, and the partly filled record is still returned, so
    ''' callers always receive an object.
    ''' </summary>
    Private Function Get_Field_Values() As Model.Endorsement

        Dim transDet As Model.Endorsement = Initialize_Field_Values()

        Try
            transDet.ID = _dbEngine.GetFieldValue_Integer(_id)
            ' Text fields are trimmed of padding, except DOCCLASS and DOCNAME, which are returned
            ' exactly as stored.
            transDet.UWCODE = _dbEngine.GetFieldValue_String(_uwCode).Trim()
            transDet.STATE = _dbEngine.GetFieldValue_String(_state).Trim()
            transDet.AREA = _dbEngine.GetFieldValue_String(_area).Trim()
            transDet.NAME = _dbEngine.GetFieldValue_String(_name).Trim()
            transDet.TYPE = _dbEngine.GetFieldValue_Integer(_type)
            ' Numeric fields are rounded through an "N2" string before being assigned back. For
            ' example, a stored 2.456 becomes the text "2.46" and then the value 2.46.
            transDet.PERCENT = Format(_dbEngine.GetFieldValue_Double(_percent), "N2")
            transDet.AMOUNT = Format(_dbEngine.GetFieldValue_Double(_amount), "N2")
            transDet.REMITON = Format(_dbEngine.GetFieldValue_Double(_remiton), "N2")
            transDet.DOCCLASS = _dbEngine.GetFieldValue_String(_docClass)
            transDet.DOCNAME = _dbEngine.GetFieldValue_String(_docName)
            transDet.DOCSUFFIX = _dbEngine.GetFieldValue_String(_docSuffix).Trim()
            transDet.MINCHARGE = Format(_dbEngine.GetFieldValue_Double(_minCharge), "N2")
            transDet.MAXCHARGE = Format(_dbEngine.GetFieldValue_Double(_maxCharge), "N2")
            transDet.RNDFACTOR = Format(_dbEngine.GetFieldValue_Double(_rndFactor), "N2")


        Catch ex As Exception
            MsgBox(If(ex.InnerException, ex).ToString)
        End Try

        Return transDet

    End Function

    ''' <summary>
    ''' Writes the item onto the record the engine is positioned on or is adding, so a successful
    ''' seek and lock, or AddRecordStart, must come first. Errors propagate to the caller.
    ''' </summary>
    Private Sub Set_Field_Values(entItem As Model.Endorsement)
        Try
            With entItem

                _dbEngine.SetFieldValue(_id, .ID)
                _dbEngine.SetFieldValue(_uwCode, .UWCODE)
                _dbEngine.SetFieldValue(_state, .STATE)
                _dbEngine.SetFieldValue(_area, .AREA)
                _dbEngine.SetFieldValue(_name, .NAME)
                ' TYPE is sent as its string form, so 3 is written as "3".
                _dbEngine.SetFieldValue(_type, CStr(.TYPE))
                ' A nullable numeric with no value is skipped, which leaves whatever the record
                ' already holds in that column.
                If .PERCENT.HasValue Then _dbEngine.SetFieldValue(_percent, .PERCENT.Value)
                If .AMOUNT.HasValue Then _dbEngine.SetFieldValue(_amount, .AMOUNT.Value)
                If .REMITON.HasValue Then _dbEngine.SetFieldValue(_remiton, .REMITON.Value)
                If .MINCHARGE.HasValue Then _dbEngine.SetFieldValue(_minCharge, .MINCHARGE.Value)
                If .MAXCHARGE.HasValue Then _dbEngine.SetFieldValue(_maxCharge, .MAXCHARGE.Value)
                If .RNDFACTOR.HasValue Then _dbEngine.SetFieldValue(_rndFactor, .RNDFACTOR.Value)
                _dbEngine.SetFieldValue(_docClass, .DOCCLASS)
                _dbEngine.SetFieldValue(_docName, .DOCNAME)
                _dbEngine.SetFieldValue(_docSuffix, .DOCSUFFIX)

            End With
        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Returns all rows that match the code, state and area, in UWCODE tag order. The list is empty
    ''' when nothing matches or the table cannot be opened.
    ''' </summary>
    Function GetRecord(ByVal UWCode As String, UWState As String, UWArea As String) As List(Of Model.Endorsement)
        Dim result As New List(Of Model.Endorsement)
        Try
            If OpenDatabase() = True Then
                Dim tagName As String = "UWCODE"
                _dbEngine.SelectTag(_endorsemnt, tagName)
                ' The key joins the padded values in the order UWCODE, STATE, AREA.
                ' FindDatabaseNext reuses the same key, so the loop stops at the first status
                ' other than Success.
                Dim pSearch As String = _dbEngine.PadSearch(_uwCode, UWCode) & _dbEngine.PadSearch(_state, UWState) & _dbEngine.PadSearch(_area, UWArea)
                _retCode = _dbEngine.FindDatabase(_endorsemnt, pSearch)
                Do While _retCode = DbRoutines.RetCode.Success
                    Dim transDet As Model.Endorsement = Get_Field_Values()
                    If transDet IsNot Nothing Then
                        result.Add(transDet)
                    End If
                    _retCode = _dbEngine.FindDatabaseNext(_endorsemnt, pSearch)
                Loop
            End If

        Catch ex As Exception
            Throw
        Finally
            ' Runs on both success and error, so the table is closed before an exception reaches
            ' the caller.
            If _endorsemnt <> 0 Then CloseDatabase()
        End Try

        Return result

    End Function


    ''' <summary>
    ''' Works like the three-argument overload but matches only code and state, so rows for every
    ''' area of that state are returned.
    ''' </summary>
    Function GetRecord(ByVal UWCode As String, UWState As String) As List(Of Model.Endorsement)
        Dim result As New List(Of Model.Endorsement)
        Try
            If OpenDatabase() = True Then
                Dim tagName As String = "UWCODE"
                _dbEngine.SelectTag(_endorsemnt, tagName)
                Dim pSearch As String = _dbEngine.PadSearch(_uwCode, UWCode) & _dbEngine.PadSearch(_state, UWState)
                _retCode = _dbEngine.FindDatabase(_endorsemnt, pSearch)
                Do While _retCode = DbRoutines.RetCode.Success
                    Dim transDet As Model.Endorsement = Get_Field_Values()
                    If transDet IsNot Nothing Then
                        result.Add(transDet)
                    End If
                    _retCode = _dbEngine.FindDatabaseNext(_endorsemnt, pSearch)
                Loop
            End If

        Catch ex As Exception
            Throw
        Finally
            If _endorsemnt <> 0 Then CloseDatabase()
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Saves each item in list order and returns True if at least one item was written. Once set,
    ''' the result never goes back to False. For example, three items of which only the second is
    ''' written still give True.
    ''' </summary>
    Function UpdateRecord(entItems As List(Of Model.Endorsement)) As Boolean
        Dim result As Boolean = False
        Try

            If OpenDatabase() = True Then

                _dbEngine.SelectTag(_endorsemnt, "ID")
                For Each transDet As Model.Endorsement In entItems
                    ' A positive ID means an existing row, which is found by the ID tag and
                    ' overwritten in place. Otherwise the item is appended only when NAME is not
                    ' blank, and is skipped when it is blank.
                    If transDet.ID > 0 Then
                        Dim pSearch As String = _dbEngine.PadSearch(_id, transDet.ID)
                        _retCode = _dbEngine.FindDatabase(_endorsemnt, pSearch)

                        ' The record is written only if it is found and the lock is obtained. If
                        ' not, no record changes and no success is counted for this item.
                        If _retCode = DbRoutines.RetCode.Success AndAlso _dbEngine.LockTheRecord(_endorsemnt) = True Then
                            Set_Field_Values(transDet)
                            _retCode = _dbEngine.UnlockTheRecord(_endorsemnt)
                            If _retCode = DbRoutines.RetCode.Success Then
                                result = True
                            End If
                        End If

                    Else

                        'Have a Name Endorsement Name, so write the record
                        If Not String.IsNullOrWhiteSpace(transDet.NAME) Then

                            ' A new row gets the highest ID on the ID tag plus one. Val turns the
                            ' tag text into a number, so a last value of "41" gives 42 and an
                            ' empty value gives 1.
                            Dim tmpID As Double = Val(_dbEngine.GetLastTagValue(_endorsemnt, "ID")) + 1

                            _retCode = _dbEngine.AddRecordStart(_endorsemnt)
                            If _retCode = DbRoutines.RetCode.Success Then
                                ' The new ID is stored on the caller's object, so the caller can
                                ' read the assigned ID after the call.
                                transDet.ID = tmpID
                                Set_Field_Values(transDet)
                                _retCode = _dbEngine.AddRecordFinish(_endorsemnt)
                                If _retCode = DbRoutines.RetCode.Success Then
                                    result = True
                                End If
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

        Return result
    End Function

    ''' <summary>
    ''' Single-item form of the list overload. It returns True only if this item was updated or
    ''' appended, and it sets entItem.ID when a new row is added.
    ''' </summary>
    Function UpdateRecord(entItem As Model.Endorsement) As Boolean
        Dim result As Boolean = False
        Try

            If OpenDatabase() = True Then

                _dbEngine.SelectTag(_endorsemnt, "ID")
                If entItem.ID > 0 Then
                    Dim pSearch As String = _dbEngine.PadSearch(_id, entItem.ID)
                    _retCode = _dbEngine.FindDatabase(_endorsemnt, pSearch)

                    If _retCode = DbRoutines.RetCode.Success AndAlso _dbEngine.LockTheRecord(_endorsemnt) = True Then
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.UnlockTheRecord(_endorsemnt)
                        If _retCode = DbRoutines.RetCode.Success Then
                            result = True
                        End If
                    End If

                Else

                    'Have a Name Endorsement Name, so write the record
                    If Not String.IsNullOrWhiteSpace(entItem.NAME) Then

                        Dim tmpID As Double = Val(_dbEngine.GetLastTagValue(_endorsemnt, "ID")) + 1

                        _retCode = _dbEngine.AddRecordStart(_endorsemnt)
                        If _retCode = DbRoutines.RetCode.Success Then
                            entItem.ID = tmpID
                            Set_Field_Values(entItem)
                            _retCode = _dbEngine.AddRecordFinish(_endorsemnt)
                            If _retCode = DbRoutines.RetCode.Success Then
                                result = True
                            End If
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            Throw
        Finally
            If _endorsemnt <> 0 Then CloseDatabase()
        End Try

        Return result
    End Function

    Private Function OpenDatabase() As Boolean

        Dim result As Boolean
        Dim path As String = String.Empty

        ' Drops the last six characters of the data path, upper-cases the rest and appends the
        ' UNDERWRITERS folder. For example, "C:\WTX123456" becomes "C:\WTX\UNDERWRITERS\". A path
        ' shorter than six characters makes Substring throw.
        path = _dataPath.ToUpper.Substring(0, _dataPath.Length - 6) & "\UNDERWRITERS\"

        ' A zero handle means the open failed. The caller then skips all work and returns its
        ' empty list or False.
        _endorsemnt = _dbEngine.OpenDatabase(path & "ENDORSEMNT.DBF")
        If _endorsemnt = 0 Then
            result = False
        Else
            ' Pointers are fetched again on every open because they come from the handle just
            ' returned.
            Set_Field_Pointers()
            result = True
        End If

        Return result

    End Function

    ''' <summary>
    ''' Also works when nothing is open. It always resets the handle to zero, so a later Finally
    ''' block does not close the table a second time.
    ''' </summary>
    Private Sub CloseDatabase()
        If _endorsemnt <> 0 Then
            _dbEngine.CloseDatabase(_endorsemnt)
        End If
        _endorsemnt = 0
    End Sub


End Class
