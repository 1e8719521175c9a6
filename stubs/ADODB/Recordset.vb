' Stand-in for ADODB (the ADO library, reached through COM interop): an in-memory Recordset with no
' connection behind it, joined to the _Recordset interface of the interop (_Recordset.vb). Fields are
' appended before Open; Open with no source makes the empty recordset, AddNew adds a row that becomes
' the current one, and its fields' values are read and set there. Save writes the rows in ADO's
' persisted XML layout (a schema of AttributeType nodes, one per field, then the rows).
Imports System.Globalization
Imports System.IO
Imports System.Xml

''' <summary>
''' These members take the values 0 to 4 here, while ADO's DataTypeEnum numbers them differently
''' (adInteger is 3, adUnsignedTinyInt 17, adDBTimeStamp 135, adVarChar 200, adLongVarBinary 205),
''' so only the names carry over, not the numbers.
''' </summary>
Public Enum DataTypeEnum
    adInteger
    adUnsignedTinyInt
    adDBTimeStamp
    adVarChar
    adLongVarBinary
End Enum

''' <summary>
''' The flag values differ from ADO's FieldAttributeEnum, where adFldUnknownUpdatable is 8,
''' adFldFixed 16, adFldIsNullable 32, adFldMayBeNull 64 and adFldLong 128.
''' </summary>
<Flags>
Public Enum FieldAttributeEnum
    adFldUnknownUpdatable = 1
    adFldFixed = 2
    adFldIsNullable = 4
    adFldMayBeNull = 8
    adFldLong = 16
End Enum

Public Enum CursorTypeEnum
    adOpenUnspecified = -1
    adOpenKeyset = 1
End Enum

Public Enum LockTypeEnum
    adLockUnspecified = -1
End Enum

Public Enum CursorLocationEnum
    adUseServer = 2
    adUseClient = 3
End Enum

Public Enum PersistFormatEnum
    adPersistADTG
    adPersistXML
End Enum

Public Interface Recordset21
End Interface

Public Class Recordset
    Implements _Recordset

    Private ReadOnly _fields As New Fields(Me)
    Private ReadOnly _rows As New List(Of Object())
    Private _current As Integer = -1

    Public ReadOnly Property Fields As Fields Implements _Recordset.Fields
        Get
            Return _fields
        End Get
    End Property

    Public Property CursorLocation As CursorLocationEnum = CursorLocationEnum.adUseServer Implements _Recordset.CursorLocation

    Friend ReadOnly Property IsOpen As Boolean

    Friend ReadOnly Property CurrentRow As Object()
        Get
            If _current < 0 Then Throw New InvalidOperationException("The recordset has no current record.")
            Return _rows(_current)
        End Get
    End Property

    Public Sub Open(Optional Source As Object = Nothing, Optional ActiveConnection As Object = Nothing,
                    Optional CursorType As CursorTypeEnum = CursorTypeEnum.adOpenUnspecified,
                    Optional LockType As LockTypeEnum = LockTypeEnum.adLockUnspecified,
                    Optional Options As Integer = -1)
        ' ADO opens a recordset from a source or connection; here any Source or ActiveConnection
        ' throws, and only an empty recordset of appended fields can be opened.
        If Source IsNot Nothing OrElse ActiveConnection IsNot Nothing Then Throw New NotSupportedException("Only a recordset built from appended fields can be opened here.")
        _IsOpen = True
    End Sub

    Public Sub AddNew(Optional FieldList As Object = Nothing, Optional Values As Object = Nothing)
        If Not IsOpen Then Throw New InvalidOperationException("The recordset is closed.")
        Dim row(_fields.Count - 1) As Object
        For i = 0 To row.Length - 1
            row(i) = DBNull.Value
        Next
        _rows.Add(row)
        _current = _rows.Count - 1
        SetValues(FieldList, Values)
    End Sub

    ''' <summary>
    ''' Values set on a field go straight into the current row here, so Update only assigns the
    ''' fields passed to it. ADO instead holds edits in an edit buffer until Update.
    ''' </summary>
    Public Sub Update(Optional Fields As Object = Nothing, Optional Values As Object = Nothing)
        SetValues(Fields, Values)
    End Sub

    ' The interop interface marks its leading arguments optional by attribute only, so it is
    ' implemented here and hands on to the methods above, whose arguments may be left out.
    Private Sub OpenRecordset(Source As Object, ActiveConnection As Object,
                              Optional CursorType As CursorTypeEnum = CursorTypeEnum.adOpenUnspecified,
                              Optional LockType As LockTypeEnum = LockTypeEnum.adLockUnspecified,
                              Optional Options As Integer = -1) Implements _Recordset.Open
        Open(Source, ActiveConnection, CursorType, LockType, Options)
    End Sub

    Private Sub AddNewRow(FieldList As Object, Values As Object) Implements _Recordset.AddNew
        AddNew(FieldList, Values)
    End Sub

    Private Sub UpdateRow(Fields As Object, Values As Object) Implements _Recordset.Update
        Update(Fields, Values)
    End Sub

    Private Sub SaveRecordset(Destination As Object, Optional PersistFormat As PersistFormatEnum = PersistFormatEnum.adPersistADTG) Implements _Recordset.Save
        Save(Destination, PersistFormat)
    End Sub

    Private Sub SetValues(fieldList As Object, values As Object)
        If fieldList Is Nothing Then Return
        If TypeOf fieldList Is Array Then
            For i = 0 To CType(fieldList, Array).Length - 1
                _fields(fieldList(i)).Value = values(i)
            Next
        Else
            _fields(fieldList).Value = values
        End If
    End Sub

    ''' <summary>
    ''' Closing a recordset that is already closed does nothing here, while ADO raises an error for
    ''' it.
    ''' </summary>
    Public Sub Close() Implements _Recordset.Close
        _rows.Clear()
        _current = -1
        _IsOpen = False
    End Sub

    Public Sub Save(Optional Destination As Object = Nothing, Optional PersistFormat As PersistFormatEnum = PersistFormatEnum.adPersistADTG)
        ' Called with its default adPersistADTG, Save throws here, whereas ADO writes the binary
        ' ADTG format.
        If PersistFormat <> PersistFormatEnum.adPersistXML Then Throw New NotSupportedException("Only the XML format can be saved here.")
        ' CreateNew: saving over a file that exists is an error, as the callers expect.
        Using stream As New FileStream(CStr(Destination), FileMode.CreateNew),
              xml As XmlWriter = XmlWriter.Create(stream, New XmlWriterSettings With {.OmitXmlDeclaration = True, .Indent = True})
            WriteXml(xml)
        End Using
    End Sub

    Private Const SchemaNs As String = "uuid:BDC6E3F0-6DA3-11d1-A2A3-00AA00C14882"
    Private Const TypeNs As String = "uuid:C2F41010-65B3-11d1-A29F-00AA00C14882"
    Private Const RowsetNs As String = "urn:schemas-microsoft-com:rowset"
    Private Const RowNs As String = "#RowsetSchema"

    Private Sub WriteXml(xml As XmlWriter)
        xml.WriteStartElement("xml")
        xml.WriteAttributeString("xmlns", "s", Nothing, SchemaNs)
        xml.WriteAttributeString("xmlns", "dt", Nothing, TypeNs)
        xml.WriteAttributeString("xmlns", "rs", Nothing, RowsetNs)
        xml.WriteAttributeString("xmlns", "z", Nothing, RowNs)
        xml.WriteStartElement("s", "Schema", SchemaNs)
        xml.WriteAttributeString("id", "RowsetSchema")
        xml.WriteStartElement("s", "ElementType", SchemaNs)
        xml.WriteAttributeString("name", "row")
        xml.WriteAttributeString("content", "eltOnly")
        xml.WriteAttributeString("updatable", RowsetNs, "true")
        For i = 0 To _fields.Count - 1
            Dim f As Field = _fields(i)
            xml.WriteStartElement("s", "AttributeType", SchemaNs)
            xml.WriteAttributeString("name", f.Name)
            xml.WriteAttributeString("number", RowsetNs, (i + 1).ToString(CultureInfo.InvariantCulture))
            xml.WriteAttributeString("write", RowsetNs, "true")
            xml.WriteStartElement("s", "datatype", SchemaNs)
            xml.WriteAttributeString("type", TypeNs, XmlTypeName(f.Type))
            If f.Type = DataTypeEnum.adDBTimeStamp Then xml.WriteAttributeString("dbtype", RowsetNs, "timestamp")
            xml.WriteAttributeString("maxLength", TypeNs, f.DefinedSize.ToString(CultureInfo.InvariantCulture))
            If f.Precision <> 0 Then xml.WriteAttributeString("precision", RowsetNs, f.Precision.ToString(CultureInfo.InvariantCulture))
            If f.NumericScale <> 0 Then xml.WriteAttributeString("scale", RowsetNs, f.NumericScale.ToString(CultureInfo.InvariantCulture))
            If (f.Attributes And FieldAttributeEnum.adFldFixed) <> 0 Then xml.WriteAttributeString("fixedlength", RowsetNs, "true")
            If (f.Attributes And FieldAttributeEnum.adFldLong) <> 0 Then xml.WriteAttributeString("long", RowsetNs, "true")
            xml.WriteAttributeString("maybenull", RowsetNs, If((f.Attributes And FieldAttributeEnum.adFldMayBeNull) <> 0, "true", "false"))
            xml.WriteEndElement()
            xml.WriteEndElement()
        Next
        xml.WriteStartElement("s", "extends", SchemaNs)
        xml.WriteAttributeString("type", "rs:rowbase")
        xml.WriteEndElement()
        xml.WriteEndElement()
        xml.WriteEndElement()
        xml.WriteStartElement("rs", "data", RowsetNs)
        For Each row In _rows
            xml.WriteStartElement("z", "row", RowNs)
            For i = 0 To _fields.Count - 1
                If row(i) IsNot Nothing AndAlso row(i) IsNot DBNull.Value Then
                    xml.WriteAttributeString(_fields(i).Name, XmlValue(_fields(i).Type, row(i)))
                End If
            Next
            xml.WriteEndElement()
        Next
        xml.WriteEndElement()
        xml.WriteEndElement()
    End Sub

    Private Shared Function XmlTypeName(type As DataTypeEnum) As String
        Select Case type
            Case DataTypeEnum.adInteger : Return "int"
            Case DataTypeEnum.adUnsignedTinyInt : Return "ui1"
            Case DataTypeEnum.adDBTimeStamp : Return "dateTime"
            Case DataTypeEnum.adLongVarBinary : Return "bin.hex"
            Case Else : Return "string"
        End Select
    End Function

    Private Shared Function XmlValue(type As DataTypeEnum, value As Object) As String
        If TypeOf value Is Byte() Then Return BitConverter.ToString(CType(value, Byte())).Replace("-", "")
        If type = DataTypeEnum.adDBTimeStamp Then
            Return Convert.ToDateTime(value, CultureInfo.InvariantCulture).ToString("yyyy-MM-ddTHH:mm:ss", CultureInfo.InvariantCulture)
        End If
        Return Convert.ToString(value, CultureInfo.InvariantCulture)
    End Function

End Class
