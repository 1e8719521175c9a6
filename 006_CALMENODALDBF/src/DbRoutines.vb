''' <summary>
''' Wraps an xBase table engine, reached through the CodeBase calls, so callers can open tables,
''' move between records, read and write fields, lock and unlock records, and build master/slave
''' relations. InitializeCodebase creates the engine handle kept in _Cb and configures it.
''' OpenDatabase, GetFieldPointer and GetTag return table, field and tag pointers, which callers
''' pass back into the other methods. FinishCodebase releases the handle. After most engine calls
''' the code runs ResetCodebase, which clears the error code stored on the handle so a failure in
''' one call is not seen by the next. A new record is built in steps: AddRecordStart blanks a
''' buffer, SetFieldValue fills it, and AddRecordFinish appends it and releases the lock.
''' </summary>
Public Class DbRoutines
    ''' <summary>
    ''' Engine handle shared by every call that takes _Cb or Cb. It is 0 until InitializeCodebase
    ''' succeeds and again after FinishCodebase; CloseDatabasesAll and FinishCodebase skip the
    ''' engine while it is 0.
    ''' </summary>
    Private _Cb As Integer ' Codebase Pointer
    ' implement relation functions
    ' ALL arguments and arrays are treated like sparse arrays!  the BASE is 1!!!
    ' DO not make any k4init calls anywhere!
    Public Enum GetStringMethodTypes As Short
        ''' <summary>
        ''' These values choose the write path in the String overload of SetFieldValue: text as
        ''' given, text converted to the engine's CCYYMMDD date form, or memo text.
        ''' </summary>
        StringType = 0
        DateType = 1
        MemoType = 2
    End Enum
    ''' <summary>
    ''' The engine's return code for a call that worked.
    ''' </summary>
    Public Enum RetCode As Short
        Success = 0
    End Enum
    Public Sub New()
        ' The object starts with no engine handle, so InitializeCodebase must run before any table
        ' is opened.
        Cb = 0
    End Sub
    ''' <summary>
    ''' Appends the buffer prepared by AddRecordStart, then always unlocks, because automatic
    ''' unlocking is turned off in InitializeCodebase. It returns 0 on success, or the append code
    ''' otherwise. A nonzero code from the unlock replaces the append result, so a good append
    ''' followed by a failed unlock still reports failure.
    ''' </summary>
    Public Function AddRecordFinish(databasePointer As Integer) As Short ' short
        Dim lockValue As Short = -1
        Try
            Dim counter As Short = 0
            Dim bDone As Boolean = False
            ' While the engine reports r4locked, the append is retried every 500 ms. Any other
            ' nonzero code ends the loop at once.
            Do While bDone = False
                lockValue = CodeBase.d4append(databasePointer)
                ResetCodebase()
                Select Case lockValue
                    Case 0
                        bDone = True
                    Case CodeBase.r4locked
                        If lockValue = CodeBase.r4locked Then
                            System.Threading.Thread.Sleep(500)
                            counter = CType(counter + 1, Short)
                            ' counter reaches 11 on the eleventh locked result, so the method
                            ' gives up after about 5.5 seconds of waiting.
                            If counter > 10 Then
                                Exit Do
                            End If
                        End If
                    Case Else
                        Exit Do
                End Select
            Loop
            Dim returnValue As Short = -1
            ' When the append did not happen, d4changed with 0 marks the record buffer as
            ' unchanged, so the unlock below has no pending write for the abandoned record.
            If Not bDone Then
                returnValue = CodeBase.d4changed(databasePointer, 0)
            End If
            returnValue = UnlockTheRecord(databasePointer)
            If returnValue <> 0 Then
                lockValue = returnValue
            End If
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return lockValue
    End Function
    ''' <summary>
    ''' Opens a new record buffer for the table. Only when that works is the buffer blanked, so no
    ''' field values carry over from the record that was current before. Fill the fields next, then
    ''' call AddRecordFinish.
    ''' </summary>
    Public Function AddRecordStart(databasePointer As Integer) As Short
        Dim lockValue As Short = -1
        Try
            lockValue = CodeBase.d4appendStart(databasePointer, 0)
            ResetCodebase()
            If lockValue = 0 Then CodeBase.d4blank(databasePointer)
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return lockValue
    End Function
    ''' <summary>
    ''' Moves to the last record in the order of the selected tag, or in record order if no tag is
    ''' selected, and passes the engine's code back unchanged.
    ''' </summary>
    Public Function BottomDatabase(databasePointer As Integer) As Short
        Dim returnValue As Short = -1
        Try
            returnValue = CodeBase.d4bottom(databasePointer)
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return returnValue
    End Function
    ''' <summary>
    ''' Reads and writes the same handle as _Cb. Setting it swaps the handle that every later call
    ''' uses; the old handle is not closed.
    ''' </summary>
    Public Property Cb As Integer
        Get
            Return _Cb
        End Get
        Set(value As Integer)
            _Cb = value
        End Set
    End Property
    ''' <summary>
    ''' A table pointer of 0 counts as already closed and returns 0 without calling the engine.
    ''' </summary>
    Public Function CloseDatabase(databasePointer As Integer) As Short
        Dim returnValue As Short = 0
        Try
            If databasePointer <> 0 Then
                returnValue = CodeBase.d4close(databasePointer)
            End If
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return returnValue
    End Function
    ''' <summary>
    ''' Closes every table opened through the handle but keeps the handle itself. FinishCodebase is
    ''' still needed to release it.
    ''' </summary>
    Public Function CloseDatabasesAll() As Short
        Dim returnValue As Short = 0
        Try
            If _Cb <> 0 Then
                returnValue = CodeBase.code4close(_Cb)
            End If
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return returnValue
    End Function
    ''' <summary>
    ''' The Integer, Short and nullable overloads widen their key to Double and use the same numeric
    ''' seek. A return of 0 means an exact match in the selected tag.
    ''' </summary>
    Public Function FindDatabase(databasePointer As Integer, nValue As Double) As Short
        Dim returnValue As Short = -1
        Try
            returnValue = CodeBase.d4seekDouble(databasePointer, nValue)
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return returnValue
    End Function
    Public Function FindDatabase(databasePointer As Integer, nValue As Integer) As Short
        Dim returnValue As Short = -1
        Try
            returnValue = CodeBase.d4seekDouble(databasePointer, nValue)
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return returnValue
    End Function
    ''' <summary>
    ''' Nothing seeks 0.
    ''' </summary>
    Public Function FindDatabase(databasePointer As Integer, nValue As Integer?) As Short
        Dim returnValue As Short = -1
        Try
            returnValue = CodeBase.d4seekDouble(databasePointer, nValue.GetValueOrDefault())
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return returnValue
    End Function
    Public Function FindDatabase(databasePointer As Integer, nValue As Short) As Short
        Dim returnValue As Short = -1
        Try
            returnValue = CodeBase.d4seekDouble(databasePointer, nValue)
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return returnValue
    End Function
    ''' <summary>
    ''' The string key goes to d4seek exactly as given, with no padding or upper-casing.
    ''' SeekDatabase with a field pointer does that preparation through PadSearch.
    ''' </summary>
    Public Function FindDatabase(databasePointer As Integer, sValue As String) As Short
        Dim returnValue As Short = -1
        Try
            returnValue = CodeBase.d4seek(databasePointer, sValue)
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return returnValue
    End Function
    ''' <summary>
    ''' Seeks the key again, starting after the current record. Repeated calls walk through records
    ''' that share a key in the selected tag.
    ''' </summary>
    Public Function FindDatabaseNext(databasePointer As Integer, nValue As Double) As Short
        Dim returnValue As Short = -1
        Try
            returnValue = CodeBase.d4seekNextDouble(databasePointer, nValue)
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return returnValue
    End Function
    Public Function FindDatabaseNext(databasePointer As Integer, nValue As Integer) As Short
        Dim returnValue As Short = -1
        Try
            returnValue = CodeBase.d4seekNextDouble(databasePointer, nValue)
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return returnValue
    End Function
    Public Function FindDatabaseNext(databasePointer As Integer, nValue As Short) As Short
        Dim returnValue As Short = -1
        Try
            returnValue = CodeBase.d4seekNextDouble(databasePointer, nValue)
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return returnValue
    End Function
    Public Function FindDatabaseNext(databasePointer As Integer, sValue As String) As Short
        Dim returnValue As Short = -1
        Try
            returnValue = CodeBase.d4seekNext(databasePointer, sValue)
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return returnValue
    End Function
    ''' <summary>
    ''' Releases the engine through code4initUndo. _Cb is set to 0 either way, so a second call
    ''' returns 0 without touching the engine. There is no ResetCodebase afterwards because the
    ''' handle no longer exists.
    ''' </summary>
    Public Function FinishCodebase() As Short
        Dim returnValue As Short = 0
        Try
            If _Cb <> 0 Then
                returnValue = CodeBase.code4initUndo(_Cb)
            End If
            _Cb = 0
        Catch ex As Exception
            Throw
        End Try
        Return returnValue
    End Function
    Public Function GetCodebasePointer() As Integer
        Return _Cb
    End Function
    ''' <summary>
    ''' Returns 0 when the table has no field with that name. Error messages are off, so that 0 is
    ''' the only sign of failure; the GetFieldValue and SetFieldValue methods do nothing with a
    ''' pointer of 0 or less.
    ''' </summary>
    Public Function GetFieldPointer(databasePointer As Integer, fieldName As String) As Integer
        Dim lngReturnValue As Integer = 0
        Try
            lngReturnValue = CodeBase.d4field(databasePointer, fieldName)
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return lngReturnValue
    End Function
    ''' <summary>
    ''' Trims the raw field text and accepts exactly T, Y, 1 or True as true, case-sensitively. So
    ''' "t", "N", a blank field or a pointer of 0 all read as False.
    ''' </summary>
    Public Function GetFieldValue_Boolean(fieldPtr As Integer) As Boolean
        Dim returnValue As Boolean = False
        Try
            Dim fieldVal As String = String.Empty
            If fieldPtr > 0 Then
                fieldVal = CodeBase.f4str(fieldPtr).Trim
            End If
            If fieldVal = "T" OrElse fieldVal = "Y" OrElse fieldVal = "1" OrElse fieldVal = "True" Then
                returnValue = True
            Else
                returnValue = False
            End If
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return returnValue
    End Function
    ''' <summary>
    ''' The engine stores dates as CCYYMMDD, as set in InitializeCodebase, and date4format rewrites
    ''' them as MM/DD/CCYY text, so CCYY0315 becomes 03/15/CCYY. An empty field, or one that trims
    ''' to the blank mask "/  /", returns an empty string.
    ''' </summary>
    Public Function GetFieldValue_Date(fieldPtr As Integer) As String
        Dim returnValue As String = String.Empty
        Try
            Dim fieldVal As String = CodeBase.f4str(fieldPtr).Trim
            If fieldVal = "/  /" Then fieldVal = String.Empty
            ResetCodebase()
            If fieldVal.Length > 0 Then CodeBase.date4format(fieldVal, returnValue, "mm/dd/ccyy")
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return returnValue
    End Function
    ''' <summary>
    ''' A pointer of 0 or less returns 0 without reading, and the Integer and Short readers below
    ''' behave the same way.
    ''' </summary>
    Public Function GetFieldValue_Double(fieldPtr As Integer) As Double
        Dim returnValue As Double = 0.0
        Try
            If fieldPtr > 0 Then returnValue = CodeBase.f4double(fieldPtr)
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return returnValue
    End Function
    Public Function GetFieldValue_Integer(fieldPtr As Integer) As Integer
        Dim returnValue As Integer = 0
        Try
            If fieldPtr > 0 Then returnValue = CodeBase.f4long(fieldPtr)
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return returnValue
    End Function
    ''' <summary>
    ''' f4memoStr64 fills returnValue by reference with the memo text. The result has spaces trimmed
    ''' from both ends.
    ''' </summary>
    Public Function GetFieldValue_Memo(fieldPtr As Integer) As String
        Dim returnValue As String = String.Empty
        Try
            If fieldPtr > 0 Then CodeBase.f4memoStr64(fieldPtr, returnValue)
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return returnValue.Trim()
    End Function
    Public Function GetFieldValue_Short(fieldPtr As Integer) As Short
        Dim returnValue As Short = 0
        Try
            If fieldPtr > 0 Then returnValue = CodeBase.f4int(fieldPtr)
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return returnValue
    End Function
    ''' <summary>
    ''' Fixed-width character fields come back space-padded, and the Trim removes that padding along
    ''' with any leading spaces.
    ''' </summary>
    Public Function GetFieldValue_String(fieldPtr As Integer) As String
        Dim returnValue As String = String.Empty
        Try
            If fieldPtr > 0 Then returnValue = CodeBase.f4str(fieldPtr).Trim
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return returnValue
    End Function
    ''' <summary>
    ''' Returns the tag that currently sets the record order. GetLastTagValue saves and restores
    ''' this same value around its own tag change.
    ''' </summary>
    Public Function GetTag(databasePointer As Integer) As Integer
        Dim returnValue As Integer = 0
        Try
            returnValue = CodeBase.d4tagSelected(databasePointer)
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return returnValue
    End Function
    ''' <summary>
    ''' Returns 0 when the table has no tag with that name. SelectTag, TagExist and
    ''' RelationCreateSlave all treat 0 that way.
    ''' </summary>
    Public Function GetTag(databasePointer As Integer, tagName As String) As Integer
        Dim tagPointer As Integer = 0
        Try
            tagPointer = CodeBase.d4tag(databasePointer, tagName)
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return tagPointer
    End Function
    ''' <summary>
    ''' Creates the engine handle and sets its defaults. Error messages are turned off, so failures
    ''' come back as return codes. Two lock attempts are made before reporting locked, and tables
    ''' open shared. Dates use CCYYMMDD, and locks are not released automatically. Large-file
    ''' support is then read from an Options.xml file located from dataPath. Returns False only when
    ''' code4init gives no handle; a missing options file or setting throws.
    ''' </summary>
    Public Function InitializeCodebase(dataPath As String) As Boolean
        Dim bResult As Boolean = False
        Dim bUseLargeFileSupport As Boolean = False
        Try
            _Cb = CodeBase.code4init()
            If _Cb <> 0 Then
                CodeBase.code4errOff(_Cb, 1)
                CodeBase.code4lockAttempts(_Cb, 2)
                CodeBase.code4accessMode(_Cb, 0)
                CodeBase.code4errDefaultUnique(_Cb, 20)
                CodeBase.code4safety(_Cb, 1) 'On
                CodeBase.code4dateFormatSet(_Cb, "CCYYMMDD")
                ' With automatic unlocking off, each lock stays held until UnlockTheRecord,
                ' DeleteRecord or AddRecordFinish releases it.
                CodeBase.code4unlockAutoSet(_Cb, 0) 'Off
                ResetCodebase()
                Dim CompanyOptions As System.Xml.XmlDocument = New System.Xml.XmlDocument
                Dim optionsFile As String = String.Empty
                If dataPath.Contains("\DATA\") Then
                    ' "\DATA\" is 6 characters, so a path ending in it loses that suffix:
                    ' "C:\CO\DATA\" becomes "C:\CO" plus "\Options.xml". The other branches cut
                    ' 14, 11 and 19, the lengths of their own markers, so each marker must end the
                    ' path. The Contains match is case-sensitive; the path keeps its case, so the
                    ' folder is found on a file system that tells case apart.
                    optionsFile = dataPath.Substring(0, dataPath.Length - 6) & "\Options.xml"
                ElseIf dataPath.Contains("\UNDERWRITERS\") Then
                    optionsFile = dataPath.Substring(0, dataPath.Length - 14) & "\Options.xml"
                ElseIf dataPath.Contains("\VARIABLES\") Then
                    optionsFile = dataPath.Substring(0, dataPath.Length - 11) & "\Options.xml"
                ElseIf dataPath.Contains("\ESCROW ACCOUNTING\") Then
                    optionsFile = dataPath.Substring(0, dataPath.Length - 19) & "\Options.xml"
                End If
                ' If dataPath contains none of the four markers, optionsFile is still empty and
                ' Load throws.
                CompanyOptions.Load(optionsFile)
                ' The UseLargeFileSupport text must convert to Boolean, such as True, False or a
                ' number; other text throws, and a missing node throws when InnerText is read.
                bUseLargeFileSupport = CType(CompanyOptions.DocumentElement.SelectSingleNode("/CompanyOptions/DatabaseSettings/UseLargeFileSupport").InnerText, Boolean)
                ResetCodebase()
                ' Me.Cb is the same handle as _Cb.
                If bUseLargeFileSupport Then CodeBase.code4largeOn(Me.Cb)
                ResetCodebase()
                bResult = True
            End If
        Catch ex As Exception
            Throw
        End Try
        Return bResult
    End Function
    ''' <summary>
    ''' Returns the table pointer, or 0 on failure, since errors are reported by value. The table
    ''' opens in the shared mode set by InitializeCodebase.
    ''' </summary>
    Public Function OpenDatabase(dataBaseName As String) As Integer
        Dim lngReturnValue As Integer = 0
        Try
            lngReturnValue = CodeBase.d4open(_Cb, dataBaseName)
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return lngReturnValue
    End Function
    Public Function OpenDatabaseExclusive(dataBaseName As String) As Integer
        Dim lngReturnValue As Integer = 0
        Try
            ' Exclusive mode is set only for this one open, and shared mode is restored right
            ' after so later OpenDatabase calls stay shared.
            CodeBase.code4accessMode(Cb, 1) 'explicitly open exclusively
            lngReturnValue = CodeBase.d4open(_Cb, dataBaseName)
            CodeBase.code4accessMode(Cb, 0)
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return lngReturnValue
    End Function
    ''' <summary>
    ''' Right-justifies the number's text to the field width, the way numeric keys are stored. At
    ''' width 5, the value 42 becomes "   42". RSet keeps only the leftmost characters of text that
    ''' is too long, so 123456 at width 4 gives "1234". A pointer of 0 or less returns an empty
    ''' string.
    ''' </summary>
    Public Function PadSearch(fieldPtr As Integer, nValue As Double) As String
        Dim returnValue As String = String.Empty
        Try
            If fieldPtr > 0 Then
                returnValue = Space(CodeBase.f4len(fieldPtr))
                ResetCodebase()
                returnValue = RSet(nValue.ToString, CodeBase.f4len(fieldPtr))
            End If
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return returnValue
    End Function
    Public Function PadSearch(fieldPtr As Integer, nValue As Integer) As String
        Dim returnValue As String = String.Empty
        Try
            If fieldPtr > 0 Then
                returnValue = Space(CodeBase.f4len(fieldPtr))
                ResetCodebase()
                returnValue = RSet(nValue.ToString, CodeBase.f4len(fieldPtr))
            End If
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return returnValue
    End Function
    Public Function PadSearch(fieldPtr As Integer, nValue As Short) As String
        Dim returnValue As String = String.Empty
        Try
            If fieldPtr > 0 Then
                returnValue = Space(CodeBase.f4len(fieldPtr))
                ResetCodebase()
                returnValue = RSet(nValue.ToString, CodeBase.f4len(fieldPtr))
            End If
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return returnValue
    End Function
    ''' <summary>
    ''' Nothing pads 0.
    ''' </summary>
    Public Function PadSearch(fieldPtr As Integer, nValue As Double?) As String
        Return PadSearch(fieldPtr, nValue.GetValueOrDefault())
    End Function
    ''' <summary>
    ''' Upper-cases the text and left-justifies it to the field width, so "ab" at width 5 becomes
    ''' "AB   ". Longer text is cut on the right. SeekDatabase and SeekDatabaseNext use this to
    ''' build full-width character keys.
    ''' </summary>
    Public Function PadSearch(fieldPtr As Integer, sValue As String) As String
        Dim returnValue As String = String.Empty
        Try
            If fieldPtr > 0 Then
                returnValue = Space(CodeBase.f4len(fieldPtr))
                ResetCodebase()
                returnValue = LSet(sValue.ToUpper, CodeBase.f4len(fieldPtr))
            End If
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return returnValue
    End Function
    ''' <summary>
    ''' code4errorCode with 0 clears the error code stored on the handle. The engine checks that
    ''' code on later calls, so without this step one failure would carry into the next call.
    ''' </summary>
    Public Sub ResetCodebase()
        CodeBase.code4errorCode(_Cb, 0)
    End Sub
    Public Function SeekDatabase(databasePointer As Integer, nValue As Double) As Short
        Dim returnValue As Short = -1
        Try
            returnValue = CodeBase.d4seekDouble(databasePointer, nValue)
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return returnValue
    End Function
    ''' <summary>
    ''' The key is padded to the width of fieldPtr before the seek, so "smith" against a 10-wide
    ''' field is sent as "SMITH" followed by five spaces. With a field pointer of 0 the key is
    ''' empty.
    ''' </summary>
    Public Function SeekDatabase(databasePointer As Integer, fieldPtr As Integer, sValue As String) As Short
        Dim returnValue As Short = -1
        Try
            Dim searchValue As String = PadSearch(fieldPtr, sValue)
            returnValue = CodeBase.d4seek(databasePointer, searchValue)
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return returnValue
    End Function
    Public Function SeekDatabase(databasePointer As Integer, nValue As Integer) As Short
        Dim returnValue As Short = -1
        Try
            returnValue = CodeBase.d4seekDouble(databasePointer, nValue)
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return returnValue
    End Function
    Public Function SeekDatabase(databasePointer As Integer, nValue As Short) As Short
        Dim returnValue As Short = -1
        Try
            returnValue = CodeBase.d4seekDouble(databasePointer, nValue)
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return returnValue
    End Function
    ''' <summary>
    ''' A nullable key (Integer? or Long? widen to it) seeks as a Double; Nothing seeks 0.
    ''' </summary>
    Public Function SeekDatabase(databasePointer As Integer, nValue As Double?) As Short
        Return SeekDatabase(databasePointer, nValue.GetValueOrDefault())
    End Function
    Public Function SeekDatabaseNext(databasePointer As Integer, nValue As Double) As Short
        Dim returnValue As Short = -1
        Try
            returnValue = CodeBase.d4seekNextDouble(databasePointer, nValue)
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return returnValue
    End Function
    ''' <summary>
    ''' Finds the next record with the same padded key after the current one, for looping over
    ''' duplicate keys.
    ''' </summary>
    Public Function SeekDatabaseNext(databasePointer As Integer, fieldPtr As Integer, sValue As String) As Short
        Dim returnValue As Short = -1
        Try
            Dim searchValue As String = PadSearch(fieldPtr, sValue)
            returnValue = CodeBase.d4seekNext(databasePointer, searchValue)
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return returnValue
    End Function
    Public Function SeekDatabaseNext(databasePointer As Integer, nValue As Integer) As Short
        Dim returnValue As Short = -1
        Try
            returnValue = CodeBase.d4seekNextDouble(databasePointer, nValue)
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return returnValue
    End Function
    Public Function SeekDatabaseNext(databasePointer As Integer, nValue As Short) As Short
        Dim returnValue As Short = -1
        Try
            returnValue = CodeBase.d4seekNextDouble(databasePointer, nValue)
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return returnValue
    End Function
    ''' <summary>
    ''' Returns True whenever the engine call does not throw, because d4tagSelect's result is not
    ''' checked. In the engine, a tag pointer of 0 selects plain record-number order.
    ''' </summary>
    Public Function SelectTag(databasePointer As Integer, tagPointer As Integer) As Boolean
        Try
            CodeBase.d4tagSelect(databasePointer, tagPointer)
            ResetCodebase()
            Return True
        Catch ex As Exception
            Throw
        End Try
    End Function
    ''' <summary>
    ''' An unknown tag name returns False and leaves the current order unchanged.
    ''' </summary>
    Public Function SelectTag(databasePointer As Integer, tagName As String) As Boolean
        Try
            Dim tagPointer As Integer = GetTag(databasePointer, tagName)
            ResetCodebase()
            If tagPointer <> 0 Then
                If SelectTag(databasePointer, tagPointer) Then
                    Return True
                Else
                    Return False
                End If
            End If
        Catch ex As Exception
            Throw
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Writes T or F, which GetFieldValue_Boolean reads back as True and False.
    ''' </summary>
    Public Sub SetFieldValue(fieldPtr As Integer, bValue As Boolean)
        Try
            Dim sValue As String = "F"
            If bValue Then sValue = "T"
            If fieldPtr > 0 Then CodeBase.f4assign(fieldPtr, sValue)
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
    End Sub
    ''' <summary>
    ''' yyyyMMdd matches the engine's CCYYMMDD storage. The default Date formats as 00010101 and is
    ''' written as an empty field, leaving the date blank.
    ''' </summary>
    Public Sub SetFieldValue(fieldPtr As Integer, dValue As Date?)
        Dim sValue As String = String.Empty
        Try
            If fieldPtr > 0 Then
                If Not IsDBNull(dValue) Then
                    sValue = Format(dValue, "yyyyMMdd")
                    If sValue = "00010101" Then sValue = String.Empty
                End If
                CodeBase.f4assign(fieldPtr, sValue)
            End If
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
    End Sub
    Public Sub SetFieldValue(fieldPtr As Integer, nValue As Double)
        Try
            If fieldPtr > 0 Then CodeBase.f4assignDouble(fieldPtr, nValue)
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
    End Sub
    Public Sub SetFieldValue(fieldPtr As Integer, nValue As Integer)
        Try
            If fieldPtr > 0 Then CodeBase.f4assignLong(fieldPtr, nValue)
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
    End Sub
    ''' <summary>
    ''' The Short? overload below writes 0 for Nothing, as do the Integer?, Decimal? and Double?
    ''' overloads after it.
    ''' </summary>
    Public Sub SetFieldValue(fieldPtr As Integer, nValue As Short)
        Try
            If fieldPtr > 0 Then CodeBase.f4assignInt(fieldPtr, nValue)
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
    End Sub
    Public Sub SetFieldValue(fieldPtr As Integer, nValue As Short?)
        Try
            Dim fieldValue As Short = 0
            If nValue.HasValue Then fieldValue = nValue.Value
            If fieldPtr > 0 Then CodeBase.f4assignInt(fieldPtr, fieldValue)
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
    End Sub
    Public Sub SetFieldValue(fieldPtr As Integer, nValue As Integer?)
        SetFieldValue(fieldPtr, nValue.GetValueOrDefault())
    End Sub
    Public Sub SetFieldValue(fieldPtr As Integer, nValue As Decimal?)
        SetFieldValue(fieldPtr, nValue.GetValueOrDefault())
    End Sub
    ''' <summary>
    ''' The Decimal is stored through the Double writer, so digits beyond Double precision are
    ''' rounded.
    ''' </summary>
    Public Sub SetFieldValue(fieldPtr As Integer, nValue As Decimal)
        SetFieldValue(fieldPtr, CDbl(nValue))
    End Sub
    ''' <summary>
    ''' Nothing is stored as F.
    ''' </summary>
    Public Sub SetFieldValue(fieldPtr As Integer, bValue As Boolean?)
        SetFieldValue(fieldPtr, bValue.GetValueOrDefault())
    End Sub
    Public Sub SetFieldValue(fieldPtr As Integer, nValue As Double?)
        SetFieldValue(fieldPtr, nValue.GetValueOrDefault())
    End Sub
    ''' <summary>
    ''' stringMethodType takes the GetStringMethodTypes values (or the FieldType and DataType
    ''' values, which match them); any other value writes nothing. Without it the text is written
    ''' as it is.
    ''' </summary>
    Public Sub SetFieldValue(fieldPtr As Integer, sValue As String, Optional stringMethodType As Short = GetStringMethodTypes.StringType)
        Try
            If fieldPtr > 0 Then
                ' A stringMethodType outside 0 to 2 matches no case, so the field is left as it
                ' was.
                Select Case stringMethodType
                    Case GetStringMethodTypes.StringType
                        CodeBase.f4assign(fieldPtr, sValue)
                    Case GetStringMethodTypes.DateType
                        ' The masked blank "  /  /    " is stored as empty, and so is the default
                        ' Date (00010101), as the Date? overload stores it. MM/dd/yyyy text, as the
                        ' DALs write it under the current culture, is read back in that order; other
                        ' text is parsed by CDate under the current culture, and text that is not a
                        ' date throws.
                        If sValue = "  /  /    " Then sValue = String.Empty
                        Dim dValue As Date
                        If sValue <> String.Empty Then sValue = Format(If(Date.TryParseExact(sValue, "MM/dd/yyyy", Nothing, Globalization.DateTimeStyles.None, dValue), dValue, CDate(sValue)), "yyyyMMdd")
                        If sValue = "00010101" Then sValue = String.Empty
                        CodeBase.f4assign(fieldPtr, sValue)
                    ' Memo text is written to the table's memo storage through f4memoAssign, not
                    ' into the fixed-width field.
                    Case GetStringMethodTypes.MemoType
                        CodeBase.f4memoAssign(fieldPtr, sValue)
                End Select
            End If
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
    End Sub
    ''' <summary>
    ''' Moves forward one record in the current order and passes the engine's code back, which is
    ''' nonzero at the end of the table.
    ''' </summary>
    Public Function SkipDatabase(databasePointer As Integer) As Short
        Dim returnValue As Short = -1
        Try
            returnValue = CodeBase.d4skip(databasePointer, 1)
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return returnValue
    End Function
    Public Function SkipDatabase(databasePointer As Integer, skipCount As Integer) As Short
        Dim returnValue As Short = -1
        Try
            ' Counts below 1 become 1, so this method only moves forward; a request to skip -3
            ' moves one record.
            If skipCount < 1 Then skipCount = 1
            returnValue = CodeBase.d4skip(databasePointer, skipCount)
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return returnValue
    End Function
    ''' <summary>
    ''' Moves to the first record in the order of the selected tag.
    ''' </summary>
    Public Function TopDatabase(databasePointer As Integer) As Short
        Dim returnValue As Short = -1
        Try
            returnValue = CodeBase.d4top(databasePointer)
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return returnValue
    End Function
    ''' <summary>
    ''' Retries a locked unlock the same way as AddRecordFinish: 500 ms apart, giving up after 11
    ''' locked results. When it gives up, the d4changed result is returned instead of the lock code.
    ''' Any other nonzero code stops at once and is returned.
    ''' </summary>
    Public Function UnlockTheRecord(databasePointer As Integer) As Short
        Dim lockValue As Short = -1
        Try
            Dim counter As Integer = 0
            Dim bDone As Boolean = False
            Do While bDone = False
                lockValue = CodeBase.d4unlock(databasePointer)
                ResetCodebase()
                Select Case lockValue
                    Case 0
                        bDone = True
                    Case CodeBase.r4locked
                        System.Threading.Thread.Sleep(500)
                        counter += 1
                        If counter > 10 Then Exit Do
                    Case Else
                        Exit Do
                End Select
            Loop
            ' Marking the record as unchanged leaves no pending write behind the lock that could
            ' not be released.
            If Not bDone AndAlso lockValue = CodeBase.r4locked Then lockValue = CodeBase.d4changed(databasePointer, 0)
        Catch ex As Exception
            Throw
        End Try
        ResetCodebase()
        Return lockValue
    End Function

    ''' <summary>
    ''' CType turns any nonzero deletion flag from the engine into True.
    ''' </summary>
    Public Function IsRecordDeleted(databasePointer As Integer) As Boolean
        Return CType(CodeBase.d4deleted(databasePointer), Boolean)
    End Function
    ''' <summary>
    ''' The record is only marked as deleted. Unlocking is needed because automatic unlocking is
    ''' off; it also writes the mark. True when both the mark and the unlock succeed.
    ''' </summary>
    Public Function DeleteRecord(databasePointer As Integer) As Boolean
        Dim returnValue As Short = CodeBase.d4delete(databasePointer)
        ' A failed unlock makes the whole delete report False, even when the deletion mark was
        ' set.
        If UnlockTheRecord(databasePointer) <> 0 Then returnValue = -1
        ResetCodebase()
        Return returnValue = 0
    End Function
    ''' <summary>
    ''' The number of records in the table, deleted ones included.
    ''' </summary>
    Public Function RecordCount(databasePointer As Integer) As Integer
        Dim returnValue As Integer = CodeBase.d4recCount(databasePointer)
        ResetCodebase()
        Return returnValue
    End Function
    ''' <summary>
    ''' Returns the engine's current record number. LockTheRecord treats a value of 0 or less as
    ''' having no current record.
    ''' </summary>
    Public Function RecordNumber(databasePointer As Integer) As Integer
        Dim returnValue As Integer = CodeBase.d4recNo(databasePointer)
        ResetCodebase()
        Return returnValue
    End Function
    ''' <summary>
    ''' Closes the table and deletes its files (.DBF with its .CDX and .FPT). Zero on success.
    ''' </summary>
    Public Function RemoveDatabase(databasePointer As Integer) As Short
        Dim returnValue As Short = CodeBase.d4remove(databasePointer)
        ResetCodebase()
        Return returnValue
    End Function
    ''' <summary>
    ''' Sets tagFound to whether the table has the tag; returns 0 unless the table pointer is 0.
    ''' </summary>
    Public Function TagExist(databasePointer As Integer, tagName As String, ByRef tagFound As Boolean) As Short
        tagFound = False
        If databasePointer = 0 Then Return -1
        tagFound = GetTag(databasePointer, tagName) <> 0
        Return 0
    End Function
    ''' <summary>
    ''' The field's type letter (C, N, D, L, M ...), width and decimals. A pointer of 0 or less
    ''' leaves the arguments unchanged.
    ''' </summary>
    Public Sub GetFieldPropertiesByPointer(fieldPtr As Integer, ByRef fieldType As String, ByRef fieldLength As Integer, ByRef fieldDecimals As Integer)
        If fieldPtr <= 0 Then Return
        ' f4type returns the type as a character code, and ChrW turns that code into its letter,
        ' such as C.
        fieldType = ChrW(CodeBase.f4type(fieldPtr))
        fieldLength = CodeBase.f4len(fieldPtr)
        fieldDecimals = CodeBase.f4decimals(fieldPtr)
        ResetCodebase()
    End Sub
    ''' <summary>
    ''' Any nonzero value, as numeric flags are stored, reads as True.
    ''' </summary>
    Public Shared Function ConvertToBoolean(value As Integer) As Boolean
        Return value <> 0
    End Function
    ''' <summary>
    ''' Nothing gives 0.
    ''' </summary>
    Public Shared Function ConvertToDecimal(value As Decimal?) As Decimal
        Return value.GetValueOrDefault()
    End Function
    ''' <summary>
    ''' Nothing gives 0; a flag gives 1 for True and 0 for False, as numeric flags are stored.
    ''' </summary>
    Public Shared Function ConvertToInteger(value As Object) As Integer
        ' Text and other numbers go through CInt, which throws on text that is not a number and
        ' rounds halves to even, so 2.5 gives 2 and 3.5 gives 4.
        If value Is Nothing Then Return 0
        If TypeOf value Is Boolean Then Return If(CBool(value), 1, 0)
        Return CInt(value)
    End Function

    ''' <summary>
    ''' Locks the current record by its number and returns True only when d4lock returns 0. The
    ''' engine makes the two lock attempts set in InitializeCodebase before reporting locked. Every
    ''' failure clears the stored error code before returning False. The lock is held until
    ''' UnlockTheRecord is called.
    ''' </summary>
    Public Function LockTheRecord(databasePointer As Integer) As Boolean
        Dim recNum As Integer
        Dim lockValue As Short = -1
        recNum = CodeBase.d4recNo(databasePointer)
        If recNum <= 0 Then
            lockValue = CodeBase.code4errorCode(_Cb, 0)
            Return False
        End If
        lockValue = CodeBase.d4lock(databasePointer, recNum)
        If lockValue = 0 Then
            Return True
        End If
        lockValue = CodeBase.code4errorCode(_Cb, 0)
        Return False
    End Function

    ''' <summary>
    ''' Starts a relation with this table as master. The pointer returned here is what the Relation
    ''' methods below take as masterDBPointer. A table pointer of 0 returns 0 without calling the
    ''' engine.
    ''' </summary>
    Public Function RelationInitialize(databasePointer As Integer) As Integer
        If databasePointer = 0 Then Return 0

        Return CodeBase.relate4init(databasePointer)
    End Function
    ''' <summary>
    ''' Adds a slave table to a relation. Slave records are found by evaluating masterExpression
    ''' against the master record and looking up the result in the slave's named tag. Any empty
    ''' argument, or a tag name the slave lacks, returns 0 without creating anything.
    ''' </summary>
    Public Function RelationCreateSlave(masterDBPointer As Integer, slaveDBPointer As Integer, masterExpression As String, slaveTagName As String) As Long
        Dim tagPtr As Integer
        If masterDBPointer = 0 Then Return 0
        If masterExpression = String.Empty Then Return 0
        If slaveDBPointer = 0 Then Return 0
        If slaveTagName = String.Empty Then Return 0

        tagPtr = GetTag(slaveDBPointer, slaveTagName)

        ResetCodebase()

        If tagPtr <> 0 Then
            Return CodeBase.relate4createSlave(masterDBPointer, slaveDBPointer, masterExpression, tagPtr)
        End If

        Return 0
    End Function
    ''' <summary>
    ''' Sets the filter expression that records must meet as the relation is moved through. An empty
    ''' query returns -1 without calling the engine.
    ''' </summary>
    Public Function RelationQuerySet(masterDBPointer As Integer, sQuery As String) As Integer
        If masterDBPointer = 0 Then Return -1
        If sQuery = String.Empty Then Return -1

        Return CodeBase.relate4querySet(masterDBPointer, sQuery)
    End Function
    ''' <summary>
    ''' Moves to the first record that meets the query and sort, and moves the slave tables with it.
    ''' </summary>
    Public Function RelationTop(masterDBPointer As Integer) As Integer
        If masterDBPointer = 0 Then Return -1

        Return CodeBase.relate4top(masterDBPointer)
    End Function
    Public Function RelationSkip(masterDBPointer As Integer, nNumRecs As Integer) As Integer
        On Error Resume Next

        If masterDBPointer = 0 Then Return -1

        ' As in SkipDatabase, counts below 1 become 1, so the relation only moves forward.
        If nNumRecs <= 0 Then nNumRecs = 1

        Return CodeBase.relate4skip(masterDBPointer, nNumRecs)
    End Function
    ''' <summary>
    ''' The sort expression goes to the engine unchecked, so an empty string is passed through as
    ''' is.
    ''' </summary>
    Public Function RelationSort(masterDBPointer As Integer, sSort As String) As Integer
        If masterDBPointer = 0 Then Return -1

        Return CodeBase.relate4sortSet(masterDBPointer, sSort)
    End Function
    ''' <summary>
    ''' Frees the relation. When bCloseDatabases is True, -1 is passed and the engine also closes
    ''' the tables in the relation; when it is False, the tables stay open.
    ''' </summary>
    Public Function RelationFree(masterDBPointer As Integer, bCloseDatabases As Boolean) As Integer
        Dim localCloseDatabases As Short
        If masterDBPointer = 0 Then Return -1

        localCloseDatabases = 0
        If Not bCloseDatabases Then
            localCloseDatabases = 0
        Else
            localCloseDatabases = -1
        End If

        Return CodeBase.relate4free(masterDBPointer, localCloseDatabases)
    End Function
    ''' <summary>
    ''' True calls code4optStart and False calls code4optSuspend, both on the shared handle, and the
    ''' engine's code is returned.
    ''' </summary>
    Public Function StartStopMemoryOptimization(startOptimization As Boolean) As Integer
        If startOptimization Then
            Return CodeBase.code4optStart(_Cb)
        Else
            Return CodeBase.code4optSuspend(_Cb)
        End If
    End Function
    ''' <summary>
    ''' Builds the key text of the last record in the named tag's order. It reads that tag's
    ''' expression and joins the current text of each field it names. The tag that was selected
    ''' before is selected again at the end, but only when one was selected; if none was, the named
    ''' tag stays selected. An unknown tag, a failed bottom or an unknown field leaves the result
    ''' empty or partial.
    ''' </summary>
    Public Function GetLastTagValue(databasePointer As Integer, TagName As String) As String
        Dim oldTag As Integer
        Dim tagPtr As Integer
        Dim expressionString As String
        Dim lockValue As Short = -1
        Dim leftPart As String
        Dim nField As Integer
        Dim returnValue As String = String.Empty
        Dim plusPosition As Integer
        Dim leftBracketPosition As Integer
        Dim rightBracketPosition As Integer
        Dim length As Integer
        Dim addValue As String = String.Empty

        oldTag = CodeBase.d4tagSelected(databasePointer)
        tagPtr = CodeBase.d4tag(databasePointer, TagName)
        If tagPtr = 0 Then
            lockValue = CodeBase.code4errorCode(_Cb, 0)
        Else
            'select the tag
            CodeBase.d4tagSelect(databasePointer, tagPtr)

            'seek to the last record
            lockValue = CodeBase.d4bottom(databasePointer)
            ' A result of 0 is success and a negative result stops the method with an empty
            ' string. Positive codes, such as an end-of-file result, carry on as if the last
            ' record were current.
            Select Case lockValue
                Case 0 'this is OK
                Case Is < 0 'this is an error
                    lockValue = CodeBase.code4errorCode(_Cb, 0)
                    GoTo endFunc
                Case Else 'not found, but we will assume we are at last record
            End Select

            On Error Resume Next
            expressionString = CodeBase.t4expr(tagPtr)
            'okay, for some bizarre reason, the tag returns t4expr like the following:
            '<"scheduleIndex"> =  =  STR( field1,xx,yy)
            'we need to grab everything in the paranthesis
            leftBracketPosition = InStr(1, expressionString, "(")
            If leftBracketPosition > 0 Then
                rightBracketPosition = InStr(1, expressionString, ")")
                ' Keeps only the text between the first "(" and the first ")". An expression
                ' without "(" is used whole.
                length = rightBracketPosition - leftBracketPosition - 1
                expressionString = Mid(expressionString, leftBracketPosition + 1, length)
            End If
            Do
                ' Each "+" is expected to have exactly one space on each side. In "NAME + CITY"
                ' the "+" is at position 6, so Left takes 4 characters, "NAME", and Mid from
                ' position 8 leaves "CITY". Without those spaces the names would be cut wrongly.
                plusPosition = InStr(1, expressionString, "+")
                If plusPosition = 0 Then
                    nField = CodeBase.d4field(databasePointer, expressionString)
                    If nField = 0 Then
                        lockValue = CodeBase.code4errorCode(_Cb, 0)
                        Exit Do
                    End If
                    ' The last field's text is appended to what the earlier fields gave. f4str is
                    ' not trimmed here, so each part keeps its stored padding, as it does in the
                    ' key.
                    returnValue = addValue & CodeBase.f4str(nField)
                    ' A negative error code after the read means the field text was not read; the
                    ' code is then cleared and the loop stops.
                    If CodeBase.code4errorCode(_Cb, -5) < 0 Then '-5 to IGNORE error 
                        lockValue = CodeBase.code4errorCode(_Cb, 0)
                        Exit Do
                    End If
                    Exit Do
                End If
                leftPart = Left(expressionString, plusPosition - 2)
                nField = CodeBase.d4field(databasePointer, leftPart)
                If nField = 0 Then
                    lockValue = CodeBase.code4errorCode(_Cb, 0)
                    Exit Do
                End If
                addValue = addValue & CodeBase.f4str(nField)
                If CodeBase.code4errorCode(_Cb, -5) < 0 Then '-5 to IGNORE error 
                    lockValue = CodeBase.code4errorCode(_Cb, 0)
                    Exit Do
                End If
                expressionString = Trim(Mid(expressionString, plusPosition + 2))
            Loop Until expressionString = String.Empty
        End If
endFunc:
        ' With oldTag 0 the named tag stays selected rather than going back to record order.
        If oldTag <> 0 Then
            CodeBase.d4tagSelect(databasePointer, oldTag)
        End If
        Return returnValue
    End Function
    ''' <summary>
    ''' Copies each field of the old table's current record into the new table's field of the same
    ''' name. Fields are visited by position starting at 1 and matched by name. Old fields that the
    ''' new table lacks are skipped, and so are types not listed below. Only the new table's current
    ''' buffer is filled; nothing is appended or flushed here. On Error Resume Next lets a runtime
    ''' exception in one step fall through to the next statement.
    ''' </summary>
    Public Sub MoveAllDatabaseFields(OldDatabasePointer As Integer, NewDatabasePointer As Integer)
        On Error Resume Next
        Dim fType As Integer
        Dim sValue As String
        Dim nFieldOld As Integer, nFieldNew As Integer
        Dim sName As String
        Dim nCount As Short

        nCount = CType(CodeBase.d4numFields(OldDatabasePointer), Short)
        ' A negative field count means the old table pointer failed; the error is cleared and
        ' nothing is copied.
        If nCount < 0 Then
            ResetCodebase()
            Exit Sub
        End If
        For nLoop As Short = 1 To nCount
            nFieldOld = CodeBase.d4fieldJ(OldDatabasePointer, nLoop)
            If nFieldOld = 0 Then
                ResetCodebase()
                Continue For
            End If
            sName = CodeBase.f4name(nFieldOld)
            nFieldNew = CodeBase.d4field(NewDatabasePointer, sName)
            If nFieldNew = 0 Then
                ResetCodebase()
                Continue For
            End If
            fType = CodeBase.f4type(nFieldOld)
            If CodeBase.code4errorCode(Cb, -5) < 0 Then ResetCodebase() : Continue For
            Select Case fType
                ' Memo text is read out and written back as text, since memo content is kept apart
                ' from the record.
                Case 77 'memo
                    sValue = String.Empty
                    CodeBase.f4memoStr64(nFieldOld, sValue)
                    If CodeBase.code4errorCode(Cb, -5) < 0 Then ResetCodebase()
                    CodeBase.f4memoAssign(nFieldNew, sValue)
                    If CodeBase.code4errorCode(Cb, -5) < 0 Then ResetCodebase() : Continue For
                ' These field types are copied directly from the old field to the new one through
                ' f4assignField.
                Case 66, 67, 68, 70, 71, 76, 78
                    CodeBase.f4assignField(nFieldNew, nFieldOld)
                    If CodeBase.code4errorCode(Cb, -5) < 0 Then ResetCodebase()
                Case Else
                    'Code does not handle, so quit
                    Continue For
            End Select
        Next
    End Sub
End Class
