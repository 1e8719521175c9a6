' Reads and writes file notes in the FILENOTES.DBF table through a DbRoutines engine, and defines
' the FILENOTE and Endorsement data classes. Each public call opens the table, looks up the field
' pointers for that handle, does its work, and closes the table in a Finally block, so no handle
' is kept between calls. Reads seek on the FILENO tag and walk the matching rows. Each row is
' copied into a FILENOTE, and ConvertFileNote then derives Flag, CreatedBy and CreateDate from the
' KEY text.
Imports System.Xml.Serialization

Namespace Model
  Public Class FileNotes
    ''' <summary>
    ''' Either passed in by the caller or created in New; _ownsEngine records which, so only an
    ''' engine created here gets CloseDatabasesAll when the open fails.
    ''' </summary>
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle returned by OpenDatabase; 0 means not open, and CloseDatabase sets it back to 0
    ''' at the end of every public call.
    ''' </summary>
    Private _fileNotes As Integer = 0
    Private _dataPath As String = String.Empty
    Private _retCode As Short = 0
    Private _ownsEngine As Boolean = False
    ''' <summary>
    ''' Field pointers are looked up against the current _fileNotes handle, so Set_Field_Pointers
    ''' refreshes them on every open.
    ''' </summary>
    Dim _fileNo As Integer = 0
    Dim _noteType As Integer = 0
    Dim _key As Integer = 0
    Dim _noteDesc As Integer = 0
    Dim _text As Integer = 0

    ''' <summary>
    ''' A Nothing dbEngine makes this object create and own its engine. dataPath is joined directly
    ''' to FILENOTES.DBF, so it needs its own trailing separator.
    ''' </summary>
    Public Sub New(dataPath As String, dbEngine As DbRoutines)
      _dataPath = dataPath
      If dbEngine Is Nothing Then
        _dbEngine = New DbRoutines
        _ownsEngine = True
      Else
        _dbEngine = dbEngine
      End If
    End Sub

    ''' <summary>
    ''' Fields that a failed read never reaches come back as empty strings rather than Nothing.
    ''' </summary>
    Private Function Initialize_Field_Values() As FILENOTE
      Dim entItem As New FILENOTE With {
          .NOTETYPE = String.Empty,
          .[KEY] = String.Empty,
          .NOTEDESC = String.Empty,
          .[TEXT] = String.Empty,
          .[PDF] = String.Empty,
          .Flag = String.Empty,
          .CreatedBy = String.Empty,
          .CreateDate = Nothing
      }
      Return entItem
    End Function
    ''' <summary>
    ''' Needs an open table; OpenDatabase calls it after every successful open, so each read or
    ''' write uses pointers for the current handle.
    ''' </summary>
    Private Sub Set_Field_Pointers()
      Try
        _fileNo = _dbEngine.GetFieldPointer(_fileNotes, "FILENO")
        _noteType = _dbEngine.GetFieldPointer(_fileNotes, "NOTETYPE")
        _key = _dbEngine.GetFieldPointer(_fileNotes, "KEY")
        _noteDesc = _dbEngine.GetFieldPointer(_fileNotes, "NOTEDESC")
        _text = _dbEngine.GetFieldPointer(_fileNotes, "TEXT")
      Catch ex As Exception
        Throw
      End Try
    End Sub
    ''' <summary>
    ''' Reads only the current row, and FILENO is not copied, so returned notes carry no file
    ''' number. Read errors are shown in a message box rather than thrown, and the item read so far
    ''' is still returned, without the derived values if the error came before ConvertFileNote.
    ''' </summary>
    Private Function Get_Field_Values() As FILENOTE
      Dim entItem As FILENOTE = Initialize_Field_Values()
      Try
        entItem.NOTETYPE = _dbEngine.GetFieldValue_String(_noteType)
        entItem.KEY = _dbEngine.GetFieldValue_String(_key)
        entItem.NOTEDESC = _dbEngine.GetFieldValue_String(_noteDesc)
        entItem.TEXT = _dbEngine.GetFieldValue_Memo(_text)

        ' Replaces entItem with a new object built from it, so only the fields that
        ' ConvertFileNote copies survive.
        entItem = ConvertFileNote(entItem)

      Catch ex As Exception
        MsgBox(If(ex.InnerException, ex).ToString)
      End Try

      Return entItem
    End Function
    ''' <summary>
    ''' Must run between AddRecordStart and AddRecordFinish. Errors are passed to the caller, so
    ''' AddRecordFinish does not run on a partly set record.
    ''' </summary>
    Private Sub Set_Field_Values(entItem As FILENOTE, fileNo As String)
      Try
        Dim itm As FILENOTE = entItem
        ' An empty fileNo leaves FILENO unset on the new record.
        fileNo = fileNo.ToUpper
        If fileNo <> String.Empty Then
          _dbEngine.SetFieldValue(_fileNo, fileNo, Enums.FieldType.Character)
        End If
        _dbEngine.SetFieldValue(_noteType, itm.NOTETYPE, Enums.FieldType.Character)
        _dbEngine.SetFieldValue(_key, itm.KEY, Enums.FieldType.Character)
        _dbEngine.SetFieldValue(_noteDesc, itm.NOTEDESC, Enums.FieldType.Character)
        _dbEngine.SetFieldValue(_text, itm.TEXT, Enums.FieldType.Memo)

        itm = Nothing
      Catch ex As Exception
        Throw
      End Try
    End Sub

    ''' <summary>
    ''' Returns True only when both AddRecordStart and AddRecordFinish succeed. fileNo must not be
    ''' Nothing, because ToUpper is called on it before anything else.
    ''' </summary>
    Public Function AddRecord(entItem As FILENOTE, fileNo As String) As Boolean
      AddRecord = False
      Try
        fileNo = fileNo.ToUpper
        If OpenDatabase() = True Then
          _retCode = _dbEngine.AddRecordStart(_fileNotes)
          If _retCode = DbRoutines.RetCode.Success Then
            Set_Field_Values(entItem, fileNo)
            _retCode = _dbEngine.AddRecordFinish(_fileNotes)
            If _retCode = DbRoutines.RetCode.Success Then
              AddRecord = True
            End If
          End If
        End If
      Catch ex As Exception
        Throw
      Finally
        ' Closes only if the open succeeded; exceptions from Set_Field_Values still reach the
        ' caller after the table is closed.
        If _fileNotes <> 0 Then
          CloseDatabase()
        End If
      End Try
    End Function
    ''' <summary>
    ''' Adds the notes in order within one open of the table. Returns True if at least one note was
    ''' finished, even when others failed, and returns False for an empty list. A note whose
    ''' AddRecordStart fails is skipped, but an exception stops the loop and leaves the earlier
    ''' notes added.
    ''' </summary>
    Public Function AddRecord(entItem As List(Of FILENOTE), fileNo As String) As Boolean
      AddRecord = False
      Try
        fileNo = fileNo.ToUpper
        If OpenDatabase() = True Then
          For Each itm As FILENOTE In entItem
            _retCode = _dbEngine.AddRecordStart(_fileNotes)
            If _retCode = DbRoutines.RetCode.Success Then
              Set_Field_Values(itm, fileNo)
              _retCode = _dbEngine.AddRecordFinish(_fileNotes)
              If _retCode = DbRoutines.RetCode.Success Then
                AddRecord = True
              End If
            End If
          Next
        End If
      Catch ex As Exception
        Throw
      Finally
        If _fileNotes <> 0 Then
          CloseDatabase()
        End If
      End Try
    End Function

    ''' <summary>
    ''' Returns every note whose FILENO tag matches fileNo, in tag order. An empty list means there
    ''' was no match or the table could not be opened.
    ''' </summary>
    Public Function GetRecord(fileNo As String) As List(Of FILENOTE)
      GetRecord = New List(Of FILENOTE)
      Try
        fileNo = fileNo.ToUpper
        If OpenDatabase() = True Then
          ' The tag is selected first so that FindDatabase and FindDatabaseNext seek on the FILENO
          ' index.
          _dbEngine.SelectTag(_fileNotes, "FILENO")
          _retCode = _dbEngine.FindDatabase(_fileNotes, fileNo)
          While _retCode = DbRoutines.RetCode.Success
            Dim entItem As FILENOTE = Get_Field_Values()

            If entItem IsNot Nothing Then
              GetRecord.Add(entItem)
            End If
            _retCode = _dbEngine.FindDatabaseNext(_fileNotes, fileNo)
          End While
        End If
      Catch ex As Exception
        Throw
      Finally
        If _fileNotes <> 0 Then
          CloseDatabase()
        End If
      End Try
    End Function

    ''' <summary>
    ''' Does the same walk as GetRecord(fileNo) but keeps only notes whose stored NOTETYPE equals
    ''' the uppercased noteType. The comparison is case-sensitive, so a stored lowercase type never
    ''' matches.
    ''' </summary>
    Public Function GetRecord(fileNo As String, noteType As String) As List(Of FILENOTE)
      GetRecord = New List(Of FILENOTE)
      Try
        fileNo = fileNo.ToUpper
        If OpenDatabase() = True Then
          _dbEngine.SelectTag(_fileNotes, "FILENO")
          _retCode = _dbEngine.FindDatabase(_fileNotes, fileNo)
          While _retCode = DbRoutines.RetCode.Success
            Dim entItem As FILENOTE = Get_Field_Values()

            If entItem IsNot Nothing Then
              If entItem.NOTETYPE = noteType.ToUpper Then
                GetRecord.Add(entItem)
              End If
            End If
            _retCode = _dbEngine.FindDatabaseNext(_fileNotes, fileNo)
          End While
        End If
      Catch ex As Exception
        Throw
      Finally
        If _fileNotes <> 0 Then
          CloseDatabase()
        End If
      End Try
    End Function

    Private Function OpenDatabase() As Boolean
      ' A 0 handle returns False so callers skip their work, and their Finally blocks then see 0
      ' and do not close.
      _fileNotes = _dbEngine.OpenDatabase(_dataPath & "FILENOTES.DBF")
      If _fileNotes = 0 Then
        If _ownsEngine Then _dbEngine.CloseDatabasesAll()
        Return False
      Else
        Set_Field_Pointers()
        Return True
      End If
    End Function
    Private Sub CloseDatabase()
      If _fileNotes <> 0 Then
        _dbEngine.CloseDatabase(_fileNotes)
      End If
      _fileNotes = 0
    End Sub

    ''' <summary>
    ''' Builds a new FILENOTE from note and parses KEY as a 14-digit
    ''' year-month-day-hour-minute-second stamp, then a name in parentheses, then a flag in
    ''' brackets. On Error Resume Next skips any failing statement, so a malformed KEY still returns
    ''' the note with whatever parts did parse.
    ''' </summary>
    Private Function ConvertFileNote(note As FILENOTE) As FILENOTE
      On Error Resume Next
      Dim ret_Note As New FILENOTE With {
          .CCMasterID = note.CCMasterID,
          .FileNotesID = note.FileNotesID,
          .KEY = note.KEY,
          .NOTEDESC = note.NOTEDESC,
          .NOTETYPE = note.NOTETYPE,
          .PDF = note.PDF,
          .[TEXT] = note.[TEXT]
      }

      ' With an empty KEY, Flag, CreatedBy and CreateDate stay Nothing, not empty strings.
      If ret_Note.KEY <> String.Empty Then
        Dim Flag As String = String.Empty
        ' Example: a KEY ending (ABC)[F] gives begPos one past the last '[' and endPos at the last
        ' ']', so cnt is 1 and Flag is F. With no brackets, begPos is 0 and endPos is -1, so cnt
        ' is -1 and Flag stays empty.
        Dim begPos As Int32 = ret_Note.KEY.LastIndexOf("[") + 1
        Dim endPos As Int32 = ret_Note.KEY.LastIndexOf("]")
        Dim cnt As Int32 = endPos - begPos
        If cnt > 0 Then
          Flag = ret_Note.KEY.Substring(begPos, cnt)
        End If
        ret_Note.Flag = Flag

        Dim createName As String = String.Empty
        ' Same rule as for Flag, using the last '(' and the last ')'.
        begPos = ret_Note.KEY.LastIndexOf("(") + 1
        endPos = ret_Note.KEY.LastIndexOf(")")
        cnt = endPos - begPos
        If cnt > 0 Then
          createName = ret_Note.KEY.Substring(begPos, cnt)
        End If
        ret_Note.CreatedBy = createName

        ' Everything before the last '(' is the stamp: characters 0-3 are the year, 4-5 the month,
        ' 6-7 the day, 8-9 the hour, 10-11 the minute and 12-13 the second. With no '(', these
        ' statements fail and are skipped, and CreateDate stays Nothing.
        Dim strDate As String = ret_Note.KEY.Substring(0, ret_Note.KEY.LastIndexOf("("))
        Dim tempDate As String = strDate.Substring(4, 2) & "/" & strDate.Substring(6, 2) & "/" & strDate.Substring(0, 4)
        Dim tempTime As String = strDate.Substring(8, 2) & ":" & strDate.Substring(10, 2) & ":" & strDate.Substring(12, 2)
        ' Parsed with the invariant culture, so the machine's culture does not change how this
        ' month/day/year text is read.
        ret_Note.CreateDate = Convert.ToDateTime(tempDate & " " & tempTime, System.Globalization.CultureInfo.InvariantCulture)
      End If

      Return ret_Note
    End Function

  End Class
  ''' <summary>
  ''' Adds the three values that ConvertFileNote derives from KEY; CreateDate is nullable so that an
  ''' unparsed stamp stays Nothing.
  ''' </summary>
  Public Class FILENOTE
    Inherits welteTix.ccLink.FILENOTE

    Public Property CreateDate As DateTime?
    Public Property CreatedBy As String
    Public Property Flag As String
  End Class

  ''' <summary>
  ''' Holds data only, with no logic. UWCODE, STATE and AREA are public fields while the rest are
  ''' auto-properties, so reflection or binding that reads only properties skips those three.
  ''' </summary>
  Public Class Endorsement
    Public UWCODE As String
    Public STATE As String
    Public AREA As String
    Public Property PREFIX As String
    Public Property ID As Integer
    Public Property ClientID As Integer?
    Public Property STATEABBR As String
    Public Property NAME As String
    Public Property TYPE As Integer
    Public Property [PERCENT] As Double?
    Public Property AMOUNT As Double?
    Public Property REMITON As Double?
    Public Property DOCCLASS As String
    Public Property DOCNAME As String
    Public Property DOCSUFFIX As String
    Public Property MINCHARGE As Double?
    Public Property MAXCHARGE As Double?
    Public Property RNDFACTOR As Double?
    Public Property Active As Boolean
    Public Property endorseDocExists As String
    Public Property endorseUWOwnerPolicy As Boolean
    Public Property endorseDocFullName As String

  End Class

End Namespace
