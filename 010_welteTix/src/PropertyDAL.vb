' Maps records of the PROPERTY.DBF table to and from ccLink.PROPERTY objects through a DbRoutines
' engine that is either passed in and shared, or created and owned here. Each public lookup and
' save opens the table, which also looks up every field pointer from the new handle, then does its
' work and closes the table in a Finally block, so the handle and pointers live only within one
' call. Reads match records by file number under the PFILENO tag, by street text under PROPSTREET,
' or by position among a file's matches. Writes either append with the next PROPIDENT after the
' last one in that tag, or find, lock, overwrite and unlock an existing record.
Partial Public Class PropertyDAL


    Private _dbEngine As DbRoutines = Nothing
    Private _property As Integer = 0
    Private _dataPath As String = String.Empty
    Private _retCode As Int16 = 0
    Private _ownsEngine As Boolean = False

    Public Sub New(dataPath As String, dbEngine As DbRoutines)
        _dataPath = dataPath

        ' An engine created here is owned, so a failed open closes all of its tables; a shared
        ' engine keeps its other tables open.
        If dbEngine Is Nothing Then
            _dbEngine = New DbRoutines
            _ownsEngine = True
        Else
            _dbEngine = dbEngine
        End If

    End Sub

    ''' <summary>
    ''' Public so callers can start a new property from these defaults; PROPIDENT -1 is 0 or less,
    ''' so UpdateRecord will append it as a new record. The four assessment amounts start at zero.
    ''' </summary>
    Public Function Initialize_Field_Values() As ccLink.PROPERTY

        Dim fv As New ccLink.PROPERTY With {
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
            .ASESLAND = 0.00D,
            .ASESIMPROV = 0.00D,
            .ASESOTHER = 0.00D,
            .ASESTOTAL = 0.00D,
            .ASESTAXES = String.Empty,
            .ASESINFO = String.Empty,
            .PROPTYPE = String.Empty
            }

        Return fv

    End Function

#Region " Get Fields"

    ''' <summary>
    ''' One pointer per PROPERTY field, valid only while _property holds the handle they were looked
    ''' up from.
    ''' </summary>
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
    ''' A failed lookup is rethrown through OpenDatabase, which does not catch it; the table stays
    ''' open until the public method's Finally sees the nonzero handle and closes it.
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
    ''' Reads SHORTLEGAL, ASESTAXES and ASESINFO as memos, the four assessment amounts as doubles
    ''' and PROPIDENT as an integer. A read error is shown in a message box, and the fields after
    ''' the failing one keep their defaults.
    ''' </summary>
    Private Function Get_Field_Values() As ccLink.PROPERTY

        Dim fv As ccLink.PROPERTY = Initialize_Field_Values()

        Try

            fv.PROPIDENT = _dbEngine.GetFieldValue_Integer(_propIdent)
            fv.PROPSTREET = _dbEngine.GetFieldValue_String(_propStreet)
            fv.PROPCITY = _dbEngine.GetFieldValue_String(_propCity)
            fv.PROPSTATE = _dbEngine.GetFieldValue_String(_propState)
            fv.PROPZIP = _dbEngine.GetFieldValue_String(_propZip)
            fv.PROPCOUNTY = _dbEngine.GetFieldValue_String(_propCounty)
            fv.PROPTWNSHP = _dbEngine.GetFieldValue_String(_propTwnshp)
            fv.TAXCATNM = _dbEngine.GetFieldValue_String(_taxCatNm)
            fv.LANDLOT = _dbEngine.GetFieldValue_String(_landLot)
            fv.DISTRICT = _dbEngine.GetFieldValue_String(_district)
            fv.SECTION = _dbEngine.GetFieldValue_String(_section)
            fv.BOOKNO = _dbEngine.GetFieldValue_String(_bookNo)
            fv.PAGENO = _dbEngine.GetFieldValue_String(_pageNo)
            fv.LOTNO = _dbEngine.GetFieldValue_String(_lotNo)
            fv.BLOCKNO = _dbEngine.GetFieldValue_String(_blockNo)
            fv.UNITNO = _dbEngine.GetFieldValue_String(_unitNo)
            fv.WEEKNO = _dbEngine.GetFieldValue_String(_weekNo)
            fv.SUBDCONDO = _dbEngine.GetFieldValue_String(_subdCondo)
            fv.SHORTLEGAL = _dbEngine.GetFieldValue_Memo(_shortLegal)
            fv.PROPTAXYR = _dbEngine.GetFieldValue_String(_propTaxYr)
            fv.CTYTAXBASE = _dbEngine.GetFieldValue_String(_ctyTaxBase)
            fv.PARCELID = _dbEngine.GetFieldValue_String(_parcelId)
            fv.ASESLAND = _dbEngine.GetFieldValue_Double(_asesLand)
            fv.ASESIMPROV = _dbEngine.GetFieldValue_Double(_asesImprov)
            fv.ASESOTHER = _dbEngine.GetFieldValue_Double(_asesOther)
            fv.ASESTOTAL = _dbEngine.GetFieldValue_Double(_asesTotal)
            fv.ASESTAXES = _dbEngine.GetFieldValue_Memo(_asesTaxes)
            fv.ASESINFO = _dbEngine.GetFieldValue_Memo(_asesInfo)
            fv.PROPTYPE = _dbEngine.GetFieldValue_String(_propType)


        Catch ex As Exception

            MsgBox(If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ex.Message))

        End Try

        Return fv

    End Function

    ''' <summary>
    ''' Writes into the current record buffer. Call it only between AddRecordStart and
    ''' AddRecordFinish, or while the record is locked. An error is thrown back to the caller, so
    ''' the add or unlock is not finished.
    ''' </summary>
    Public Sub Set_Field_Values(entProperty As ccLink.PROPERTY, fileNo As String)

        Try

            With entProperty

                ' fileNo must not be Nothing, or ToUpper throws and the exception is passed on to
                ' the caller.
                fileNo = fileNo.ToUpper

                ' An empty file number skips PFILENO, leaving that field as it stands in the
                ' current record buffer.
                If (fileNo <> String.Empty) Then

                    Call _dbEngine.SetFieldValue(_pFileNo, fileNo.ToUpper, Enums.FieldType.Character)

                End If

                _dbEngine.SetFieldValue(_propIdent, .PROPIDENT)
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
                _dbEngine.SetFieldValue(_shortLegal, .SHORTLEGAL, Enums.FieldType.Memo)
                _dbEngine.SetFieldValue(_propTaxYr, .PROPTAXYR)
                _dbEngine.SetFieldValue(_ctyTaxBase, .CTYTAXBASE)
                _dbEngine.SetFieldValue(_parcelId, .PARCELID)

                ' A null amount is not written, so the buffer keeps its value. For example, on an
                ' update with ASESOTHER Nothing and ASESLAND 1500, only ASESLAND is overwritten.
                If (.ASESLAND.HasValue) Then

                    _dbEngine.SetFieldValue(_asesLand, .ASESLAND.Value)

                End If

                If (.ASESIMPROV.HasValue) Then

                    _dbEngine.SetFieldValue(_asesImprov, .ASESIMPROV.Value)

                End If

                If (.ASESOTHER.HasValue) Then

                    _dbEngine.SetFieldValue(_asesOther, .ASESOTHER.Value)

                End If

                If (.ASESTOTAL.HasValue) Then

                    _dbEngine.SetFieldValue(_asesTotal, .ASESTOTAL.Value)

                End If

                _dbEngine.SetFieldValue(_asesTaxes, .ASESTAXES, Enums.FieldType.Memo)
                _dbEngine.SetFieldValue(_asesInfo, .ASESINFO, Enums.FieldType.Memo)
                _dbEngine.SetFieldValue(_propType, .PROPTYPE)

            End With

        Catch ex As Exception

            Throw

        End Try

    End Sub

#End Region


#Region " Get Records "

    ''' <summary>
    ''' Returns every record whose padded PFILENO key matches the uppercased file number. An open
    ''' failure or no match gives an empty list, never Nothing.
    ''' </summary>
    Public Function GetRecord(fileNo As String) As List(Of ccLink.PROPERTY)

        Dim retVal As New List(Of ccLink.PROPERTY)

        Try

            fileNo = fileNo.ToUpper

            Dim isOpen As Boolean = OpenDatabase()

            If (isOpen) Then

                ' The tag is selected before the padded key is built, so the search and the
                ' next-match steps both run on PFILENO.
                Call _dbEngine.SelectTag(_property, "PFILENO")

                Dim sKey As String = _dbEngine.PadSearch(_pFileNo, fileNo)

                _retCode = _dbEngine.FindDatabase(_property, sKey)

                Do While (_retCode = DbRoutines.RetCode.Success)

                    Dim fv As ccLink.PROPERTY = Get_Field_Values()

                    If (fv IsNot Nothing) Then

                        retVal.Add(fv)

                    End If

                    ' The next-match step uses the same key, and the loop ends at the first code
                    ' that is not Success.
                    _retCode = _dbEngine.FindDatabaseNext(_property, sKey)

                Loop

            End If

        Catch ex As Exception

            Throw

        Finally

            ' A nonzero handle converts to True, so only an opened table is closed.
            If (_property) Then

                CloseDatabase()

            End If

        End Try

        Return retVal

    End Function
    ''' <summary>
    ''' Unlike the file-number lookups, the street text goes to FindDatabase as given, with no
    ''' padding or uppercasing, so the caller's spelling and case decide what matches.
    ''' </summary>
    Public Function GetRecordsByStreetAddress(streetAddress As String) As List(Of ccLink.PROPERTY)

        Dim retVal As New List(Of ccLink.PROPERTY)

        Try

            Dim isOpen As Boolean = OpenDatabase()

            If (isOpen) Then

                Call _dbEngine.SelectTag(_property, "PROPSTREET")

                _retCode = _dbEngine.FindDatabase(_property, streetAddress)

                Do While (_retCode = DbRoutines.RetCode.Success)

                    Dim fv As ccLink.PROPERTY = Get_Field_Values()

                    If (fv IsNot Nothing) Then

                        retVal.Add(fv)

                    End If

                    _retCode = _dbEngine.FindDatabaseNext(_property, streetAddress)

                Loop

            End If

        Catch ex As Exception

            Throw

        Finally

            If (_property) Then

                CloseDatabase()

            End If

        End Try

        Return retVal

    End Function

    ''' <summary>
    ''' propNumber is a 1-based position among the file's matches in PFILENO tag order. The counter
    ''' is raised before the compare, so 1 returns the first match and 3 the third. A value of 0, a
    ''' negative value or one past the last match returns Nothing.
    ''' </summary>
    Public Function GetRecord(fileNo As String, propNumber As Integer) As ccLink.PROPERTY

        Dim retVal As ccLink.PROPERTY = Nothing

        Dim counter As Integer = 0

        Try

            fileNo = fileNo.ToUpper

            Dim isOpen As Boolean = OpenDatabase()

            If (isOpen) Then

                Call _dbEngine.SelectTag(_property, "PFILENO")

                Dim sKey As String = _dbEngine.PadSearch(_pFileNo, fileNo)

                _retCode = _dbEngine.FindDatabase(_property, sKey)

                Do While (_retCode = DbRoutines.RetCode.Success)

                    counter += 1

                    ' Get_Field_Values reads the record the search is positioned on, so it must
                    ' run before Exit Do and before any further FindDatabaseNext.
                    If (counter = propNumber) Then

                        retVal = Get_Field_Values()

                        Exit Do

                    End If

                    _retCode = _dbEngine.FindDatabaseNext(_property, sKey)

                Loop

            End If

        Catch ex As Exception

            Throw

        Finally

            If (_property) Then

                CloseDatabase()

            End If

        End Try

        Return retVal

    End Function

#End Region

#Region " Update Functions "

    ''' <summary>
    ''' A PROPIDENT that is not set, or 0 or less, is treated as new and appended with the next
    ''' identifier. Any other value is located under the PROPIDENT tag, locked, overwritten and
    ''' unlocked. The Boolean status is returned converted to String, either "True" or "False".
    ''' </summary>
    Public Function UpdateRecord(entProperty As ccLink.PROPERTY, fileNo As String) As String

        Dim retVal As Boolean = False

        Try

            fileNo = fileNo.ToUpper

            Dim isOpen As Boolean = OpenDatabase()

            If (isOpen) Then

                If If(entProperty.PROPIDENT, 0) <= 0 Then

                    ' Val parses the last PROPIDENT in tag order and one is added to it, so a last
                    ' value of "17" gives 18. The id is set on entProperty before
                    ' Set_Field_Values, so it is written into the new record.
                    Dim identNumber As Long = Val(_dbEngine.GetLastTagValue(_property, "PROPIDENT")) + 1

                    entProperty.PROPIDENT = identNumber

                    ' AddRecordStart and AddRecordFinish report success as 0. If either returns
                    ' anything else, retVal stays False.
                    If (0 = _dbEngine.AddRecordStart(_property)) Then

                        Call Set_Field_Values(entProperty, fileNo)

                        If (0 = _dbEngine.AddRecordFinish(_property)) Then

                            retVal = True

                        End If

                    End If

                Else

                    ' The update path selects the PROPIDENT tag, since it locates the record by
                    ' its id rather than by file number.
                    Call _dbEngine.SelectTag(_property, "PROPIDENT")

                    ' The id is searched as the raw value, not through PadSearch as the
                    ' file-number lookups are.
                    _retCode = _dbEngine.FindDatabase(_property, entProperty.PROPIDENT.Value)

                    If (_retCode = DbRoutines.RetCode.Success) Then

                        ' If the record cannot be locked, nothing is written and the result stays
                        ' "False".
                        If (_dbEngine.LockTheRecord(_property)) Then

                            Call Set_Field_Values(entProperty, fileNo.ToUpper)

                            If (0 = _dbEngine.UnlockTheRecord(_property)) Then

                                retVal = True

                            End If

                        End If

                    End If

                End If

            End If

        Catch ex As Exception

            Throw

        Finally

            ' Closes only a table that was opened; _property is reset to zero inside
            ' CloseDatabase.
            If (_property) Then

                Call CloseDatabase()

            End If

        End Try

        Return retVal

    End Function

    ''' <summary>
    ''' Always appends. Any PROPIDENT on entProperty is replaced by the next id, so unlike
    ''' UpdateRecord this method never rewrites an existing record.
    ''' </summary>
    Public Function AddRecord(entProperty As ccLink.PROPERTY, fileNo As String) As Boolean

        Dim bStatus As Boolean = False

        Try

            fileNo = fileNo.ToUpper

            ' ResetCodebase runs both before and after the open, and again before a second read of
            ' the last PROPIDENT.
            _dbEngine.ResetCodebase()

            Dim isOpen As Boolean = OpenDatabase()

            If (isOpen) Then

                _dbEngine.ResetCodebase()

                Dim lastValue As String = _dbEngine.GetLastTagValue(_property, "PROPIDENT")

                ' An empty first read of the last PROPIDENT leads to one more reset and one more
                ' read, and whatever that read returns is used.
                If lastValue = String.Empty Then

                    _dbEngine.ResetCodebase()

                    lastValue = _dbEngine.GetLastTagValue(_property, "PROPIDENT")

                End If

                ' Val keeps the leading number of the last value, so "41" gives a new id of 42.
                Dim newPropId As Integer = Val(lastValue) + 1

                entProperty.PROPIDENT = newPropId

                ' Success needs both the start and the finish to return 0. Set_Field_Values fills
                ' the new record between them, and an exception from it is passed on to the
                ' caller.
                If (0 = _dbEngine.AddRecordStart(_property)) Then

                    Call Set_Field_Values(entProperty, fileNo)

                    If (0 = _dbEngine.AddRecordFinish(_property)) Then

                        bStatus = True

                    End If

                End If

            End If

        Catch ex As Exception

            Throw

        Finally

            If (_property) Then

                Call CloseDatabase()

            End If

        End Try

        Return bStatus

    End Function

#End Region

#Region " Open Close Database "

    Private Function OpenDatabase() As Boolean

        ' The file name is appended directly to _dataPath, so the path must already end in a
        ' directory separator.
        _property = _dbEngine.OpenDatabase(_dataPath & "PROPERTY.DBF")

        ' A zero handle means the open failed. All tables of an engine this class made are closed,
        ' and callers skip their work and return their empty or False result.
        If (_property = 0) Then

            If _ownsEngine Then Call _dbEngine.CloseDatabasesAll()

            Return False

        End If

        ' Pointers are looked up again on every open because they come from the new handle.
        Call Set_Field_Pointers()

        Return True

    End Function
    Private Sub CloseDatabase()

        If (_property) Then

            _dbEngine.CloseDatabase(_property)

        End If

        ' Zero marks the table as closed for the nonzero checks in the Finally blocks of the
        ' public methods.
        _property = 0

    End Sub

#End Region

End Class
