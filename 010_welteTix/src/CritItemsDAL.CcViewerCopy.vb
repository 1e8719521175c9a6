' Reads and writes crit item records in a CRITITEMS.DBF table through a DbRoutines engine,
' converting each row to and from a CRITITEM. Every public operation follows one pattern: open the
' table and refresh the field pointers, select an index tag, find or seek a key, read or write the
' fields of the current record, then close the table in a Finally block. The table handle and the
' field pointers are instance fields that are reset on each open, so one instance should not run
' two operations at once. Writes happen only while the engine is in add mode or holds a record
' lock.
Imports welteTix.ccLink


Public Class CritItemsDAL
   ''' <summary>
   ''' Shared by every method. All reads and writes act on the engine's current record of the table
   ''' it has open.
   ''' </summary>
   Private _dbEngine As DbRoutines = Nothing
   ''' <summary>
   ''' Table handle returned by the engine. Zero means the table is not open, and the Finally blocks
   ''' and CloseDatabase test for that.
   ''' </summary>
   Private _critItems As Integer = 0
   Private _dataPath As String = String.Empty
   Private _retCode As Short = 0
   ''' <summary>
   ''' Each field pointer from here down is looked up by column name in Set_Field_Pointers after
   ''' every successful open. They are used only while the handle is valid.
   ''' </summary>
   Private _fileNo As Integer = 0
   Private _type As Integer = 0
   Private _orderDate As Integer = 0
   Private _critdate As Integer = 0
   Private _recvdDate As Integer = 0
   Private _toCode As Integer = 0
   Private _nameAddrx As Integer = 0
   Private _contact As Integer = 0
   Private _notes As Integer = 0
   Private _polLoanNo As Integer = 0
   Private _expMtgDate As Integer = 0
   Private _bookNo As Integer = 0
   Private _pageNo As Integer = 0
   Private _zone As Integer = 0
   Private _new As Integer = 0
   Private _coverage As Integer = 0
   Private _premium As Integer = 0
   Private _id As Integer = 0
   Private _OrderId As Integer = 0

   Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
      _dataPath = dataPath
      ' A caller can pass an engine that is shared with other data classes. Without one, this
      ' instance creates and owns its own engine.
      If dbEngine Is Nothing Then
         _dbEngine = New DbRoutines()
      Else
         _dbEngine = dbEngine
      End If
   End Sub

   ''' <summary>
   ''' Returns a blank item whose ID of -1 makes AddRecord and UpdateRecord treat it as new and
   ''' assign the next free ID. Dates stay Nothing so unset dates are written as blanks.
   ''' </summary>
   Public Function Initialize_Field_Values() As CRITITEM
      Return New CRITITEM With { _
                  .TYPE = String.Empty, _
                  .ORDERDATE = Nothing, _
                  .CRITDATE = Nothing, _
                  .RECVDDATE = Nothing, _
                  .TOCODE = String.Empty, _
                  .NAMEADDRX = String.Empty, _
                  .CONTACT = String.Empty, _
                  .NOTES = String.Empty, _
                  .POLLOANNO = String.Empty, _
                  .EXPMTGDATE = Nothing, _
                  .BOOKNO = String.Empty, _
                  .PAGENO = String.Empty, _
                  .ZONE = String.Empty, _
                  .NEW = False, _
                  .COVERAGE = 0.0, _
                  .PREMIUM = 0.0, _
                  .ID = -1, _
                  .OrderID = 0
               }
   End Function

   ''' <summary>
   ''' Must run after each open, because the pointers belong to the handle just returned. Any lookup
   ''' failure is passed on to the caller unchanged.
   ''' </summary>
   Private Sub Set_Field_Pointers()
      Try
         _fileNo = _dbEngine.GetFieldPointer(_critItems, "FILENO")
         _type = _dbEngine.GetFieldPointer(_critItems, "TYPE")
         _orderDate = _dbEngine.GetFieldPointer(_critItems, "ORDERDATE")
         _critdate = _dbEngine.GetFieldPointer(_critItems, "CRITDATE")
         _recvdDate = _dbEngine.GetFieldPointer(_critItems, "RECVDDATE")
         _toCode = _dbEngine.GetFieldPointer(_critItems, "TOCODE")
         _nameAddrx = _dbEngine.GetFieldPointer(_critItems, "NAMEADDRX")
         _contact = _dbEngine.GetFieldPointer(_critItems, "CONTACT")
         _notes = _dbEngine.GetFieldPointer(_critItems, "NOTES")
         _polLoanNo = _dbEngine.GetFieldPointer(_critItems, "POLLOANNO")
         _expMtgDate = _dbEngine.GetFieldPointer(_critItems, "EXPMTGDATE")
         _bookNo = _dbEngine.GetFieldPointer(_critItems, "BOOKNO")
         _pageNo = _dbEngine.GetFieldPointer(_critItems, "PAGENO")
         _zone = _dbEngine.GetFieldPointer(_critItems, "ZONE")
         _new = _dbEngine.GetFieldPointer(_critItems, "NEW")
         _coverage = _dbEngine.GetFieldPointer(_critItems, "COVERAGE")
         _premium = _dbEngine.GetFieldPointer(_critItems, "PREMIUM")
         _id = _dbEngine.GetFieldPointer(_critItems, "ID")
         _OrderId = _dbEngine.GetFieldPointer(_critItems, "ORDERID")
      Catch ex As Exception
         Throw
      End Try
   End Sub

   ''' <summary>
   ''' On a read failure the message is shown and the error is passed on, so no partly read item
   ''' is returned.
   ''' </summary>
   Private Function Get_Field_Values() As CRITITEM
      ' Reads the record the engine is currently positioned on. The caller must have found or
      ' sought that record first.
      Dim entItem As CRITITEM = Initialize_Field_Values()
      Try
         With entItem
            .TYPE = _dbEngine.GetFieldValue_String(_type)
            Dim dateValue = _dbEngine.GetFieldValue_Date(_orderDate)
            ' The engine returns an empty string for an empty date, so the property stays Nothing
            ' rather than failing to parse. Non-empty text is parsed with the invariant culture,
            ' so the result does not depend on the machine's regional settings.
            If dateValue <> String.Empty Then
               .ORDERDATE = Date.Parse(dateValue, Globalization.CultureInfo.InvariantCulture)
            End If
            dateValue = _dbEngine.GetFieldValue_Date(_critdate)
            If dateValue <> String.Empty Then
               .CRITDATE = Date.Parse(dateValue, Globalization.CultureInfo.InvariantCulture)
            End If
            dateValue = _dbEngine.GetFieldValue_Date(_recvdDate)
            If dateValue <> String.Empty Then
               .RECVDDATE = Date.Parse(dateValue, Globalization.CultureInfo.InvariantCulture)
            End If
            .TOCODE = _dbEngine.GetFieldValue_String(_toCode)
            .NAMEADDRX = _dbEngine.GetFieldValue_String(_nameAddrx)
            .CONTACT = _dbEngine.GetFieldValue_String(_contact)
            .NOTES = _dbEngine.GetFieldValue_Memo(_notes)
            .POLLOANNO = _dbEngine.GetFieldValue_String(_polLoanNo)
            dateValue = _dbEngine.GetFieldValue_Date(_expMtgDate)
            If dateValue <> String.Empty Then
               .EXPMTGDATE = Date.Parse(dateValue, Globalization.CultureInfo.InvariantCulture)
            End If
            .BOOKNO = _dbEngine.GetFieldValue_String(_bookNo)
            .PAGENO = _dbEngine.GetFieldValue_String(_pageNo)
            .ZONE = _dbEngine.GetFieldValue_String(_zone)
            ' The flag column holds text. Only "T" in either case gives True; anything else,
            ' including an empty value, gives False.
            .NEW = ConvertToBoolean(_dbEngine.GetFieldValue_String(_new))
            .COVERAGE = _dbEngine.GetFieldValue_Double(_coverage)
            .PREMIUM = _dbEngine.GetFieldValue_Double(_premium)
            .ID = _dbEngine.GetFieldValue_Integer(_id)
            .OrderID = _dbEngine.GetFieldValue_String(_OrderId)
         End With
      Catch ex As Exception
         MsgBox(If(ex.InnerException, ex).ToString)
         Throw
      End Try
      Return entItem
   End Function

   Private Sub Set_Field_Values(ByVal entCritItem As CRITITEM, ByVal fileNo As String)
      Try
         ' fileNo must not be Nothing, because ToUpper is called on it. An empty fileNo leaves the
         ' FILENO column as it is, which lets an update keep the stored file number.
         fileNo = fileNo.ToUpper()
         If fileNo <> String.Empty Then
            _dbEngine.SetFieldValue(_fileNo, fileNo)
         End If
         _dbEngine.SetFieldValue(_type, entCritItem.TYPE)
         _dbEngine.SetFieldValue(_nameAddrx, entCritItem.NAMEADDRX)
         ' ID is written only when it has a value. Without one, the column keeps whatever the
         ' engine already holds for the record.
         If entCritItem.ID IsNot Nothing Then
            _dbEngine.SetFieldValue(_id, entCritItem.ID)
         End If
         _dbEngine.SetFieldValue(_notes, entCritItem.NOTES, DbRoutines.FieldTypeEnum.TYPE_MEMO)

         If entCritItem.ORDERDATE IsNot Nothing Then
            ' Dates are written as MM/dd/yyyy text with the date field type. A Nothing date is
            ' written as an empty string, which clears the stored date.
            _dbEngine.SetFieldValue(_orderDate, entCritItem.ORDERDATE.Value.ToString("MM/dd/yyyy"), DbRoutines.FieldTypeEnum.TYPE_DATE)
         Else
            _dbEngine.SetFieldValue(_orderDate, String.Empty, DbRoutines.FieldTypeEnum.TYPE_DATE)
         End If

         If entCritItem.CRITDATE IsNot Nothing Then
            _dbEngine.SetFieldValue(_critdate, entCritItem.CRITDATE.Value.ToString("MM/dd/yyyy"), DbRoutines.FieldTypeEnum.TYPE_DATE)
         Else
            _dbEngine.SetFieldValue(_critdate, String.Empty, DbRoutines.FieldTypeEnum.TYPE_DATE)
         End If

         If entCritItem.RECVDDATE IsNot Nothing Then
            _dbEngine.SetFieldValue(_recvdDate, entCritItem.RECVDDATE.Value.ToString("MM/dd/yyyy"), DbRoutines.FieldTypeEnum.TYPE_DATE)
         Else
            _dbEngine.SetFieldValue(_recvdDate, String.Empty, DbRoutines.FieldTypeEnum.TYPE_DATE)
         End If

         _dbEngine.SetFieldValue(_toCode, entCritItem.TOCODE)
         _dbEngine.SetFieldValue(_contact, entCritItem.CONTACT)
         _dbEngine.SetFieldValue(_polLoanNo, entCritItem.POLLOANNO)

         ' Unlike the other three dates, a Nothing EXPMTGDATE writes nothing, so the stored value
         ' is kept.
         If entCritItem.EXPMTGDATE IsNot Nothing Then
            _dbEngine.SetFieldValue(_expMtgDate, entCritItem.EXPMTGDATE.Value.ToString("MM/dd/yyyy"), DbRoutines.FieldTypeEnum.TYPE_DATE)
         End If

         _dbEngine.SetFieldValue(_bookNo, entCritItem.BOOKNO)
         _dbEngine.SetFieldValue(_pageNo, entCritItem.PAGENO)
         _dbEngine.SetFieldValue(_zone, entCritItem.ZONE)

         ' A Nothing flag is written as "F", the same as False, so it reads back as False.
         If entCritItem.NEW IsNot Nothing Then
            If entCritItem.NEW Then
               _dbEngine.SetFieldValue(_new, "T")
            Else
               _dbEngine.SetFieldValue(_new, "F")
            End If
         Else
            _dbEngine.SetFieldValue(_new, "F")
         End If

         ' A Nothing COVERAGE or PREMIUM is not written, leaving the existing column value.
         If entCritItem.COVERAGE IsNot Nothing Then
            _dbEngine.SetFieldValue(_coverage, entCritItem.COVERAGE)
         End If

         If entCritItem.PREMIUM IsNot Nothing Then
            _dbEngine.SetFieldValue(_premium, entCritItem.PREMIUM)
         End If

         _dbEngine.SetFieldValue(_OrderId, entCritItem.OrderID)
      Catch ex As Exception
         Throw
      End Try
   End Sub

   ''' <summary>
   ''' Adds one record and returns the engine's last return code, 0 on success, or -1 if the table
   ''' could not be opened.
   ''' </summary>
   Friend Function AddRecord(ByVal entItem As CRITITEM, ByVal fileNo As String) As Integer
      fileNo = fileNo.ToUpper()
      If OpenDatabase() Then
         ' A non-positive ID gets the highest value on the ID tag plus one. For example, a last
         ' tag value of "41" gives Val 41, so the new ID is 42. An empty table gives Val("") = 0,
         ' so the new ID is 1.
         If entItem.ID <= 0 Then
            entItem.ID = Val(_dbEngine.GetLastTagValue(_critItems, "ID")) + 1
         End If
         ' Field values may be set only between AddRecordStart and AddRecordFinish. If the start
         ' fails, nothing is written and its code is returned.
         _retCode = _dbEngine.AddRecordStart(_critItems)
         If _retCode = 0 Then
            Set_Field_Values(entItem, fileNo)
            _retCode = _dbEngine.AddRecordFinish(_critItems)
         End If
         CloseDatabase()
      Else
         _retCode = -1
      End If
      Return _retCode
   End Function

   ''' <summary>
   ''' Adds each item in turn with the table opened once. The returned code belongs only to the last
   ''' item, so an earlier failure can be hidden by a later success. An empty list returns the code
   ''' left from the previous call.
   ''' </summary>
   Friend Function AddRecord(ByVal entItems As List(Of CRITITEM), ByVal fileNo As String) As Integer
      fileNo = fileNo.ToUpper()
      If OpenDatabase() Then
         For Each entItem In entItems
            If entItem.ID <= 0 Then
               ' The next ID is read again for every item, so IDs assigned within one batch follow
               ' each other because each record is finished before the next lookup.
               entItem.ID = Val(_dbEngine.GetLastTagValue(_critItems, "ID")) + 1
            End If
            _retCode = _dbEngine.AddRecordStart(_critItems)
            If _retCode = 0 Then
               Set_Field_Values(entItem, fileNo)
               _retCode = _dbEngine.AddRecordFinish(_critItems)
            End If
         Next
         CloseDatabase()
      Else
         _retCode = -1
      End If
      Return _retCode
   End Function

   ''' <summary>
   ''' Returns True only if the ID is found and the record can be locked. A missing ID or a failed
   ''' lock returns False with nothing deleted.
   ''' </summary>
   Public Function DeleteRecord(ByVal id As Long) As Boolean
      Dim found As Boolean = False
      Try
         If OpenDatabase() Then
            _dbEngine.SelectTag(_critItems, "ID")
            _retCode = _dbEngine.FindDatabase(_critItems, id)
            If _retCode = 0 Then
               If _dbEngine.LockTheRecord(_critItems) Then
                  _dbEngine.DeleteRecord(_critItems)
                  found = True
               End If
            End If
         End If
      Catch ex As Exception
         Throw
      Finally
         ' Closes the table only if it was opened. A failed open has already closed all tables
         ' inside OpenDatabase.
         If _critItems <> 0 Then CloseDatabase()
      End Try
      Return found
   End Function

   ''' <summary>
   ''' Returns Nothing when the table cannot be opened or the ID is not found.
   ''' </summary>
   Public Function GetRecord(ByVal id As Long) As CRITITEM
      Dim entItem As CRITITEM = Nothing
      Try
         If OpenDatabase() Then
            _dbEngine.SelectTag(_critItems, "ID")
            _retCode = _dbEngine.FindDatabase(_critItems, id)
            If _retCode = 0 Then
               entItem = Get_Field_Values()
            End If
         End If
      Catch ex As Exception
         Throw
      Finally
         If _critItems <> 0 Then CloseDatabase()
      End Try
      Return entItem
   End Function

   ''' <summary>
   ''' Positions on the first key that matches the padded, upper-cased file number, then collects
   ''' each following match until FindDatabaseNext returns a non-zero code. A file number with no
   ''' matches gives an empty list, never Nothing.
   ''' </summary>
   Public Function GetRecord(ByVal fileNo As String) As List(Of CRITITEM)
      Dim entItems As New List(Of CRITITEM)
      Try
         fileNo = fileNo.ToUpper()
         If OpenDatabase() Then
            _dbEngine.SelectTag(_critItems, "FILETYPE")
            ' The file number is padded against the FILENO field so that it lines up with the key
            ' stored on the tag.
            Dim tagSearch = _dbEngine.PadSearch(_fileNo, fileNo)
            _retCode = _dbEngine.FindDatabase(_critItems, tagSearch)
            If _retCode = 0 Then
               entItems = New List(Of CRITITEM)
            End If
            Do While _retCode = 0
               Dim entItem As CRITITEM = Get_Field_Values()
               If entItem IsNot Nothing Then
                  entItems.Add(entItem)
               End If
               _retCode = _dbEngine.FindDatabaseNext(_critItems, tagSearch)
            Loop
         End If
      Catch ex As Exception
         Throw
      Finally
         If _critItems <> 0 Then CloseDatabase()
      End Try
      Return entItems
   End Function

   ''' <summary>
   ''' Walks every entry on the RECVDDATE tag that matches the blank key. It keeps only records that
   ''' are not marked deleted and that have an order date.
   ''' </summary>
   Public Function GetRecordOpen() As List(Of CRITITEM)
      Dim entItems As New List(Of CRITITEM)
      Try
         If OpenDatabase() Then
            _dbEngine.SelectTag(_critItems, "RECVDDATE")
            _retCode = _dbEngine.FindDatabase(_critItems, "        ")
            If _retCode = 0 Then
               entItems = New List(Of CRITITEM)
            End If
            Do While _retCode = 0
               If Not _dbEngine.IsRecordDeleted(_critItems) Then
                  Dim entItem As CRITITEM = Get_Field_Values()
                  If entItem IsNot Nothing Then
                     If entItem.ORDERDATE IsNot Nothing Then
                        entItems.Add(entItem)
                     End If
                  End If
               End If
               _retCode = _dbEngine.FindDatabaseNext(_critItems, "        ")
            Loop
         End If
      Catch ex As Exception
         Throw
      Finally
         If _critItems <> 0 Then CloseDatabase()
      End Try
      Return entItems
   End Function

   ''' <summary>
   ''' Looks up one record on the ORDERID tag and returns the first match, or Nothing if there is
   ''' none.
   ''' </summary>
   Public Function GetRecordByOrderId(ByVal orderId As Long) As CRITITEM
      Dim entItem As CRITITEM = Nothing
      Try
         If OpenDatabase() Then
            _dbEngine.SelectTag(_critItems, "ORDERID")
            _retCode = _dbEngine.FindDatabase(_critItems, orderId)
            If _retCode = 0 Then
               entItem = Get_Field_Values()
            End If
         End If
      Catch ex As Exception
         Throw
      Finally
         If _critItems <> 0 Then CloseDatabase()
      End Try
      Return entItem
   End Function

   ''' <summary>
   ''' Inserts or updates. It seeks the item's ID, adds a new record if the seek gives a non-zero
   ''' code, and otherwise locks the record, rewrites every field, then unlocks. It returns True
   ''' only when the final finish or unlock returns 0; a failed lock returns False.
   ''' </summary>
   Public Function UpdateRecord(ByVal entItem As CRITITEM, ByVal fileNo As String) As Boolean
      Dim updated As Boolean = False
      Try
         fileNo = fileNo.ToUpper()
         If OpenDatabase() Then
            ' A new item gets its ID here before the seek, so the seek misses and the add path is
            ' taken.
            If entItem.ID <= 0 Then
               entItem.ID = Val(_dbEngine.GetLastTagValue(_critItems, "ID")) + 1
            End If
            _dbEngine.SelectTag(_critItems, "ID")
            _retCode = _dbEngine.SeekDatabase(_critItems, entItem.ID)
            If _retCode <> 0 Then
               _retCode = _dbEngine.AddRecordStart(_critItems)
               If _retCode = 0 Then
                  Set_Field_Values(entItem, fileNo)
                  _retCode = _dbEngine.AddRecordFinish(_critItems)
                  If _retCode = 0 Then updated = True
               End If
            Else
               If _dbEngine.LockTheRecord(_critItems) Then
                  Set_Field_Values(entItem, fileNo)
                  _retCode = _dbEngine.UnlockTheRecord(_critItems)
                  If _retCode = 0 Then updated = True
               End If
            End If
         End If
      Catch ex As Exception
         Throw
      Finally
         If _critItems <> 0 Then CloseDatabase()
      End Try
      Return updated
   End Function

   ''' <summary>
   ''' Applies the same insert-or-update to each item with one open. The result becomes True once
   ''' any item succeeds and is never reset, so True does not mean that every item was saved.
   ''' </summary>
   Public Function UpdateRecord(ByVal entItems As List(Of CRITITEM), ByVal fileNo As String) As Boolean
      Dim updated As Boolean = False
      Try
         fileNo = fileNo.ToUpper()
         If OpenDatabase() Then
            For Each entItem In entItems
               If entItem.ID <= 0 Then
                  entItem.ID = Val(_dbEngine.GetLastTagValue(_critItems, "ID")) + 1
               End If
               ' The tag is selected again on each pass so that each seek runs against the ID
               ' index.
               _dbEngine.SelectTag(_critItems, "ID")
               _retCode = _dbEngine.SeekDatabase(_critItems, entItem.ID)
               If _retCode <> 0 Then
                  _retCode = _dbEngine.AddRecordStart(_critItems)
                  If _retCode = 0 Then
                     Set_Field_Values(entItem, fileNo)
                     _retCode = _dbEngine.AddRecordFinish(_critItems)
                     If _retCode = 0 Then updated = True
                  End If
               Else
                  If _dbEngine.LockTheRecord(_critItems) Then
                     Set_Field_Values(entItem, fileNo)
                     _retCode = _dbEngine.UnlockTheRecord(_critItems)
                     If _retCode = 0 Then updated = True
                  End If
               End If
            Next
         End If
      Catch ex As Exception
         Throw
      Finally
         If _critItems <> 0 Then CloseDatabase()
      End Try
      Return updated
   End Function

   ''' <summary>
   ''' Changes only the received date of the record found by order ID. It reads the whole record,
   ''' sets the new date, and writes every field back, so the other columns keep their stored
   ''' values. An empty fileNo leaves FILENO unchanged.
   ''' </summary>
   Friend Function UpdateRecordReceivedDate(ByVal orderId As Long, ByVal receivedDate As Date, ByVal fileNo As String) As Boolean
      Dim updated As Boolean = False
      Try
         fileNo = fileNo.ToUpper()
         If OpenDatabase() Then
            _dbEngine.SelectTag(_critItems, "ORDERID")
            _retCode = _dbEngine.SeekDatabase(_critItems, orderId)
            If _retCode = 0 Then
               ' The values are read before the lock is taken, so the rewrite uses what was stored
               ' when the record was sought.
               Dim entItem As CRITITEM = Get_Field_Values()
               If _dbEngine.LockTheRecord(_critItems) Then
                  entItem.RECVDDATE = receivedDate
                  Set_Field_Values(entItem, fileNo)
                  _retCode = _dbEngine.UnlockTheRecord(_critItems)
                  If _retCode = 0 Then updated = True
               End If
            End If
         End If
      Catch ex As Exception
         Throw
      Finally
         If _critItems <> 0 Then CloseDatabase()
      End Try
      Return updated
   End Function

   Friend Function OpenDatabase() As Boolean
      ' The data path is joined directly to the file name, so it must already end with a path
      ' separator.
      _critItems = _dbEngine.OpenDatabase(_dataPath & "CRITITEMS.DBF")
      If _critItems = 0 Then
         ' On failure, every table the engine has open is closed, not just this one. This matters
         ' when the engine is shared with other classes.
         _dbEngine.CloseDatabasesAll()
         Return False
      End If
      Set_Field_Pointers()
      Return True
   End Function

   Friend Sub CloseDatabase()
      If _critItems <> 0 Then
         _dbEngine.CloseDatabase(_critItems)
      End If
      ' Resetting the handle to zero keeps the Finally blocks from closing the table a second
      ' time.
      _critItems = 0
   End Sub

   ''' <summary>
   ''' Comparison ignores case, so "t" and "T" both give True. Any other text gives False, and a
   ''' Nothing value would fail on ToUpper.
   ''' </summary>
   Friend Function ConvertToBoolean(ByVal value As String) As Boolean
      If value.ToUpper() = "T" Then
         Return True
      Else
         Return False
      End If
   End Function

End Class
