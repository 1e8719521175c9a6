' Stand-in for ADODB's Fields and Field (see Recordset.vb): the columns of an in-memory recordset,
' found by name or position; a field's Value is its cell in the recordset's current row.
Public Class Fields
    Implements IEnumerable(Of Field)

    Private ReadOnly _owner As Recordset
    Private ReadOnly _items As New List(Of Field)

    Friend Sub New(owner As Recordset)
        _owner = owner
    End Sub

    Public ReadOnly Property Count As Integer
        Get
            Return _items.Count
        End Get
    End Property

    Public Sub Append(Name As String, Type As DataTypeEnum, Optional DefinedSize As Integer = 0,
                      Optional Attrib As FieldAttributeEnum = 0)
        If _owner.IsOpen Then Throw New InvalidOperationException("Fields can be appended only before the recordset is opened.")
        If _items.Exists(Function(f) String.Equals(f.Name, Name, StringComparison.OrdinalIgnoreCase)) Then
            Throw New ArgumentException("The recordset already has a field named " & Name & ".")
        End If
        _items.Add(New Field(_owner, _items.Count, Name, Type, DefinedSize, Attrib))
    End Sub

    Default Public ReadOnly Property Item(Index As Object) As Field
        Get
            If TypeOf Index Is String Then
                Dim found = _items.Find(Function(f) String.Equals(f.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                ' An unknown field name throws IndexOutOfRangeException in this stub, whereas ADO
                ' raises a COM error saying the item cannot be found in the collection.
                If found Is Nothing Then Throw New IndexOutOfRangeException("The recordset has no field named " & CStr(Index) & ".")
                Return found
            End If
            Return _items(CInt(Index))
        End Get
    End Property

    Public Function GetEnumerator() As IEnumerator(Of Field) Implements IEnumerable(Of Field).GetEnumerator
        Return _items.GetEnumerator()
    End Function

    Private Function GetEnumeratorUntyped() As IEnumerator Implements IEnumerable.GetEnumerator
        Return _items.GetEnumerator()
    End Function
End Class

Public Class Field
    Private ReadOnly _owner As Recordset
    Private ReadOnly _index As Integer

    Friend Sub New(owner As Recordset, index As Integer, name As String, type As DataTypeEnum, definedSize As Integer, attributes As FieldAttributeEnum)
        _owner = owner
        _index = index
        Me.Name = name
        Me.Type = type
        Me.DefinedSize = definedSize
        Me.Attributes = attributes
    End Sub

    Public ReadOnly Property Name As String
    ''' <summary>
    ''' Type, DefinedSize and Attributes can be read only inside this assembly in this stub, unlike
    ''' ADO's Field, which exposes them publicly.
    ''' </summary>
    Friend ReadOnly Property Type As DataTypeEnum
    Friend ReadOnly Property DefinedSize As Integer
    Friend ReadOnly Property Attributes As FieldAttributeEnum
    Public Property Precision As Integer
    Public Property NumericScale As Integer

    Public Property Value As Object
        Get
            Return _owner.CurrentRow(_index)
        End Get
        Set(value As Object)
            _owner.CurrentRow(_index) = If(value, DBNull.Value)
        End Set
    End Property
End Class
