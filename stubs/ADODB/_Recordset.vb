' Part of the stand-in for ADO (stubs/ADODB): the interop interface _Recordset as 010 held it; the
' stand-in's Recordset implements it.
Imports welteTix
Imports System.Reflection
Imports System.Runtime.InteropServices

Namespace Global.ADODB
''' <summary>
''' Embedded COM type: the GUID must stay ADO's _Recordset interface ID so the runtime treats this
''' as the same interface. DefaultMember makes rs(x) index Fields.
''' </summary>
<ComImport(), DefaultMember("Fields"), _
   TypeIdentifier(), _
   Guid("00000556-0000-0010-8000-00AA006D2EA4")> _
    Public Interface _Recordset
    Inherits Recordset21

#Region " _Recordset Properties "
    ''' <summary>
    ''' Shadows hides the Recordset21 member of the same name. DispId 0 is the default property when
    ''' called late-bound.
    ''' </summary>
    <DispId(0)> _
       Shadows ReadOnly Property Fields() As <MarshalAs(UnmanagedType.CustomMarshaler, MarshalType:="ADODB.FieldsToInternalFieldsMarshaler")> Fields
#End Region

#Region " _Recordset Methods "
    ''' <summary>
    ''' Members are declared in ADO's dispatch-ID order. Reordering or renumbering them changes
    ''' which COM method a call reaches.
    ''' </summary>
    <DispId(1012)> _
    Shadows Sub AddNew( _
       <[In](), [Optional](), MarshalAs(UnmanagedType.Struct)> ByVal FieldList As Object, _
       <[In](), [Optional](), MarshalAs(UnmanagedType.Struct)> ByVal Values As Object)

    <DispId(1014)> _
    Shadows Sub Close()

    <DispId(1022)> _
    Shadows Sub Open( _
       <[In](), [Optional](), MarshalAs(UnmanagedType.Struct)> ByVal Source As Object, _
       <[In](), [Optional](), MarshalAs(UnmanagedType.Struct)> ByVal ActiveConnection As Object, _
       <[In]()> Optional ByVal CursorType As CursorTypeEnum = CursorTypeEnum.adOpenUnspecified, _
       <[In]()> Optional ByVal LockType As LockTypeEnum = LockTypeEnum.adLockUnspecified, _
       <[In]()> Optional ByVal Options As Integer = -1)

    <DispId(1025)> _
    Shadows Sub Update( _
       <[In](), [Optional](), MarshalAs(UnmanagedType.Struct)> ByVal Fields As Object, _
       <[In](), [Optional](), MarshalAs(UnmanagedType.Struct)> ByVal Values As Object)

#End Region

#Region " _Recordset Properties "
    <DispId(1051)> _
       Shadows Property CursorLocation() As CursorLocationEnum
#End Region

#Region " _Recordset Methods "
    ''' <summary>
    ''' When no format is passed, ADO saves in its binary ADTG format, not XML.
    ''' </summary>
    <DispId(1057)> _
    Shadows Sub Save( _
       <[In](), [Optional](), MarshalAs(UnmanagedType.Struct)> ByVal Destination As Object, _
       <[In]()> Optional ByVal PersistFormat As PersistFormatEnum = PersistFormatEnum.adPersistADTG)
#End Region

End Interface

End Namespace
