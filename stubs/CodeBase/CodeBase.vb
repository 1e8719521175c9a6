''' <summary>
''' Stand-in for CodeBase, the native DBF engine the suite reaches through Module CodeBase. A small
''' managed engine over real files: .DBF tables (fields C N F D L M, a delete flag), .FPT memos, and
''' tags (index orders) that are kept in the table's .CDX file in this stand-in's own plain text
''' format (one line per tag: name, expression, FOR filter, unique, descending, tab-separated) and
''' built in memory from the records. Handles are Integers, 0 meaning none. Record locks are held
''' per table handle inside this process only. Only the members the suite calls are here.
''' </summary>
Public Module CodeBase

    Public Const r4locked As Integer = 50
    Private Const r4after As Integer = 2, r4eof As Integer = 3, r4bof As Integer = 4
    Private Const r4check As Integer = -5, e4create As Integer = -20, e4open As Integer = -60
    Private Const e4expr As Integer = -100, e4fieldName As Integer = -210, e4tagName As Integer = -330
    Private ReadOnly Latin1 As Text.Encoding = Text.Encoding.GetEncoding(28591)
    Private ReadOnly Inv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture

    Public Structure FIELD4INFO
        Public fName As String
        Public ftype As String
        Public flength As Integer
        Public fdecimals As Integer
    End Structure

    Public Structure TAG4INFO
        Public name As String
        Public expression As String
        Public filter_Renamed As String
        Public unique As Integer
        Public descending As Integer
    End Structure

#Region "Engine objects"
    Private Class Code4
        Public ErrorCode, AccessMode As Integer
        Public LockAttempts As Integer = 1, ErrUnique As Integer = 20, Safety As Integer = 1
        Public ReadOnly Datas As New List(Of Data4)
    End Class

    Private Class Field4
        Public Data As Data4, Handle As Integer, Name As String, Type As Char
        Public Len, Dec, Offset As Integer
    End Class

    Private Structure Entry
        Public S As String, N As Double, Rec As Integer
    End Structure

    Private Class Tag4
        Public Data As Data4, Handle As Integer, Name, ExprText, FilterText As String
        Public Expr, Filter As Func(Of Ctx, Object)
        Public Unique, Descending, Numeric As Boolean, KeyLen As Integer
        ''' <summary>A unique tag marked 25 (r4uniqueContinue): a duplicate key is kept out of the tag, the record is written.</summary>
        Public KeepsDuplicates As Boolean
        Public Entries As List(Of Entry), Stamp As String
    End Class

    Private Class Data4
        Public Code As Code4, Handle As Integer, Path, Key, MemoPath As String
        Public Fs, Memo As FileStream
        Public HeaderLen, RecLen, RecNo, TagPos As Integer
        Public Buf As Byte(), Changed, Appending As Boolean
        Public ReadOnly Fields As New List(Of Field4), Tags As New List(Of Tag4)
        Public Selected As Tag4, PosStamp As String
        Public ReadOnly Pending As New Dictionary(Of Field4, String), Locks As New HashSet(Of Integer)
    End Class

    Private Class Relate4
        Public Master As Data4, Query, Sort As Func(Of Ctx, Object), Recs As List(Of Integer), Pos As Integer
        Public ReadOnly Slaves As New List(Of Tuple(Of Data4, Func(Of Ctx, Object), Tag4))
        Public Top As Relate4
    End Class

    Private Class Ctx
        Public Data As Data4, Buf As Byte()
    End Class

    Private ReadOnly HandleTable As New Dictionary(Of Integer, Object)
    Private ReadOnly RecordLocks As New Dictionary(Of String, Data4)
    Private ReadOnly Versions As New Dictionary(Of String, Integer)
    Private NextHandle As Integer = 0

    Private Function Register(o As Object) As Integer
        SyncLock HandleTable
            NextHandle += 1
            HandleTable(NextHandle) = o
            Return NextHandle
        End SyncLock
    End Function

    Private Function Find(Of T As Class)(handle As Integer) As T
        Dim o As Object = Nothing
        SyncLock HandleTable
            HandleTable.TryGetValue(handle, o)
        End SyncLock
        Return TryCast(o, T)
    End Function

    Private Function SetError(c As Code4, code As Integer) As Integer
        If c IsNot Nothing Then c.ErrorCode = code
        Return 0
    End Function
#End Region

#Region "code4"
    Public Function code4init() As Integer
        Return Register(New Code4)
    End Function

    Public Function code4close(cb As Integer) As Integer
        Dim c = Find(Of Code4)(cb)
        If c Is Nothing Then Return -1
        For Each d In c.Datas.ToArray()
            d4close(d.Handle)
        Next
        Return 0
    End Function

    Public Function code4initUndo(cb As Integer) As Integer
        Dim rc = code4close(cb)
        SyncLock HandleTable
            HandleTable.Remove(cb)
        End SyncLock
        Return rc
    End Function

    ''' <summary>Returns the held error code and, unless value is -5 (check only), replaces it.</summary>
    Public Function code4errorCode(cb As Integer, value As Integer) As Integer
        Dim c = Find(Of Code4)(cb)
        If c Is Nothing Then Return 0
        Dim old = c.ErrorCode
        If value <> r4check Then c.ErrorCode = value
        Return old
    End Function

    Public Function error4set(cb As Integer, value As Integer) As Integer
        Dim c = Find(Of Code4)(cb)
        If c Is Nothing Then Return 0
        Dim old = c.ErrorCode
        c.ErrorCode = value
        Return old
    End Function

    ''' <summary>
    ''' Only the five error codes listed here get a description, and 0 gives an empty string. Any
    ''' other code gives "Error" and the number, while CodeBase's error4text describes each of its
    ''' codes.
    ''' </summary>
    Public Function error4text(cb As Integer, code As Integer) As String
        Select Case code
            Case e4create : Return "Creating a file"
            Case e4open : Return "Opening a file"
            Case e4expr : Return "Expression"
            Case e4fieldName : Return "Unrecognized field name"
            Case e4tagName : Return "Tag name not found"
            Case 0 : Return String.Empty
            Case Else : Return "Error " & code
        End Select
    End Function

    Public Function code4accessMode(cb As Integer, mode As Integer) As Integer
        Dim c = Find(Of Code4)(cb)
        If c IsNot Nothing Then c.AccessMode = mode
        Return 0
    End Function

    Public Function code4lockAttempts(cb As Integer, attempts As Integer) As Integer
        Dim c = Find(Of Code4)(cb)
        If c IsNot Nothing Then c.LockAttempts = attempts
        Return 0
    End Function

    ''' <summary>The code a unique tag answers a duplicate key with.</summary>
    Public Function code4errDefaultUnique(cb As Integer, value As Integer) As Integer
        Dim c = Find(Of Code4)(cb)
        If c IsNot Nothing Then c.ErrUnique = value
        Return 0
    End Function

    ''' <summary>With safety on (the default) d4create does not overwrite an existing table.</summary>
    Public Function code4safety(cb As Integer, value As Integer) As Integer
        Dim c = Find(Of Code4)(cb)
        If c IsNot Nothing Then c.Safety = value
        Return 0
    End Function

    ' Settings of the native engine that change nothing here: error boxes (none are shown),
    ' automatic unlocking (locks are released by d4unlock and d4close), the date picture (f4str
    ' always gives CCYYMMDD), large files and memory optimization.
    Public Function code4errOff(cb As Integer, value As Integer) As Integer
        Return 0
    End Function

    Public Function code4unlockAutoSet(cb As Integer, value As Integer) As Integer
        Return 0
    End Function

    Public Function code4dateFormatSet(cb As Integer, format As String) As Integer
        Return 0
    End Function

    Public Function code4largeOn(cb As Integer) As Integer
        Return 0
    End Function

    Public Function code4optStart(cb As Integer) As Integer
        Return 0
    End Function

    Public Function code4optSuspend(cb As Integer) As Integer
        Return 0
    End Function
#End Region

#Region "Files"
    ''' <summary>Takes \ as a separator and finds each part of the path regardless of case.</summary>
    Private Function Resolve(p As String) As String
        p = p.Replace("\"c, Path.DirectorySeparatorChar)
        If File.Exists(p) OrElse Directory.Exists(p) Then Return p
        Dim parent = Path.GetDirectoryName(p)
        If String.IsNullOrEmpty(parent) Then Return p
        parent = Resolve(parent)
        If Directory.Exists(parent) Then
            Dim name = Path.GetFileName(p)
            For Each entry In Directory.GetFileSystemEntries(parent)
                If String.Equals(Path.GetFileName(entry), name, StringComparison.OrdinalIgnoreCase) Then Return entry
            Next
        End If
        Return Path.Combine(parent, Path.GetFileName(p))
    End Function

    Private Function Sibling(dbf As String, ext As String) As String
        Dim e = Path.GetExtension(dbf)
        Return Path.ChangeExtension(dbf, If(e <> String.Empty AndAlso e = e.ToLowerInvariant(), ext.ToLowerInvariant(), ext))
    End Function

    Private Function ReadInt(fs As FileStream, pos As Long, size As Integer, bigEndian As Boolean) As Integer
        Dim b(size - 1) As Byte
        fs.Position = pos
        fs.Read(b, 0, size)
        Dim v As Integer = 0
        For i = 0 To size - 1
            v = v Or (CInt(b(If(bigEndian, size - 1 - i, i))) << (8 * i))
        Next
        Return v
    End Function

    Private Sub WriteInt(fs As FileStream, pos As Long, size As Integer, bigEndian As Boolean, v As Integer)
        Dim b(size - 1) As Byte
        For i = 0 To size - 1
            b(If(bigEndian, size - 1 - i, i)) = CByte((v >> (8 * i)) And &HFF)
        Next
        fs.Position = pos
        fs.Write(b, 0, size)
    End Sub

    Private Function RecCount(d As Data4) As Integer
        Return ReadInt(d.Fs, 4, 4, False)
    End Function

    Private Function Blank(d As Data4) As Byte()
        Dim b(d.RecLen - 1) As Byte
        For i = 0 To b.Length - 1
            b(i) = 32
        Next
        Return b
    End Function

    Private Function ReadRecord(d As Data4, rec As Integer) As Byte()
        Dim b(d.RecLen - 1) As Byte
        d.Fs.Position = d.HeaderLen + CLng(rec - 1) * d.RecLen
        d.Fs.Read(b, 0, d.RecLen)
        Return b
    End Function

    ''' <summary>Changes whenever the table's file changes, so tags are rebuilt only then.</summary>
    Private Function Stamp(d As Data4) As String
        Dim v As Integer
        SyncLock Versions
            Versions.TryGetValue(d.Key, v)
        End SyncLock
        Return d.Fs.Length & "|" & File.GetLastWriteTimeUtc(d.Path).Ticks & "|" & v
    End Function

    Private Function MemoText(d As Data4, buf As Byte(), f As Field4) As String
        If d.Pending.ContainsKey(f) AndAlso buf Is d.Buf Then Return d.Pending(f)
        Dim block As Integer
        If Not Integer.TryParse(Latin1.GetString(buf, f.Offset, f.Len).Trim(), block) OrElse block <= 0 Then Return String.Empty
        If d.Memo Is Nothing Then d.Memo = New FileStream(Resolve(d.MemoPath), FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)
        Dim size = ReadInt(d.Memo, 6, 2, True)
        Dim len = ReadInt(d.Memo, CLng(block) * size + 4, 4, True)
        Dim b(len - 1) As Byte
        d.Memo.Read(b, 0, len)
        Return Latin1.GetString(b)
    End Function

    Private Function WriteMemo(d As Data4, text As String) As Integer
        If d.Memo Is Nothing Then d.Memo = New FileStream(Resolve(d.MemoPath), FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)
        Dim size = ReadInt(d.Memo, 6, 2, True)
        Dim block = ReadInt(d.Memo, 0, 4, True)
        Dim b = Latin1.GetBytes(text)
        WriteInt(d.Memo, CLng(block) * size, 4, True, 1)
        WriteInt(d.Memo, CLng(block) * size + 4, 4, True, b.Length)
        d.Memo.Write(b, 0, b.Length)
        Dim used = (8 + b.Length + size - 1) \ size
        d.Memo.SetLength(Math.Max(d.Memo.Length, CLng(block + used) * size))
        WriteInt(d.Memo, 0, 4, True, block + used)
        d.Memo.Flush()
        Return block
    End Function
#End Region

#Region "d4 open, create, close"
    Public Function d4open(cb As Integer, name As String) As Integer
        Dim c = Find(Of Code4)(cb)
        If c Is Nothing Then Return 0
        Dim p = Resolve(name)
        If Not File.Exists(p) Then Return SetError(c, e4open)
        Dim d As New Data4 With {.Code = c, .Path = Path.GetFullPath(p), .MemoPath = Sibling(p, ".FPT")}
        d.Key = d.Path.ToUpperInvariant()
        Try
            ' Any nonzero access mode shares nothing with other opens. This means OPEN4DENY_WRITE
            ' (1), which in CodeBase still lets others read the table, keeps readers out here as
            ' well.
            d.Fs = New FileStream(p, FileMode.Open, FileAccess.ReadWrite, If(c.AccessMode = 0, FileShare.ReadWrite, FileShare.None), 1)
        Catch ex As IOException
            Return SetError(c, e4open)
        Catch ex As UnauthorizedAccessException
            Return SetError(c, e4open)
        End Try
        d.HeaderLen = ReadInt(d.Fs, 8, 2, False)
        d.RecLen = ReadInt(d.Fs, 10, 2, False)
        Dim offset = 1
        Dim desc(31) As Byte
        Dim pos = 32
        Do While pos + 32 <= d.HeaderLen
            d.Fs.Position = pos
            d.Fs.Read(desc, 0, 32)
            If desc(0) = &HD Then Exit Do
            Dim f As New Field4 With {.Data = d, .Name = Latin1.GetString(desc, 0, 11).TrimEnd(ChrW(0), " "c),
                .Type = ChrW(desc(11)), .Len = desc(16), .Dec = desc(17), .Offset = offset}
            If f.Type = "C"c Then f.Len += 256 * desc(17) : f.Dec = 0
            offset += f.Len
            f.Handle = Register(f)
            d.Fields.Add(f)
            pos += 32
        Loop
        d.Buf = Blank(d)
        d.Handle = Register(d)
        c.Datas.Add(d)
        Dim cdx = Resolve(Sibling(p, ".CDX"))
        If File.Exists(cdx) Then
            For Each line In File.ReadAllLines(cdx, Latin1)
                Dim parts = line.Split(ControlChars.Tab)
                If parts.Length < 5 OrElse line.StartsWith("*") Then Continue For
                Dim tag = AddTag(d, parts(0), parts(1), parts(2), parts(3) <> "0", parts(4) <> "0")
                If tag Is Nothing Then
                    d4close(d.Handle)
                    Return SetError(c, e4expr)
                End If
                tag.KeepsDuplicates = parts(3) = "25"
            Next
        End If
        Return d.Handle
    End Function

    Private Function AddTag(d As Data4, name As String, expr As String, filter As String, unique As Boolean, descending As Boolean) As Tag4
        Dim t As New Tag4 With {.Data = d, .Name = name.Trim(), .ExprText = expr, .FilterText = If(filter, String.Empty),
            .Unique = unique, .Descending = descending}
        Try
            t.Expr = Parse(d, expr)
            If t.FilterText.Trim() <> String.Empty Then t.Filter = Parse(d, t.FilterText)
            Dim sample = t.Expr(New Ctx With {.Data = d, .Buf = Blank(d)})
            t.Numeric = TypeOf sample Is Double
            t.KeyLen = KeyOf(sample).S.Length
        Catch ex As Exception
            Return Nothing
        End Try
        t.Handle = Register(t)
        d.Tags.Add(t)
        Return t
    End Function

    ''' <summary>Makes the table (and its .FPT and .CDX) and returns it open.</summary>
    Public Function d4create(cb As Integer, name As String, fields As FIELD4INFO(), tags As TAG4INFO()) As Integer
        Dim c = Find(Of Code4)(cb)
        If c Is Nothing OrElse fields Is Nothing OrElse fields.Length = 0 Then Return SetError(c, e4create)
        Dim p = Resolve(name)
        If c.Safety <> 0 AndAlso File.Exists(p) Then Return SetError(c, e4create)
        Dim hasMemo = fields.Any(Function(f) UCase(f.ftype).StartsWith("M"))
        Dim headerLen = 32 + 32 * fields.Length + 1
        Dim recLen = 1
        Using ms As New MemoryStream
            Dim h(31) As Byte
            h(0) = If(hasMemo, CByte(&HF5), CByte(3))
            h(1) = CByte(Today.Year - 1900) : h(2) = CByte(Today.Month) : h(3) = CByte(Today.Day)
            ms.Write(h, 0, 32)
            For Each f In fields
                Dim t = UCase(f.ftype & " ")(0)
                Dim len = If(t = "D"c, 8, If(t = "L"c, 1, If(t = "M"c, 10, f.flength)))
                Dim fd(31) As Byte
                Dim nm = Latin1.GetBytes(UCase(f.fName.Trim()))
                Array.Copy(nm, fd, Math.Min(10, nm.Length))
                fd(11) = CByte(AscW(t))
                BitConverter.GetBytes(recLen).CopyTo(fd, 12)
                fd(16) = CByte(len And &HFF)
                fd(17) = CByte(If(t = "C"c, len >> 8, If(t = "N"c OrElse t = "F"c, f.fdecimals, 0)))
                ms.Write(fd, 0, 32)
                recLen += len
            Next
            ms.WriteByte(&HD)
            ms.WriteByte(&H1A)
            Dim b = ms.ToArray()
            BitConverter.GetBytes(CShort(headerLen)).CopyTo(b, 8)
            BitConverter.GetBytes(CShort(recLen)).CopyTo(b, 10)
            If tags IsNot Nothing AndAlso tags.Length > 0 Then b(28) = 1
            Try
                File.WriteAllBytes(p, b)
            Catch ex As Exception
                Return SetError(c, e4create)
            End Try
        End Using
        If hasMemo Then
            Dim m(511) As Byte
            m(3) = 8 : m(7) = 64
            File.WriteAllBytes(Sibling(p, ".FPT"), m)
        End If
        Dim cdx = Sibling(p, ".CDX")
        If tags IsNot Nothing AndAlso tags.Length > 0 Then
            File.WriteAllLines(cdx, {"* CodeBase stand-in tags: name, expression, FOR filter, unique, descending"}.Concat(tags.Select(Function(t) String.Join(ControlChars.Tab,
                t.name, t.expression, If(t.filter_Renamed, String.Empty), If(t.unique = 25, "25", If(t.unique <> 0, "1", "0")), If(t.descending <> 0, "1", "0")))), Latin1)
        ElseIf File.Exists(cdx) Then
            File.Delete(cdx)
        End If
        Return d4open(cb, p)
    End Function

    Public Function d4close(db As Integer) As Integer
        Dim d = Find(Of Data4)(db)
        If d Is Nothing Then Return -1
        Dim rc = Flush(d)
        ReleaseLocks(d)
        d.Fs.Dispose()
        If d.Memo IsNot Nothing Then d.Memo.Dispose()
        d.Code.Datas.Remove(d)
        SyncLock HandleTable
            HandleTable.Remove(db)
            For Each f In d.Fields
                HandleTable.Remove(f.Handle)
            Next
            For Each t In d.Tags
                HandleTable.Remove(t.Handle)
            Next
        End SyncLock
        Return rc
    End Function

    ''' <summary>Closes the table and deletes its .DBF, .CDX and .FPT files.</summary>
    Public Function d4remove(db As Integer) As Integer
        Dim d = Find(Of Data4)(db)
        If d Is Nothing Then Return -1
        d4close(db)
        For Each p In {d.Path, Resolve(Sibling(d.Path, ".CDX")), Resolve(d.MemoPath)}
            If File.Exists(p) Then File.Delete(p)
        Next
        Return 0
    End Function

    Public Function d4recCount(db As Integer) As Integer
        Dim d = Find(Of Data4)(db)
        Return If(d Is Nothing, -1, RecCount(d))
    End Function
#End Region

#Region "Fields"
    Public Function d4field(db As Integer, name As String) As Integer
        Dim d = Find(Of Data4)(db)
        If d Is Nothing OrElse name Is Nothing Then Return 0
        ' A field name has at most 10 characters; a longer name is cut to that.
        name = name.Trim()
        If name.Length > 10 Then name = name.Substring(0, 10)
        Dim f = d.Fields.FirstOrDefault(Function(x) String.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase))
        If f Is Nothing Then Return SetError(d.Code, e4fieldName)
        Return f.Handle
    End Function

    ''' <summary>The j-th field, counting from 1.</summary>
    Public Function d4fieldJ(db As Integer, j As Integer) As Integer
        Dim d = Find(Of Data4)(db)
        If d Is Nothing OrElse j < 1 OrElse j > d.Fields.Count Then Return 0
        Return d.Fields(j - 1).Handle
    End Function

    Public Function d4numFields(db As Integer) As Integer
        Dim d = Find(Of Data4)(db)
        Return If(d Is Nothing, -1, d.Fields.Count)
    End Function

    Public Function f4name(field As Integer) As String
        Dim f = Find(Of Field4)(field)
        Return If(f Is Nothing, String.Empty, f.Name)
    End Function

    ''' <summary>The type letter as its character code (67 C, 68 D, 76 L, 77 M, 78 N ...).</summary>
    Public Function f4type(field As Integer) As Integer
        Dim f = Find(Of Field4)(field)
        Return If(f Is Nothing, 0, AscW(f.Type))
    End Function

    Public Function f4len(field As Integer) As Integer
        Dim f = Find(Of Field4)(field)
        Return If(f Is Nothing, 0, f.Len)
    End Function

    Public Function f4decimals(field As Integer) As Integer
        Dim f = Find(Of Field4)(field)
        Return If(f Is Nothing, 0, f.Dec)
    End Function

    Private Function Raw(f As Field4) As String
        Return Latin1.GetString(f.Data.Buf, f.Offset, f.Len)
    End Function

    Private Function Number(text As String) As Double
        Dim v As Double
        Double.TryParse(text.Trim(), Globalization.NumberStyles.Float, Inv, v)
        Return v
    End Function

    ''' <summary>The field's contents as stored: dates as CCYYMMDD, logicals as T or F, memos as their text.</summary>
    Public Function f4str(field As Integer) As String
        Dim f = Find(Of Field4)(field)
        If f Is Nothing Then Return String.Empty
        If f.Type = "M"c Then Return MemoText(f.Data, f.Data.Buf, f)
        Return Raw(f)
    End Function

    Public Function f4double(field As Integer) As Double
        Dim f = Find(Of Field4)(field)
        Return If(f Is Nothing, 0, Number(Raw(f)))
    End Function

    Public Function f4long(field As Integer) As Integer
        Return CInt(Math.Truncate(f4double(field)))
    End Function

    Public Function f4int(field As Integer) As Short
        Return CShort(Math.Truncate(f4double(field)))
    End Function

    Private Sub Store(f As Field4, text As String)
        Dim s = If(text, String.Empty)
        s = If(s.Length > f.Len, s.Substring(0, f.Len), s.PadRight(f.Len))
        Latin1.GetBytes(s, 0, f.Len, f.Data.Buf, f.Offset)
        f.Data.Changed = True
    End Sub

    Private Function NumberText(f As Field4, v As Double) As String
        Dim s = v.ToString("F" & f.Dec, Inv)
        Return If(s.Length > f.Len, New String("*"c, f.Len), s.PadLeft(f.Len))
    End Function

    Public Sub f4assign(field As Integer, value As String)
        Dim f = Find(Of Field4)(field)
        If f Is Nothing Then Return
        value = If(value, String.Empty)
        Select Case f.Type
            Case "M"c
                f4memoAssign(field, value)
            Case "N"c, "F"c
                Store(f, If(value.Trim() = String.Empty, String.Empty, NumberText(f, Number(value))))
            Case "L"c
                Store(f, UCase(value.Trim() & " ").Substring(0, 1))
            Case "D"c
                Store(f, value.Trim())
            Case Else
                Store(f, value)
        End Select
    End Sub

    Public Sub f4assignDouble(field As Integer, value As Double)
        Dim f = Find(Of Field4)(field)
        If f Is Nothing Then Return
        Select Case f.Type
            Case "N"c, "F"c : Store(f, NumberText(f, value))
            Case "L"c : Store(f, If(value <> 0, "T", "F"))
            Case Else : f4assign(field, value.ToString(Inv))
        End Select
    End Sub

    Public Sub f4assignLong(field As Integer, value As Integer)
        f4assignDouble(field, value)
    End Sub

    Public Sub f4assignInt(field As Integer, value As Short)
        f4assignDouble(field, value)
    End Sub

    Public Sub f4assignField(toField As Integer, fromField As Integer)
        Dim t = Find(Of Field4)(toField), f = Find(Of Field4)(fromField)
        If t Is Nothing OrElse f Is Nothing Then Return
        If t.Type = f.Type AndAlso t.Type <> "M"c AndAlso t.Len = f.Len AndAlso t.Dec = f.Dec Then
            Store(t, Raw(f))
        Else
            f4assign(toField, f4str(fromField))
        End If
    End Sub

    ''' <summary>Reads a memo's text into value; any other field gives its contents.</summary>
    Public Sub f4memoStr64(field As Integer, ByRef value As String)
        value = f4str(field)
    End Sub

    ''' <summary>The text goes to the .FPT when the record is written.</summary>
    Public Sub f4memoAssign(field As Integer, value As String)
        Dim f = Find(Of Field4)(field)
        If f Is Nothing OrElse f.Type <> "M"c Then Return
        f.Data.Pending(f) = If(value, String.Empty)
        f.Data.Changed = True
    End Sub

    ''' <summary>Lays a CCYYMMDD date into a picture: C century, Y year, M month, D day.</summary>
    Public Sub date4format(dateText As String, ByRef result As String, picture As String)
        Dim d = If(dateText, String.Empty).PadRight(8)
        Dim counts As New Dictionary(Of Char, Integer) From {{"C"c, 0}, {"Y"c, 2}, {"M"c, 4}, {"D"c, 6}}
        Dim sb As New Text.StringBuilder
        For Each ch In picture
            Dim u = Char.ToUpperInvariant(ch)
            If counts.ContainsKey(u) Then
                Dim i = counts(u)
                sb.Append(If(i < 8, d(i), " "c))
                counts(u) = i + 1
            Else
                sb.Append(ch)
            End If
        Next
        result = sb.ToString()
    End Sub
#End Region

#Region "Records"
    Private Sub Load(d As Data4, rec As Integer)
        d.Buf = ReadRecord(d, rec)
        d.RecNo = rec
        d.Changed = False
        d.Appending = False
        d.Pending.Clear()
    End Sub

    Private Function GoEof(d As Data4) As Integer
        d.Buf = Blank(d)
        d.RecNo = RecCount(d) + 1
        d.Changed = False
        d.Appending = False
        d.Pending.Clear()
        d.TagPos = -1
        Return r4eof
    End Function

    ''' <summary>Writes a changed record before the table moves off it.</summary>
    Private Function Flush(d As Data4) As Integer
        If Not d.Changed Then Return 0
        d.Changed = False
        If d.Appending OrElse d.RecNo < 1 OrElse d.RecNo > RecCount(d) Then Return 0
        Dim rc = Write(d, d.RecNo)
        ' A record another handle holds stays changed, so the write can be tried again; any
        ' other refusal drops the change.
        If rc = r4locked Then d.Changed = True
        Return rc
    End Function

    Private Function Write(d As Data4, rec As Integer) As Integer
        Dim owner As Data4 = Nothing
        SyncLock RecordLocks
            If RecordLocks.TryGetValue(d.Key & "|" & rec, owner) AndAlso owner IsNot d Then Return r4locked
        End SyncLock
        Dim ctx As New Ctx With {.Data = d, .Buf = d.Buf}
        ' The tag's own unique code is not consulted here. Every unique tag not marked 25 refuses
        ' a duplicate with the code4's ErrUnique value and records no error, whereas CodeBase
        ' raises an error for a tag built with e4unique.
        For Each t In d.Tags.Where(Function(x) x.Unique AndAlso Not x.KeepsDuplicates)
            If t.Filter IsNot Nothing AndAlso Not CBool(t.Filter(ctx)) Then Continue For
            Dim k = KeyOf(t.Expr(ctx))
            k.Rec = rec
            If Entries(t).Any(Function(e) e.Rec <> rec AndAlso Compare(t, e, k, False) = 0) Then Return d.Code.ErrUnique
        Next
        For Each p In d.Pending
            Store(p.Key, If(p.Value = String.Empty, String.Empty, WriteMemo(d, p.Value).ToString().PadLeft(10)))
        Next
        d.Pending.Clear()
        Dim count = RecCount(d)
        d.Fs.Position = d.HeaderLen + CLng(rec - 1) * d.RecLen
        d.Fs.Write(d.Buf, 0, d.RecLen)
        If rec > count Then
            d.Fs.WriteByte(&H1A)
            WriteInt(d.Fs, 4, 4, False, rec)
            d.Fs.Position = 1
            d.Fs.Write({CByte(Today.Year - 1900), CByte(Today.Month), CByte(Today.Day)}, 0, 3)
        End If
        d.Fs.Flush()
        SyncLock Versions
            Dim v As Integer
            Versions.TryGetValue(d.Key, v)
            Versions(d.Key) = v + 1
        End SyncLock
        d.Changed = False
        Return 0
    End Function

    Public Function d4recNo(db As Integer) As Integer
        Dim d = Find(Of Data4)(db)
        Return If(d Is Nothing, -1, d.RecNo)
    End Function

    Public Function d4deleted(db As Integer) As Integer
        Dim d = Find(Of Data4)(db)
        Return If(d IsNot Nothing AndAlso d.Buf(0) = 42, 1, 0)
    End Function

    ''' <summary>Marks the record; it is written with the next move, unlock or close.</summary>
    Public Function d4delete(db As Integer) As Integer
        Dim d = Find(Of Data4)(db)
        If d Is Nothing Then Return -1
        d.Buf(0) = 42
        d.Changed = True
        Return 0
    End Function

    Public Function d4blank(db As Integer) As Integer
        Dim d = Find(Of Data4)(db)
        If d Is Nothing Then Return -1
        d.Buf = Blank(d)
        d.Pending.Clear()
        d.Changed = True
        Return 0
    End Function

    ''' <summary>Returns 1 when the record was changed; a flag of 0 or 1 sets the state (0 drops the changes).</summary>
    Public Function d4changed(db As Integer, flag As Integer) As Integer
        Dim d = Find(Of Data4)(db)
        If d Is Nothing Then Return -1
        Dim old = If(d.Changed, 1, 0)
        If flag >= 0 Then
            d.Changed = flag <> 0
            If flag = 0 Then d.Pending.Clear()
        End If
        Return old
    End Function

    ''' <summary>
    ''' useMemoEntries is ignored. The buffer keeps the current record's memo block numbers, so the
    ''' appended record points at the same .FPT blocks whatever the flag. CodeBase leaves memo
    ''' fields blank when the flag is 0.
    ''' </summary>
    Public Function d4appendStart(db As Integer, useMemoEntries As Integer) As Integer
        Dim d = Find(Of Data4)(db)
        If d Is Nothing Then Return -1
        Dim rc = Flush(d)
        If rc <> 0 Then Return rc
        d.Appending = True
        d.RecNo = 0
        d.Pending.Clear()
        Return 0
    End Function

    ''' <summary>Adds the buffer as a new record, left locked by this handle until d4unlock.</summary>
    Public Function d4append(db As Integer) As Integer
        Dim d = Find(Of Data4)(db)
        If d Is Nothing Then Return -1
        Dim rec = RecCount(d) + 1
        Dim rc = Write(d, rec)
        If rc <> 0 Then Return rc
        d.Appending = False
        d.RecNo = rec
        d.TagPos = -1
        SyncLock RecordLocks
            RecordLocks(d.Key & "|" & rec) = d
        End SyncLock
        d.Locks.Add(rec)
        Return 0
    End Function

    ''' <summary>Locks a record for this handle; r4locked while another handle holds it.</summary>
    Public Function d4lock(db As Integer, rec As Integer) As Integer
        Dim d = Find(Of Data4)(db)
        If d Is Nothing Then Return -1
        ' A count below 1 makes a single attempt here, including CodeBase's WAIT4EVER (-1), which
        ' retries without end there. Attempts here are spaced 100 ms apart.
        For attempt = 1 To Math.Max(1, d.Code.LockAttempts)
            If attempt > 1 Then Threading.Thread.Sleep(100)
            SyncLock RecordLocks
                Dim owner As Data4 = Nothing
                If Not RecordLocks.TryGetValue(d.Key & "|" & rec, owner) OrElse owner Is d Then
                    RecordLocks(d.Key & "|" & rec) = d
                    d.Locks.Add(rec)
                    If rec = d.RecNo AndAlso Not d.Changed AndAlso rec <= RecCount(d) Then Load(d, rec)
                    Return 0
                End If
            End SyncLock
        Next
        Return r4locked
    End Function

    Private Sub ReleaseLocks(d As Data4)
        SyncLock RecordLocks
            For Each rec In d.Locks
                RecordLocks.Remove(d.Key & "|" & rec)
            Next
        End SyncLock
        d.Locks.Clear()
    End Sub

    ''' <summary>Writes a changed record, then releases this handle's locks.</summary>
    Public Function d4unlock(db As Integer) As Integer
        Dim d = Find(Of Data4)(db)
        If d Is Nothing Then Return -1
        Dim rc = Flush(d)
        If rc = r4locked Then Return rc
        ReleaseLocks(d)
        Return rc
    End Function
#End Region

#Region "Tags and moving"
    Private Function KeyOf(v As Object) As Entry
        If TypeOf v Is Double Then Return New Entry With {.N = CDbl(v), .S = String.Empty}
        If TypeOf v Is Boolean Then Return New Entry With {.S = If(CBool(v), "T", "F")}
        Return New Entry With {.S = CStr(v)}
    End Function

    ''' <summary>Orders two entries in the tag's order; with prefix the key is cut to b's length.</summary>
    Private Function Compare(t As Tag4, a As Entry, b As Entry, prefix As Boolean) As Integer
        Dim r As Integer
        If t.Numeric Then
            r = a.N.CompareTo(b.N)
        Else
            Dim s = a.S
            If prefix AndAlso s.Length > b.S.Length Then s = s.Substring(0, b.S.Length)
            r = String.CompareOrdinal(s, b.S)
        End If
        Return If(t.Descending, -r, r)
    End Function

    ''' <summary>The tag's entries in key order, rebuilt whenever the table's file has changed.</summary>
    Private Function Entries(t As Tag4) As List(Of Entry)
        Dim d = t.Data
        Dim s = Stamp(d)
        If t.Entries IsNot Nothing AndAlso t.Stamp = s Then Return t.Entries
        Dim list As New List(Of Entry)
        Dim ctx As New Ctx With {.Data = d}
        For rec = 1 To RecCount(d)
            ctx.Buf = ReadRecord(d, rec)
            If t.Filter IsNot Nothing AndAlso Not CBool(t.Filter(ctx)) Then Continue For
            Dim e = KeyOf(t.Expr(ctx))
            e.Rec = rec
            list.Add(e)
        Next
        list.Sort(Function(a, b)
                      Dim r = Compare(t, a, b, False)
                      Return If(r <> 0, r, a.Rec.CompareTo(b.Rec))
                  End Function)
        If t.Unique Then list = list.Where(Function(e, i) i = 0 OrElse Compare(t, list(i - 1), e, False) <> 0).ToList()
        t.Entries = list
        t.Stamp = s
        Return list
    End Function

    ''' <summary>Where the current record stands in the tag: its index, or the index of the first entry after it.</summary>
    Private Function Position(d As Data4, t As Tag4, ByRef exact As Boolean) As Integer
        Dim list = Entries(t)
        exact = True
        If d.TagPos >= 0 AndAlso d.TagPos < list.Count AndAlso d.PosStamp = t.Stamp AndAlso list(d.TagPos).Rec = d.RecNo Then Return d.TagPos
        If d.RecNo < 1 OrElse d.RecNo > RecCount(d) Then exact = False : Return list.Count
        Dim i = list.FindIndex(Function(e) e.Rec = d.RecNo)
        If i >= 0 Then Return i
        exact = False
        Dim k = KeyOf(t.Expr(New Ctx With {.Data = d, .Buf = d.Buf}))
        k.Rec = d.RecNo
        i = list.FindIndex(Function(e)
                               Dim r = Compare(t, e, k, False)
                               Return r > 0 OrElse (r = 0 AndAlso e.Rec > k.Rec)
                           End Function)
        Return If(i < 0, list.Count, i)
    End Function

    Private Function GoEntry(d As Data4, t As Tag4, i As Integer) As Integer
        Dim list = Entries(t)
        If i < 0 OrElse i >= list.Count Then Return GoEof(d)
        Load(d, list(i).Rec)
        d.TagPos = i
        d.PosStamp = t.Stamp
        Return 0
    End Function

    Public Function d4tag(db As Integer, name As String) As Integer
        Dim d = Find(Of Data4)(db)
        If d Is Nothing OrElse name Is Nothing Then Return 0
        Dim t = d.Tags.FirstOrDefault(Function(x) String.Equals(x.Name, name.Trim(), StringComparison.OrdinalIgnoreCase))
        If t Is Nothing Then Return SetError(d.Code, e4tagName)
        Return t.Handle
    End Function

    ''' <summary>Selects the order for moving and seeking; 0 selects record order.</summary>
    Public Sub d4tagSelect(db As Integer, tag As Integer)
        Dim d = Find(Of Data4)(db)
        If d Is Nothing Then Return
        d.Selected = Find(Of Tag4)(tag)
        d.TagPos = -1
    End Sub

    Public Function d4tagSelected(db As Integer) As Integer
        Dim d = Find(Of Data4)(db)
        Return If(d Is Nothing OrElse d.Selected Is Nothing, 0, d.Selected.Handle)
    End Function

    Public Function t4expr(tag As Integer) As String
        Dim t = Find(Of Tag4)(tag)
        Return If(t Is Nothing, String.Empty, t.ExprText)
    End Function

    Public Function d4top(db As Integer) As Integer
        Dim d = Find(Of Data4)(db)
        If d Is Nothing Then Return -1
        Flush(d)
        If d.Selected IsNot Nothing Then Return GoEntry(d, d.Selected, 0)
        If RecCount(d) = 0 Then Return GoEof(d)
        Load(d, 1)
        Return 0
    End Function

    Public Function d4bottom(db As Integer) As Integer
        Dim d = Find(Of Data4)(db)
        If d Is Nothing Then Return -1
        Flush(d)
        If d.Selected IsNot Nothing Then Return GoEntry(d, d.Selected, Entries(d.Selected).Count - 1)
        Dim count = RecCount(d)
        If count = 0 Then Return GoEof(d)
        Load(d, count)
        Return 0
    End Function

    ''' <summary>Moves n records in the selected order: r4eof past the end, r4bof (staying on the first) before the start.</summary>
    Public Function d4skip(db As Integer, n As Integer) As Integer
        Dim d = Find(Of Data4)(db)
        If d Is Nothing Then Return -1
        Flush(d)
        If d.Selected Is Nothing Then
            Dim count = RecCount(d)
            Dim target = d.RecNo + n
            If target > count Then Return GoEof(d)
            If target < 1 Then
                If count = 0 Then Return GoEof(d)
                Load(d, 1)
                Return r4bof
            End If
            Load(d, target)
            Return 0
        End If
        Dim exact As Boolean
        Dim i = Position(d, d.Selected, exact)
        Dim j = If(exact OrElse n < 0, i + n, i + n - 1)
        If j < 0 Then
            If GoEntry(d, d.Selected, 0) <> 0 Then Return r4eof
            Return r4bof
        End If
        Return GoEntry(d, d.Selected, j)
    End Function

    Private Function SeekEntry(d As Data4, k As Entry, prefix As Boolean) As Integer
        Dim t = d.Selected
        Dim list = Entries(t)
        Dim lo = 0, hi = list.Count
        Do While lo < hi
            Dim m = (lo + hi) \ 2
            If Compare(t, list(m), k, prefix) < 0 Then lo = m + 1 Else hi = m
        Loop
        If lo >= list.Count Then Return GoEof(d)
        GoEntry(d, t, lo)
        Return If(Compare(t, list(lo), k, prefix) = 0, 0, r4after)
    End Function

    Private Function SeekKey(d As Data4, key As String, value As Double, numeric As Boolean) As Integer
        Flush(d)
        Dim t = d.Selected
        If t Is Nothing Then Return SetError(d.Code, e4tagName) - 1
        If t.Numeric Then
            Return SeekEntry(d, New Entry With {.N = If(numeric, value, Number(key))}, False)
        End If
        If numeric Then key = value.ToString(Inv).PadLeft(t.KeyLen)
        Return SeekEntry(d, New Entry With {.S = key}, True)
    End Function

    ''' <summary>Finds the first key that starts with the given text (0), else stops on the next key (r4after) or at the end (r4eof).</summary>
    Public Function d4seek(db As Integer, key As String) As Integer
        Dim d = Find(Of Data4)(db)
        If d Is Nothing Then Return -1
        Return SeekKey(d, If(key, String.Empty), 0, False)
    End Function

    Public Function d4seekDouble(db As Integer, value As Double) As Integer
        Dim d = Find(Of Data4)(db)
        If d Is Nothing Then Return -1
        Return SeekKey(d, String.Empty, value, True)
    End Function

    ''' <summary>From a record that matches the key, moves to the next one and tells whether it matches too; otherwise seeks.</summary>
    Private Function SeekNext(d As Data4, key As String, value As Double, numeric As Boolean) As Integer
        Dim t = d.Selected
        If t Is Nothing Then Return SeekKey(d, key, value, numeric)
        Dim k As Entry
        If t.Numeric Then
            k = New Entry With {.N = If(numeric, value, Number(key))}
        Else
            k = New Entry With {.S = If(numeric, value.ToString(Inv).PadLeft(t.KeyLen), key)}
        End If
        Dim current = KeyOf(t.Expr(New Ctx With {.Data = d, .Buf = d.Buf}))
        If d.RecNo < 1 OrElse d.RecNo > RecCount(d) OrElse Compare(t, current, k, Not t.Numeric) <> 0 Then Return SeekKey(d, key, value, numeric)
        Dim rc = d4skip(d.Handle, 1)
        If rc <> 0 Then Return rc
        Return If(Compare(t, Entries(t)(d.TagPos), k, Not t.Numeric) = 0, 0, r4after)
    End Function

    Public Function d4seekNext(db As Integer, key As String) As Integer
        Dim d = Find(Of Data4)(db)
        If d Is Nothing Then Return -1
        Return SeekNext(d, If(key, String.Empty), 0, False)
    End Function

    Public Function d4seekNextDouble(db As Integer, value As Double) As Integer
        Dim d = Find(Of Data4)(db)
        If d Is Nothing Then Return -1
        Return SeekNext(d, String.Empty, value, True)
    End Function
#End Region

#Region "Relations"
    Public Function relate4init(db As Integer) As Integer
        Dim d = Find(Of Data4)(db)
        If d Is Nothing Then Return 0
        Dim r As New Relate4 With {.Master = d}
        r.Top = r
        Return Register(r)
    End Function

    ''' <summary>Keeps the slave on the record its tag finds for the master expression.</summary>
    Public Function relate4createSlave(master As Integer, slave As Integer, masterExpr As String, slaveTag As Integer) As Integer
        Dim r = Find(Of Relate4)(master), s = Find(Of Data4)(slave), t = Find(Of Tag4)(slaveTag)
        If r Is Nothing OrElse s Is Nothing OrElse t Is Nothing Then Return 0
        Dim e As Func(Of Ctx, Object)
        Try
            e = Parse(r.Master, masterExpr)
        Catch ex As Exception
            Return SetError(r.Master.Code, e4expr)
        End Try
        r.Top.Slaves.Add(Tuple.Create(s, e, t))
        Return Register(New Relate4 With {.Master = s, .Top = r.Top})
    End Function

    ''' <summary>The dBASE FOR expression the master's records must satisfy.</summary>
    Public Function relate4querySet(relation As Integer, query As String) As Integer
        Dim r = Find(Of Relate4)(relation)
        If r Is Nothing Then Return -1
        Try
            ' The query and the sort are parsed against the master's fields only, and the
            ' tokenizer has no alias->field form. An expression naming a slave's field, which
            ' CodeBase allows in a relation, therefore fails here with e4expr.
            r.Top.Query = If(String.IsNullOrWhiteSpace(query), Nothing, Parse(r.Top.Master, query))
        Catch ex As Exception
            Return SetError(r.Top.Master.Code, e4expr) - 1
        End Try
        Return 0
    End Function

    Public Function relate4sortSet(relation As Integer, sort As String) As Integer
        Dim r = Find(Of Relate4)(relation)
        If r Is Nothing Then Return -1
        Try
            r.Top.Sort = If(String.IsNullOrWhiteSpace(sort), Nothing, Parse(r.Top.Master, sort))
        Catch ex As Exception
            Return SetError(r.Top.Master.Code, e4expr) - 1
        End Try
        Return 0
    End Function

    Private Function RelateGo(r As Relate4) As Integer
        If r.Pos >= r.Recs.Count Then Return GoEof(r.Master)
        Load(r.Master, r.Recs(r.Pos))
        r.Master.TagPos = -1
        For Each s In r.Slaves
            s.Item1.Selected = s.Item3
            Dim v = s.Item2(New Ctx With {.Data = r.Master, .Buf = r.Master.Buf})
            ' After a miss, the slave stays where d4seek left it: on the next key, or at end of
            ' file past the last key. CodeBase's default exact relation with its default error
            ' action instead gives the slave a blank record.
            If TypeOf v Is Double Then d4seekDouble(s.Item1.Handle, CDbl(v)) Else d4seek(s.Item1.Handle, KeyOf(v).S)
        Next
        Return 0
    End Function

    ''' <summary>Collects the matching master records in the selected (or sort) order and goes to the first.</summary>
    Public Function relate4top(relation As Integer) As Integer
        Dim r = Find(Of Relate4)(relation)
        If r Is Nothing Then Return -1
        r = r.Top
        Dim d = r.Master
        Flush(d)
        Dim recs As IEnumerable(Of Integer) = If(d.Selected Is Nothing, Enumerable.Range(1, RecCount(d)), Entries(d.Selected).Select(Function(e) e.Rec).ToList())
        Dim ctx As New Ctx With {.Data = d}
        Dim found As New List(Of Tuple(Of Integer, Entry))
        Dim t As New Tag4
        For Each rec In recs
            ctx.Buf = ReadRecord(d, rec)
            If r.Query IsNot Nothing AndAlso Not CBool(r.Query(ctx)) Then Continue For
            Dim v = If(r.Sort Is Nothing, Nothing, r.Sort(ctx))
            t.Numeric = TypeOf v Is Double
            found.Add(Tuple.Create(rec, KeyOf(If(v, String.Empty))))
        Next
        If r.Sort IsNot Nothing Then
            found = found.OrderBy(Function(x) x.Item2, Comparer(Of Entry).Create(Function(a, b) Compare(t, a, b, False))).ToList()
        End If
        r.Recs = found.Select(Function(x) x.Item1).ToList()
        r.Pos = 0
        Return RelateGo(r)
    End Function

    Public Function relate4skip(relation As Integer, n As Integer) As Integer
        Dim r = Find(Of Relate4)(relation)
        If r Is Nothing OrElse r.Top.Recs Is Nothing Then Return -1
        r = r.Top
        Flush(r.Master)
        ' Skipping back past the first master record clamps to position 0 and returns 0 on that
        ' record. CodeBase's relate4skip returns r4bof there.
        r.Pos = Math.Max(0, r.Pos + n)
        Return RelateGo(r)
    End Function

    Public Function relate4free(relation As Integer, closeFiles As Integer) As Integer
        Dim r = Find(Of Relate4)(relation)
        If r Is Nothing Then Return -1
        r = r.Top
        If closeFiles <> 0 Then
            For Each s In r.Slaves
                d4close(s.Item1.Handle)
            Next
            d4close(r.Master.Handle)
        End If
        SyncLock HandleTable
            For Each key In HandleTable.Where(Function(h) TypeOf h.Value Is Relate4 AndAlso DirectCast(h.Value, Relate4).Top Is r).Select(Function(h) h.Key).ToList()
                HandleTable.Remove(key)
            Next
        End SyncLock
        Return 0
    End Function
#End Region

#Region "Expressions"
    ' The dBASE expressions the suite uses: field names, 'text' and "text", numbers, .T. .F.,
    ' UPPER( ), DTOS( ), STR( ) and DELETED( ), + (joins text, adds numbers), the comparisons
    ' = == <> # != < > <= >= (= between texts matches the start, as with SET EXACT OFF), and
    ' .AND. .OR. .NOT. Values are String, Double or Boolean; a date is its CCYYMMDD text.

    Private Function Tokens(text As String) As List(Of String)
        Dim list As New List(Of String)
        Dim i = 0
        Do While i < text.Length
            Dim ch = text(i)
            If Char.IsWhiteSpace(ch) Then
                i += 1
            ElseIf ch = "'"c OrElse ch = """"c Then
                Dim j = text.IndexOf(ch, i + 1)
                If j < 0 Then Throw New FormatException(text)
                list.Add(text.Substring(i, j - i + 1))
                i = j + 1
            ElseIf Char.IsDigit(ch) OrElse (ch = "."c AndAlso i + 1 < text.Length AndAlso Char.IsDigit(text(i + 1))) Then
                Dim j = i
                Do While j < text.Length AndAlso (Char.IsDigit(text(j)) OrElse text(j) = "."c)
                    j += 1
                Loop
                list.Add(text.Substring(i, j - i))
                i = j
            ElseIf ch = "."c Then
                Dim j = text.IndexOf("."c, i + 1)
                If j < 0 Then Throw New FormatException(text)
                list.Add(text.Substring(i, j - i + 1).ToUpperInvariant())
                i = j + 1
            ElseIf Char.IsLetter(ch) OrElse ch = "_"c Then
                Dim j = i
                Do While j < text.Length AndAlso (Char.IsLetterOrDigit(text(j)) OrElse text(j) = "_"c)
                    j += 1
                Loop
                list.Add(text.Substring(i, j - i).ToUpperInvariant())
                i = j
            ElseIf i + 1 < text.Length AndAlso {"<=", ">=", "<>", "!=", "=="}.Contains(text.Substring(i, 2)) Then
                list.Add(text.Substring(i, 2))
                i += 2
            Else
                list.Add(ch.ToString())
                i += 1
            End If
        Loop
        Return list
    End Function

    Private Class Parser
        Public Data As Data4, Toks As List(Of String), Pos As Integer

        Private Function Peek() As String
            Return If(Pos < Toks.Count, Toks(Pos), String.Empty)
        End Function

        Private Function Take(Optional expected As String = Nothing) As String
            Dim t = Peek()
            If expected IsNot Nothing AndAlso t <> expected Then Throw New FormatException("expected " & expected)
            Pos += 1
            Return t
        End Function

        Public Function ParseOr() As Func(Of Ctx, Object)
            Dim l = ParseAnd()
            Do While Peek() = ".OR."
                Take()
                Dim a = l, b = ParseAnd()
                l = Function(c) CBool(a(c)) OrElse CBool(b(c))
            Loop
            Return l
        End Function

        Private Function ParseAnd() As Func(Of Ctx, Object)
            Dim l = ParseNot()
            Do While Peek() = ".AND."
                Take()
                Dim a = l, b = ParseNot()
                l = Function(c) CBool(a(c)) AndAlso CBool(b(c))
            Loop
            Return l
        End Function

        Private Function ParseNot() As Func(Of Ctx, Object)
            If Peek() = ".NOT." OrElse Peek() = "!" Then
                Take()
                Dim a = ParseNot()
                Return Function(c) Not CBool(a(c))
            End If
            Return ParseCompare()
        End Function

        Private Function ParseCompare() As Func(Of Ctx, Object)
            Dim l = ParseAdd()
            Dim op = Peek()
            If Not {"=", "==", "<>", "#", "!=", "<", ">", "<=", ">="}.Contains(op) Then Return l
            Take()
            Dim r = ParseAdd()
            Return Function(c)
                       Dim a = l(c), b = r(c), cmp As Integer
                       If TypeOf a Is String AndAlso TypeOf b Is String Then
                           Dim s = CStr(a), t = CStr(b)
                           If op = "=" OrElse op = "<>" OrElse op = "#" OrElse op = "!=" Then s = s.PadRight(t.Length).Substring(0, t.Length)
                           cmp = String.CompareOrdinal(s, t)
                       ElseIf TypeOf a Is Boolean Then
                           cmp = CBool(a).CompareTo(CBool(b))
                       Else
                           cmp = CDbl(a).CompareTo(CDbl(b))
                       End If
                       Select Case op
                           Case "=", "==" : Return cmp = 0
                           Case "<" : Return cmp < 0
                           Case ">" : Return cmp > 0
                           Case "<=" : Return cmp <= 0
                           Case ">=" : Return cmp >= 0
                           Case Else : Return cmp <> 0
                       End Select
                   End Function
        End Function

        Private Function ParseAdd() As Func(Of Ctx, Object)
            Dim l = ParseTerm()
            Do While Peek() = "+" OrElse Peek() = "-"
                Dim op = Take()
                Dim a = l, b = ParseTerm()
                l = Function(c)
                        Dim x = a(c), y = b(c)
                        If TypeOf x Is String Then Return CStr(x) & CStr(y)
                        Return If(op = "+", CDbl(x) + CDbl(y), CDbl(x) - CDbl(y))
                    End Function
            Loop
            Return l
        End Function

        Private Function ParseTerm() As Func(Of Ctx, Object)
            Dim t = Take()
            If t = String.Empty Then Throw New FormatException("unexpected end")
            If t = "(" Then
                Dim e = ParseOr()
                Take(")")
                Return e
            End If
            If t = "-" Then
                Dim e = ParseTerm()
                Return Function(c) -CDbl(e(c))
            End If
            If t.StartsWith("'") OrElse t.StartsWith("""") Then
                Dim s = t.Substring(1, t.Length - 2)
                Return Function(c) s
            End If
            If t = ".T." OrElse t = ".F." Then
                Dim b = t = ".T."
                Return Function(c) b
            End If
            If Char.IsDigit(t(0)) OrElse t(0) = "."c Then
                Dim v = Double.Parse(t, Inv)
                Return Function(c) v
            End If
            If Peek() = "(" Then
                Take()
                Dim args As New List(Of Func(Of Ctx, Object))
                If Peek() <> ")" Then
                    args.Add(ParseOr())
                    Do While Peek() = ","
                        Take()
                        args.Add(ParseOr())
                    Loop
                End If
                Take(")")
                Return MakeCall(t, args)
            End If
            Dim f = Data.Fields.FirstOrDefault(Function(x) String.Equals(x.Name, t, StringComparison.OrdinalIgnoreCase))
            If f Is Nothing Then Throw New FormatException("unknown field " & t)
            Return Function(c) FieldValue(c, f)
        End Function

        Private Function MakeCall(name As String, args As List(Of Func(Of Ctx, Object))) As Func(Of Ctx, Object)
            Select Case name
                Case "UPPER" : Return Function(c) CStr(args(0)(c)).ToUpperInvariant()
                Case "DTOS" : Return Function(c) CStr(args(0)(c))
                Case "DELETED" : Return Function(c) c.Buf(0) = 42
                Case "STR"
                    Return Function(c)
                               Dim len = If(args.Count > 1, CInt(args(1)(c)), 10), dec = If(args.Count > 2, CInt(args(2)(c)), 0)
                               Dim s = CDbl(args(0)(c)).ToString("F" & dec, Inv)
                               Return If(s.Length > len, New String("*"c, len), s.PadLeft(len))
                           End Function
            End Select
            Throw New FormatException("unknown function " & name)
        End Function
    End Class

    Private Function FieldValue(c As Ctx, f As Field4) As Object
        Dim text = Latin1.GetString(c.Buf, f.Offset, f.Len)
        Select Case f.Type
            Case "N"c, "F"c : Return Number(text)
            Case "L"c : Return "TtYy".Contains(text(0))
            Case "M"c : Return MemoText(c.Data, c.Buf, f)
            Case Else : Return text
        End Select
    End Function

    Private Function Parse(d As Data4, text As String) As Func(Of Ctx, Object)
        Dim p As New Parser With {.Data = d, .Toks = Tokens(text)}
        Dim e = p.ParseOr()
        If p.Pos <> p.Toks.Count Then Throw New FormatException(text)
        Return e
    End Function
#End Region

End Module
