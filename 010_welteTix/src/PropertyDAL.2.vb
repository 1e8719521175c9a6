Imports welteTix.ccLink

Public Class PropertyDAL
    Private _dbEngine As DbRoutines = Nothing
    Private _property As Integer = 0

    Private _dataPath As String = String.Empty
    Private _retCode As Short = 0

    Private _pFileNo As Integer = 0
    Private _propIdent As Integer = 0
    Private _propStreet As Integer = 0
    Private _propCity As Integer = 0
    Private _propState As Integer = 0
    Private _propZip As Integer = 0
    Private _propCounty As Integer = 0
    Private _propTwnshp As Integer = 0
    Private _taxCatNm As Integer = 0
    Private _bookNo As Integer = 0
    Private _pageNo As Integer = 0
    Private _lotNo As Integer = 0
    Private _blockNo As Integer = 0
    Private _unitNo As Integer = 0
    Private _weekNo As Integer = 0
    Private _section As Integer = 0
    Private _landLot As Integer = 0
    Private _district As Integer = 0
    Private _subdCondo As Integer = 0
    Private _shortLegal As Integer = 0
    Private _propTaxYr As Integer = 0
    Private _ctyTaxBase As Integer = 0
    Private _parcelId As Integer = 0
    Private _asesLand As Integer = 0
    Private _asesImprov As Integer = 0
    Private _asesOther As Integer = 0
    Private _asesTotal As Integer = 0
    Private _asesTaxes As Integer = 0
    Private _asesInfo As Integer = 0
    Private _propType As Integer = 0

    ''' <summary>
    ''' When no engine is passed in, this class creates its own. A shared engine lets other code see
    ''' the same open tables.
    ''' </summary>
    Public Sub New(dataPath As String, dbEngine As DbRoutines)
        _dataPath = dataPath
        If dbEngine Is Nothing Then
            _dbEngine = New DbRoutines
        Else
            _dbEngine = dbEngine
        End If
    End Sub

    ''' <summary>
    ''' Defaults used for a new entity and for fields a failed read did not reach. PROPIDENT is -1
    ''' and the assessed amounts are 0.
    ''' </summary>
    Public Function Initialize_Field_Values() As [PROPERTY]
        Return New [PROPERTY] With {
            .PROPIDENT = -1,
            .PROPSTREET = String.Empty,
            .PROPCITY = String.Empty,
            .PROPSTATE = String.Empty,
            .PROPZIP = String.Empty,
            .PROPCOUNTY = String.Empty,
            .PROPTWNSHP = String.Empty,
            .TAXCATNM = String.Empty,
            .LANDLOT = String.Empty,
            .DISTRICT = String.Empty,
            .SECTION = String.Empty,
            .BOOKNO = String.Empty,
            .PAGENO = String.Empty,
            .LOTNO = String.Empty,
            .BLOCKNO = String.Empty,
            .UNITNO = String.Empty,
            .WEEKNO = String.Empty,
            .SUBDCONDO = String.Empty,
            .SHORTLEGAL = String.Empty,
            .PROPTAXYR = String.Empty,
            .CTYTAXBASE = String.Empty,
            .PARCELID = String.Empty,
            .ASESLAND = 0D,
            .ASESIMPROV = 0D,
            .ASESOTHER = 0D,
            .ASESTOTAL = 0D,
            .ASESTAXES = String.Empty,
            .ASESINFO = String.Empty,
            .PROPTYPE = String.Empty
        }
    End Function

    ''' <summary>
    ''' Field pointers are taken from the current table handle, so they are refreshed on every open.
    ''' Pointers from an earlier open must not be reused.
    ''' </summary>
    Private Sub Set_Field_Pointers()
        Try
            _pFileNo = _dbEngine.GetFieldPointer(_property, "PFILENO")

            _propIdent = _dbEngine.GetFieldPointer(_property, "PROPIDENT")
            _propStreet = _dbEngine.GetFieldPointer(_property, "PROPSTREET")
            _propCity = _dbEngine.GetFieldPointer(_property, "PROPCITY")
            _propState = _dbEngine.GetFieldPointer(_property, "PROPSTATE")
            _propZip = _dbEngine.GetFieldPointer(_property, "PROPZIP")
            _propCounty = _dbEngine.GetFieldPointer(_property, "PROPCOUNTY")
            _propTwnshp = _dbEngine.GetFieldPointer(_property, "PROPTWNSHP")
            _taxCatNm = _dbEngine.GetFieldPointer(_property, "TAXCATNM")
            _landLot = _dbEngine.GetFieldPointer(_property, "LANDLOT")
            _district = _dbEngine.GetFieldPointer(_property, "DISTRICT")
            _section = _dbEngine.GetFieldPointer(_property, "SECTION")
            _bookNo = _dbEngine.GetFieldPointer(_property, "BOOKNO")
            _pageNo = _dbEngine.GetFieldPointer(_property, "PAGENO")
            _lotNo = _dbEngine.GetFieldPointer(_property, "LOTNO")
            _blockNo = _dbEngine.GetFieldPointer(_property, "BLOCKNO")
            _unitNo = _dbEngine.GetFieldPointer(_property, "UNITNO")
            _weekNo = _dbEngine.GetFieldPointer(_property, "WEEKNO")
            _subdCondo = _dbEngine.GetFieldPointer(_property, "SUBDCONDO")
            _shortLegal = _dbEngine.GetFieldPointer(_property, "SHORTLEGAL")
            _propTaxYr = _dbEngine.GetFieldPointer(_property, "PROPTAXYR")
            _ctyTaxBase = _dbEngine.GetFieldPointer(_property, "CTYTAXBASE")
            _parcelId = _dbEngine.GetFieldPointer(_property, "PARCELID")
            _asesLand = _dbEngine.GetFieldPointer(_property, "ASESLAND")
            _asesImprov = _dbEngine.GetFieldPointer(_property, "ASESIMPROV")
            _asesOther = _dbEngine.GetFieldPointer(_property, "ASESOTHER")
            _asesTotal = _dbEngine.GetFieldPointer(_property, "ASESTOTAL")
            _asesTaxes = _dbEngine.GetFieldPointer(_property, "ASESTAXES")
            _asesInfo = _dbEngine.GetFieldPointer(_property, "ASESINFO")
            _propType = _dbEngine.GetFieldPointer(_property, "PROPTYPE")
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Reads the record the engine is currently positioned on. OpenDatabase must have run first so
    ''' the field pointers match the open handle.
    ''' </summary>
    Private Function Get_Field_Values() As [PROPERTY]
        Dim entProperty As [PROPERTY] = Initialize_Field_Values()

        Try
            ' Get all the field values for the PROPERTY record (object)...
            entProperty.PROPIDENT = _dbEngine.GetFieldValue_Integer(_propIdent)
            entProperty.PROPSTREET = _dbEngine.GetFieldValue_String(_propStreet)
            entProperty.PROPCITY = _dbEngine.GetFieldValue_String(_propCity)
            entProperty.PROPSTATE = _dbEngine.GetFieldValue_String(_propState)
            entProperty.PROPZIP = _dbEngine.GetFieldValue_String(_propZip)
            entProperty.PROPCOUNTY = _dbEngine.GetFieldValue_String(_propCounty)
            entProperty.PROPTWNSHP = _dbEngine.GetFieldValue_String(_propTwnshp)
            entProperty.TAXCATNM = _dbEngine.GetFieldValue_String(_taxCatNm)
            entProperty.LANDLOT = _dbEngine.GetFieldValue_String(_landLot)
            entProperty.DISTRICT = _dbEngine.GetFieldValue_String(_district)
            entProperty.SECTION = _dbEngine.GetFieldValue_String(_section)
            entProperty.BOOKNO = _dbEngine.GetFieldValue_String(_bookNo)
            entProperty.PAGENO = _dbEngine.GetFieldValue_String(_pageNo)
            entProperty.LOTNO = _dbEngine.GetFieldValue_String(_lotNo)
            entProperty.BLOCKNO = _dbEngine.GetFieldValue_String(_blockNo)
            entProperty.UNITNO = _dbEngine.GetFieldValue_String(_unitNo)
            entProperty.WEEKNO = _dbEngine.GetFieldValue_String(_weekNo)
            entProperty.SUBDCONDO = _dbEngine.GetFieldValue_String(_subdCondo)
            entProperty.SHORTLEGAL = _dbEngine.GetFieldValue_Memo(_shortLegal)
            entProperty.PROPTAXYR = _dbEngine.GetFieldValue_String(_propTaxYr)
            entProperty.CTYTAXBASE = _dbEngine.GetFieldValue_String(_ctyTaxBase)
            entProperty.PARCELID = _dbEngine.GetFieldValue_String(_parcelId)
            entProperty.ASESLAND = _dbEngine.GetFieldValue_Double(_asesLand)
            entProperty.ASESIMPROV = _dbEngine.GetFieldValue_Double(_asesImprov)
            entProperty.ASESOTHER = _dbEngine.GetFieldValue_Double(_asesOther)
            entProperty.ASESTOTAL = _dbEngine.GetFieldValue_Double(_asesTotal)
            entProperty.ASESTAXES = _dbEngine.GetFieldValue_Memo(_asesTaxes)
            entProperty.ASESINFO = _dbEngine.GetFieldValue_Memo(_asesInfo)
            entProperty.PROPTYPE = _dbEngine.GetFieldValue_String(_propType)
        Catch ex As Exception
            ' The error is shown and not thrown. The caller gets the entity with every field read
            ' before the failure, and defaults from Initialize_Field_Values for the rest.
            MsgBox(If(ex.InnerException, ex).ToString)
        End Try

        Return entProperty
    End Function

    Public Function Get_Field_Values(fileNo As String) As List(Of [PROPERTY])
        Dim arrayRecords As New List(Of [PROPERTY])
        Try
            Dim entProperty As [PROPERTY]
            ' Upper-cased so the key matches PFILENO as CreateNewRecord stores it.
            fileNo = fileNo.ToUpper

            ' Set the tag field...
            _dbEngine.SelectTag(_property, "PFILENO")
            ' The same padded key is passed to every FindDatabaseNext call, so the loop stays on
            ' records of this file.
            Dim searchFor = _dbEngine.PadSearch(_pFileNo, fileNo)
            _retCode = _dbEngine.FindDatabase(_property, searchFor)

            ' Any non-zero return code ends the scan, including one for a failed search. An
            ' unknown file gives an empty list.
            While _retCode = 0
                entProperty = Get_Field_Values()
                If (Not entProperty Is Nothing) Then
                    arrayRecords.Add(entProperty)
                End If
                _retCode = _dbEngine.FindDatabaseNext(_property, searchFor)
            End While
        Catch ex As Exception
            Throw
        End Try
        Return arrayRecords
    End Function

    ''' <summary>
    ''' propNumber is 1-based: 1 returns the first record for the file. If it is larger than the
    ''' number of matching records, Nothing is returned.
    ''' </summary>
    Public Function Get_Field_Values(fileNo As String, propNumber As Short) As [PROPERTY]
        Dim retVal As [PROPERTY] = Nothing

        Dim propCount As Short = 0
        Try
            fileNo = fileNo.ToUpper

            ' Set the tag field...
            _dbEngine.SelectTag(_property, "PFILENO")
            Dim searchFor = _dbEngine.PadSearch(_pFileNo, fileNo)
            _retCode = _dbEngine.FindDatabase(_property, searchFor)

            While _retCode = 0
                propCount += 1
                If (propCount = propNumber) Then
                    Exit While
                End If
                _retCode = _dbEngine.FindDatabaseNext(_property, searchFor)
            End While
            ' propCount only equals propNumber when the loop stopped on the wanted record. When
            ' the search runs out first, propCount holds the match count instead.
            If propCount = propNumber Then
                retVal = Get_Field_Values()
            End If
        Catch ex As Exception
            Throw
        End Try
        Return retVal
    End Function

    ''' <summary>
    ''' propNo is 1-based, like propNumber in the reader. If there are fewer matches than propNo, or
    ''' the lock fails, nothing is written. Errors are shown in a message box and not thrown, and
    ''' the result is 0 in every case.
    ''' </summary>
    Public Function Set_Field_Values(entProperty As [PROPERTY], propNo As Integer, fileNo As String) As Integer
        Dim recCount As Integer = 0
        Try
            fileNo = fileNo.ToUpper

            ' Set the tag field...
            _dbEngine.SelectTag(_property, "PFILENO")
            _retCode = _dbEngine.SeekDatabase(_property, _pFileNo, fileNo)
            While _retCode = 0
                recCount = recCount + 1
                If (recCount = propNo) Then
                    Exit While
                End If
                _retCode = _dbEngine.SeekDatabaseNext(_property, _pFileNo, fileNo)
            End While

            ' A return code of 0 here means the loop stopped on record propNo, and the engine is
            ' still positioned on that record.
            If _retCode = 0 Then
                If _dbEngine.LockTheRecord(_property) Then
                    With entProperty
                        ' Set all the field values for the PROPERTY record (object)...
                        _dbEngine.SetFieldValue(_propIdent, .PROPIDENT.Value)
                        _dbEngine.SetFieldValue(_propStreet, .PROPSTREET)
                        _dbEngine.SetFieldValue(_propCity, .PROPCITY)
                        _dbEngine.SetFieldValue(_propState, .PROPSTATE)
                        _dbEngine.SetFieldValue(_propZip, .PROPZIP)
                        _dbEngine.SetFieldValue(_propCounty, .PROPCOUNTY)
                        _dbEngine.SetFieldValue(_propTwnshp, .PROPTWNSHP)
                        _dbEngine.SetFieldValue(_taxCatNm, .TAXCATNM)
                        _dbEngine.SetFieldValue(_landLot, .LANDLOT)
                        _dbEngine.SetFieldValue(_district, .DISTRICT)
                        _dbEngine.SetFieldValue(_section, .SECTION)
                        _dbEngine.SetFieldValue(_bookNo, .BOOKNO)
                        _dbEngine.SetFieldValue(_pageNo, .PAGENO)
                        _dbEngine.SetFieldValue(_lotNo, .LOTNO)
                        _dbEngine.SetFieldValue(_blockNo, .BLOCKNO)
                        _dbEngine.SetFieldValue(_unitNo, .UNITNO)
                        _dbEngine.SetFieldValue(_weekNo, .WEEKNO)
                        _dbEngine.SetFieldValue(_subdCondo, .SUBDCONDO)
                        _dbEngine.SetFieldValue(_shortLegal, .SHORTLEGAL, 2)
                        _dbEngine.SetFieldValue(_propTaxYr, .PROPTAXYR)
                        _dbEngine.SetFieldValue(_ctyTaxBase, .CTYTAXBASE)
                        _dbEngine.SetFieldValue(_parcelId, .PARCELID)
                        ' A null assessed value is skipped, so the value already stored in that
                        ' field stays as it was.
                        If .ASESLAND.HasValue Then
                            _dbEngine.SetFieldValue(_asesLand, CDbl(.ASESLAND.Value))
                        End If
                        If .ASESIMPROV.HasValue Then
                            _dbEngine.SetFieldValue(_asesImprov, CDbl(.ASESIMPROV.Value))
                        End If
                        If .ASESOTHER.HasValue Then
                            _dbEngine.SetFieldValue(_asesOther, CDbl(.ASESOTHER.Value))
                        End If
                        If .ASESTOTAL.HasValue Then
                            _dbEngine.SetFieldValue(_asesTotal, CDbl(.ASESTOTAL.Value))
                        End If
                        _dbEngine.SetFieldValue(_asesTaxes, .ASESTAXES, 2)
                        _dbEngine.SetFieldValue(_asesInfo, .ASESINFO, 2)
                        _dbEngine.SetFieldValue(_propType, .PROPTYPE)
                    End With

                    ' Unlock record...
                    _retCode = _dbEngine.UnlockTheRecord(_property)
                End If
            End If
        Catch ex As Exception
            MsgBox(If(ex.InnerException, ex).ToString)
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Writes into the record started by AddRecordStart and does not lock anything. Errors are
    ''' shown in a message box, and the result is always 0.
    ''' </summary>
    Public Function Set_Field_Values_Add(entProperty As [PROPERTY]) As Integer
        Try
            With entProperty
                ' Set all the field values for the PROPERTY record (object)...
                _dbEngine.SetFieldValue(_propIdent, .PROPIDENT.Value)
                _dbEngine.SetFieldValue(_propStreet, .PROPSTREET)
                _dbEngine.SetFieldValue(_propCity, .PROPCITY)
                _dbEngine.SetFieldValue(_propState, .PROPSTATE)
                _dbEngine.SetFieldValue(_propZip, .PROPZIP)
                _dbEngine.SetFieldValue(_propCounty, .PROPCOUNTY)
                _dbEngine.SetFieldValue(_propTwnshp, .PROPTWNSHP)
                _dbEngine.SetFieldValue(_taxCatNm, .TAXCATNM)
                _dbEngine.SetFieldValue(_landLot, .LANDLOT)
                _dbEngine.SetFieldValue(_district, .DISTRICT)
                _dbEngine.SetFieldValue(_section, .SECTION)
                _dbEngine.SetFieldValue(_bookNo, .BOOKNO)
                _dbEngine.SetFieldValue(_pageNo, .PAGENO)
                _dbEngine.SetFieldValue(_lotNo, .LOTNO)
                _dbEngine.SetFieldValue(_blockNo, .BLOCKNO)
                _dbEngine.SetFieldValue(_unitNo, .UNITNO)
                _dbEngine.SetFieldValue(_weekNo, .WEEKNO)
                _dbEngine.SetFieldValue(_subdCondo, .SUBDCONDO)
                _dbEngine.SetFieldValue(_shortLegal, .SHORTLEGAL, 2)
                _dbEngine.SetFieldValue(_propTaxYr, .PROPTAXYR)
                _dbEngine.SetFieldValue(_ctyTaxBase, .CTYTAXBASE)
                _dbEngine.SetFieldValue(_parcelId, .PARCELID)
                If .ASESLAND.HasValue Then
                    _dbEngine.SetFieldValue(_asesLand, CDbl(.ASESLAND.Value))
                End If
                If .ASESIMPROV.HasValue Then
                    _dbEngine.SetFieldValue(_asesImprov, CDbl(.ASESIMPROV.Value))
                End If
                If .ASESOTHER.HasValue Then
                    _dbEngine.SetFieldValue(_asesOther, CDbl(.ASESOTHER.Value))
                End If
                If .ASESTOTAL.HasValue Then
                    _dbEngine.SetFieldValue(_asesTotal, CDbl(.ASESTOTAL.Value))
                End If
                _dbEngine.SetFieldValue(_asesTaxes, .ASESTAXES, 2)
                _dbEngine.SetFieldValue(_asesInfo, .ASESINFO, 2)
                _dbEngine.SetFieldValue(_propType, .PROPTYPE)
            End With
        Catch ex As Exception
            MsgBox(If(ex.InnerException, ex).ToString)
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Each public call opens the table, does one job and closes it again, so no handle or record
    ''' position is kept between calls.
    ''' </summary>
    Public Function GetProperties(fileNo As String) As List(Of [PROPERTY])
        fileNo = fileNo.ToUpper
        OpenDatabase()
        Dim listProperty As List(Of [PROPERTY]) = Get_Field_Values(fileNo)
        CloseDatabase()

        Return listProperty
    End Function

    Public Function GetProperty(fileNo As String, propNumber As Short) As [PROPERTY]
        fileNo = fileNo.ToUpper
        OpenDatabase()
        Dim entProperty As [PROPERTY] = Get_Field_Values(fileNo, propNumber)
        CloseDatabase()

        Return entProperty
    End Function

    Public Function SaveProperty(entProperty As [PROPERTY], propNumber As Short, fileNo As String) As String
        fileNo = fileNo.ToUpper
        OpenDatabase()
        _retCode = Set_Field_Values(entProperty, propNumber, fileNo)
        CloseDatabase()

        Return String.Empty
    End Function

    ''' <summary>
    ''' Returns the ident given to the new record. The file number is stored upper-case.
    ''' </summary>
    Public Function CreateNewRecord(entProperty As [PROPERTY], fileNo As String) As Long
        fileNo = fileNo.ToUpper
        OpenDatabase()
        ' The new ident is one more than the highest PROPIDENT in the index, so a last value of 41
        ' gives 42. It must be read after OpenDatabase and before AddRecordStart, and the entity
        ' is given it before its fields are copied.
        Dim newIdent As Long = (CType(_dbEngine.GetLastTagValue(_property, "PROPIDENT"), Double) + 1)
        entProperty.PROPIDENT = newIdent

        ' Field values are only kept if they are set between AddRecordStart and AddRecordFinish.
        _retCode = _dbEngine.AddRecordStart(_property)
        _retCode = Set_Field_Values_Add(entProperty)
        ' Set_Field_Values_Add never writes PFILENO, so the file number is set here. It is stored
        ' upper-case so the upper-cased searches in the readers and in SaveProperty find it.
        _dbEngine.SetFieldValue(_pFileNo, fileNo)
        _retCode = _dbEngine.AddRecordFinish(_property)
        CloseDatabase()

        Return newIdent
    End Function

    Private Function OpenDatabase() As Boolean
        ' Open PROPERTY.DBF database file in the data path...
        _property = _dbEngine.OpenDatabase(_dataPath & "PROPERTY.DBF")
        ' A zero handle means the open failed. In that case every database open on this engine is
        ' closed, including ones opened by other code when the engine was passed in to the
        ' constructor.
        If _property = 0 Then
            _dbEngine.CloseDatabasesAll()
            Return False

        Else
            Set_Field_Pointers()
            Return True
        End If
    End Function

    Private Sub CloseDatabase()
        If _property <> 0 Then
            _dbEngine.CloseDatabase(_property)
        End If
        ' The handle is cleared so a second CloseDatabase does nothing.
        _property = 0
    End Sub

End Class
