' Reads, updates and adds PROPERTY records that belong to one file number, using the PFILENO tag
' on the shared _dbEngine handle. The public Get, Save and Create methods open the table, call one
' Get_Field_Values or Set_Field_Values helper, and then close the table. The helpers therefore
' assume the table is already open, and they move its shared record position. Matches for a file
' number are addressed by their 1-based order under that tag, so the same position picks the same
' match in reading and saving as long as that order does not change.
Imports welteTix.ccLink

' The rest of PropertyDAL (fields, constructor, field pointers, the record reader, open and close)
' stands in PropertyDAL.vb.
Partial Public Class PropertyDAL
    ''' <summary>
    ''' Collects every record whose file number matches, in tag order. It does one find and then
    ''' repeats find-next until the return code is no longer Success, and with no match the list
    ''' comes back empty.
    ''' </summary>
    Public Function Get_Field_Values(fileNo As String) As List(Of [PROPERTY])
        Dim arrayRecords As New List(Of [PROPERTY])
        Try
            Dim entProperty As [PROPERTY]
            ' The search key is upper-cased to match file numbers, which CreateNewRecord also
            ' stores upper-case; a Nothing fileNo fails here.
            fileNo = fileNo.ToUpper

            ' Set the tag field...
            _dbEngine.SelectTag(_property, "PFILENO")
            ' The key is built from the file-number field pointer once and reused for every
            ' FindDatabaseNext, so only records with that file number are walked.
            Dim searchFor = _dbEngine.PadSearch(_pFileNo, fileNo)
            _retCode = _dbEngine.FindDatabase(_property, searchFor)

            While _retCode = DbRoutines.RetCode.Success
                ' The parameterless overload reads the record the engine is positioned on; a
                ' Nothing result is skipped rather than added.
                entProperty = Get_Field_Values()
                If (Not entProperty Is Nothing) Then
                    arrayRecords.Add(entProperty)
                End If
                _retCode = _dbEngine.FindDatabaseNext(_property, searchFor)
            End While
        Catch ex As Exception
            ' Rethrowing keeps the original stack trace and passes the error on to the caller.
            Throw
        End Try
        Return arrayRecords
    End Function

    ''' <summary>
    ''' Walks the matches counting from 1, stops on the one whose count equals propNumber, and reads
    ''' only that record. With three matches and propNumber 2, the loop counts 1, moves on, then
    ''' counts 2 and exits positioned on the second match. With propNumber 5 the count ends at 3 and
    ''' Nothing is returned.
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

            While _retCode = DbRoutines.RetCode.Success
                propCount += 1
                If (propCount = propNumber) Then
                    Exit While
                End If
                _retCode = _dbEngine.FindDatabaseNext(_property, searchFor)
            End While
            ' Checked again after the loop, because the loop also ends when the matches run out
            ' before the count reaches propNumber.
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
    ''' the result is 0 when the record was written and -1 otherwise.
    ''' </summary>
    Public Function Set_Field_Values(entProperty As [PROPERTY], propNo As Integer, fileNo As String) As Integer
        Dim recCount As Integer = 0
        Try
            fileNo = fileNo.ToUpper

            ' Set the tag field...
            _dbEngine.SelectTag(_property, "PFILENO")
            ' Positions with SeekDatabase and SeekDatabaseNext on the key rather than the padded
            ' find used by the readers, but counts matches in the same 1-based way.
            _retCode = _dbEngine.SeekDatabase(_property, _pFileNo, fileNo)
            While _retCode = DbRoutines.RetCode.Success
                recCount = recCount + 1
                If (recCount = propNo) Then
                    Exit While
                End If
                _retCode = _dbEngine.SeekDatabaseNext(_property, _pFileNo, fileNo)
            End While

            ' Success here means the loop stopped on the wanted match. If propNo was larger than
            ' the number of matches, the last seek failed and nothing is written.
            If _retCode = DbRoutines.RetCode.Success Then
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
                        _dbEngine.SetFieldValue(_shortLegal, .SHORTLEGAL, Enums.FieldType.Memo)
                        _dbEngine.SetFieldValue(_propTaxYr, .PROPTAXYR)
                        _dbEngine.SetFieldValue(_ctyTaxBase, .CTYTAXBASE)
                        _dbEngine.SetFieldValue(_parcelId, .PARCELID)
                        ' Assessment amounts are written only when present, so a missing value
                        ' leaves that field as it already stands in the record; present values are
                        ' converted to Double for the engine.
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
                        _dbEngine.SetFieldValue(_asesTaxes, .ASESTAXES, Enums.FieldType.Memo)
                        _dbEngine.SetFieldValue(_asesInfo, .ASESINFO, Enums.FieldType.Memo)
                        _dbEngine.SetFieldValue(_propType, .PROPTYPE)
                    End With

                    ' Unlock record...
                    _retCode = _dbEngine.UnlockTheRecord(_property)
                    If _retCode = DbRoutines.RetCode.Success Then Return 0
                End If
            End If
        Catch ex As Exception
            ' Shows the inner exception when there is one, otherwise the exception itself.
            MsgBox(If(ex.InnerException, ex).ToString)
        End Try
        Return -1
    End Function

    ''' <summary>
    ''' Writes into the record started by AddRecordStart and does not lock anything. Errors are
    ''' shown in a message box, and the result is 0 when every field was set and -1 otherwise.
    ''' </summary>
    Public Function Set_Field_Values_Add(entProperty As [PROPERTY]) As Integer
        ' Field order and handling match Set_Field_Values, including skipping absent assessment
        ' amounts. The file number is not among these fields; CreateNewRecord sets it.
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
                _dbEngine.SetFieldValue(_shortLegal, .SHORTLEGAL, Enums.FieldType.Memo)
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
                _dbEngine.SetFieldValue(_asesTaxes, .ASESTAXES, Enums.FieldType.Memo)
                _dbEngine.SetFieldValue(_asesInfo, .ASESINFO, Enums.FieldType.Memo)
                _dbEngine.SetFieldValue(_propType, .PROPTYPE)
            End With
            Return 0
        Catch ex As Exception
            MsgBox(If(ex.InnerException, ex).ToString)
        End Try
        Return -1
    End Function

    ''' <summary>
    ''' Each public call opens the table, does one job and closes it again, so no handle or record
    ''' position is kept between calls. A table that cannot be opened gives an empty list.
    ''' </summary>
    Public Function GetProperties(fileNo As String) As List(Of [PROPERTY])
        fileNo = fileNo.ToUpper
        If Not OpenDatabase() Then
            Return New List(Of [PROPERTY])
        End If
        Dim listProperty As List(Of [PROPERTY]) = Get_Field_Values(fileNo)
        CloseDatabase()

        Return listProperty
    End Function

    ''' <summary>
    ''' Returns Nothing both when the table cannot be opened and when fewer than propNumber records
    ''' match the file number.
    ''' </summary>
    Public Function GetProperty(fileNo As String, propNumber As Short) As [PROPERTY]
        fileNo = fileNo.ToUpper
        If Not OpenDatabase() Then
            Return Nothing
        End If
        Dim entProperty As [PROPERTY] = Get_Field_Values(fileNo, propNumber)
        CloseDatabase()

        Return entProperty
    End Function

    ''' <summary>
    ''' Returns an empty string on success and a message otherwise, so callers test for a non-empty
    ''' result.
    ''' </summary>
    Public Function SaveProperty(entProperty As [PROPERTY], propNumber As Short, fileNo As String) As String
        fileNo = fileNo.ToUpper
        If Not OpenDatabase() Then
            Return "PROPERTY.DBF could not be opened."
        End If
        ' Exceptions inside Set_Field_Values are shown there in a message box and do not reach
        ' this method.
        _retCode = Set_Field_Values(entProperty, propNumber, fileNo)
        CloseDatabase()
        If _retCode <> DbRoutines.RetCode.Success Then
            Return "The property record could not be saved."
        End If

        Return String.Empty
    End Function

    ''' <summary>
    ''' Returns the ident given to the new record, or -1 when the table does not open or a field
    ''' cannot be set. The file number is stored upper-case.
    ''' </summary>
    Public Function CreateNewRecord(entProperty As [PROPERTY], fileNo As String) As Long
        fileNo = fileNo.ToUpper
        If Not OpenDatabase() Then
            Return -1
        End If
        ' The new ident is the last value under the PROPIDENT tag plus one. Val reads the leading
        ' number of that text, so a last ident of "41" gives 42. This relies on the tag's last
        ' entry holding the highest ident.
        Dim newIdent As Long = (Val(_dbEngine.GetLastTagValue(_property, "PROPIDENT")) + 1)
        ' Set on the entity before the fields are written, because Set_Field_Values_Add reads
        ' PROPIDENT through .Value.
        entProperty.PROPIDENT = newIdent

        _retCode = _dbEngine.AddRecordStart(_property)
        ' Only the result of the field writes decides whether the add goes on, and the table is
        ' closed on the early return too.
        _retCode = Set_Field_Values_Add(entProperty)
        If _retCode <> DbRoutines.RetCode.Success Then
            CloseDatabase()
            Return -1
        End If
        ' The file number is set after the entity's fields and before AddRecordFinish, so the new
        ' record is completed with its PFILENO key in place.
        _dbEngine.SetFieldValue(_pFileNo, fileNo)
        _retCode = _dbEngine.AddRecordFinish(_property)
        CloseDatabase()

        Return newIdent
    End Function
End Class
