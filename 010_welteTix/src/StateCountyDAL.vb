' Reads and writes records of the STATE_COUNTIES.DBF table through a DbRoutines engine, turning
' each record into a StateCounty object and back. Every public call takes the same path:
' OpenDatabase opens the file and resolves one field pointer per column, the StateData tag is
' selected, and the engine is placed on a record by TopDatabase or by a padded key search. Records
' then flow through Get_Field_Values or Set_Field_Values, and a Finally block closes the handle.
' The pointers, the handle and _retCode are instance state rebuilt on each open. Lookups, deletes
' and saves key on the state abbreviation, county name and city, or on the first two alone.
Imports welteTix.DbRoutines

''' <summary>
''' Data access for the STATE_COUNTIES table through the StateData tag. Every public method opens
''' the table, does its work, and closes it in Finally, so no handle stays open between calls. The
''' handle and the last result code are instance fields shared by all methods, so one instance must
''' serve one call at a time.
''' </summary>
Public Class StateCountyDAL

    'SERVICE FUNCTIONS

    'interface fields
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' 0 means the table is not open. Otherwise this is the handle from OpenDatabase, valid until
    ''' CloseDatabase runs.
    ''' </summary>
    Private _stateCounties As Integer = 0
    ''' <summary>
    ''' Prefix for the table file. The constructor sets it once and only OpenDatabase reads it,
    ''' joining it to the file name with plain concatenation. A Nothing value concatenates as an
    ''' empty string in Visual Basic, so the open then uses the bare file name STATE_COUNTIES.DBF.
    ''' </summary>
    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' Holds the last engine result code. 0 means success, and any other value ends loops and
    ''' searches in this class.
    ''' </summary>
    Private _retCode As Short = 0
    ''' <summary>
    ''' True only when the constructor created the engine itself. OpenDatabase reads it to decide
    ''' whether a failed open may close every database on the engine. When an engine is passed in,
    ''' this stays False, so the engine's other open tables are never closed from this class.
    ''' </summary>
    Private _ownsEngine As Boolean = False

    ''' <summary>
    ''' A Nothing engine makes this instance create its own DbRoutines. A passed engine is used as
    ''' given and may be shared with other callers.
    ''' </summary>
    Public Sub New(dataPath As String, dbEngine As DbRoutines)

        ' The path is stored exactly as given, with no check for a trailing separator or for
        ' Nothing. Both cases only show up when OpenDatabase builds the file name from it.
        _dataPath = dataPath

        ' Is Nothing is a reference test, so any engine object passed in takes the Else branch and
        ' is held by reference. Another instance given the same engine works on the same
        ' DbRoutines object.
        If dbEngine Is Nothing Then
            ' A private engine is created here, and only this instance holds a reference to it
            ' through the private field.
            _dbEngine = New DbRoutines
            ' The flag is set only in this branch. The Else branch leaves it at its False
            ' initializer.
            _ownsEngine = True
        Else
            ' The shared engine's other open handles belong to whoever opened them. This instance
            ' only ever closes the handle it stored in _stateCounties.
            _dbEngine = dbEngine
        End If

    End Sub

    ''' <summary>
    ''' Returns a new object on every call, with strings empty and numbers zero. Fields a read does
    ''' not fill, or leaves unfilled after an error, therefore come back as these values rather than
    ''' Nothing.
    ''' </summary>
    Public Function Initialize_Field_Values() As StateCounty
        ' Each property gets an explicit zero, empty or False value so that a read which stops
        ' early still yields usable fields. ClerkPayee and USEINSTRMT start at 0, the same value
        ' both Get_Field_Values conversions give for a False column. The properties listed are the
        ' ones the full Get_Field_Values reads and Set_Field_Values writes. A column added to the
        ' table therefore needs an entry here, a pointer field, a GetFieldPointer lookup, a read
        ' and a write.
        Return New StateCounty With {
            .StateAbbr = String.Empty,
            .CountyName = String.Empty,
            .CityName = String.Empty,
            .CountryID = String.Empty,
            .CountyNum = String.Empty,
            .DPayee1201 = String.Empty,
            .DAddrs1201 = String.Empty,
            .DPageQ1201 = 0,
            .DPage11201 = 0.0R,
            .DAfter1201 = 0.0R,
            .MPayee1201 = String.Empty,
            .MAddrs1201 = String.Empty,
            .MPageQ1201 = 0,
            .MPage11201 = 0.0R,
            .MAfter1201 = 0.0R,
            .RPayee1201 = String.Empty,
            .RAddrs1201 = String.Empty,
            .RPageQ1201 = 0,
            .RPage11201 = 0.0R,
            .RAfter1201 = 0.0R,
            .CityProMo = 0,
            .CntyProMo = 0,
            .AssmProMo = 0,
            .DBased1202 = String.Empty,
            .DAssum1202 = String.Empty,
            .DRound1202 = 0.0R,
            .DFactr1202 = 0.0R,
            .DPer1202 = 0.0R,
            .DCkPay1202 = String.Empty,
            .DAddrs1202 = String.Empty,
            .DSlrCg1202 = String.Empty,
            .DExemp1202 = 0.0R,
            .DUDs1202 = String.Empty,
            .DUDc1202 = 0.0R,
            .MAssum1202 = String.Empty,
            .MRound1202 = 0.0R,
            .MFactr1202 = 0.0R,
            .MPer1202 = 0.0R,
            .MCkPay1202 = String.Empty,
            .MAddrs1202 = String.Empty,
            .MSlrCg1202 = String.Empty,
            .MExemp1202 = 0.0R,
            .MUDs1202 = String.Empty,
            .MUDc1202 = 0.0R,
            .DBased1203 = String.Empty,
            .DAssum1203 = String.Empty,
            .DRound1203 = 0.0R,
            .DFactr1203 = 0.0R,
            .DPer1203 = 0.0R,
            .DCkPay1203 = String.Empty,
            .DAddrs1203 = String.Empty,
            .DSlrCg1203 = String.Empty,
            .DExemp1203 = 0.0R,
            .DUDs1203 = String.Empty,
            .DUDc1203 = 0.0R,
            .MAssum1203 = String.Empty,
            .MRound1203 = 0.0R,
            .MFactr1203 = 0.0R,
            .MPer1203 = 0.0R,
            .MExces1203 = String.Empty,
            .MCkPay1203 = String.Empty,
            .MAddrs1203 = String.Empty,
            .MSlrCg1203 = String.Empty,
            .MExemp1203 = 0.0R,
            .MUDs1203 = String.Empty,
            .MUDc1203 = 0.0R,
            .DDesc1204 = String.Empty,
            .DBased1204 = String.Empty,
            .DAssum1204 = String.Empty,
            .DRound1204 = 0.0R,
            .DFactr1204 = 0.0R,
            .DPer1204 = 0.0R,
            .DCkPay1204 = String.Empty,
            .DAddrs1204 = String.Empty,
            .DSlrCg1204 = False,
            .DExemp1204 = 0.0R,
            .DUDs1204 = String.Empty,
            .DUDc1204 = 0.0R,
            .Desc1204_1 = String.Empty,
            .Base1204_1 = String.Empty,
            .Assu1204_1 = String.Empty,
            .Frm1204_01 = 0.0R,
            .To1204_01 = 0.0R,
            .Rnd1204_01 = 0.0R,
            .Ftr1204_01 = 0.0R,
            .Per1204_01 = 0.0R,
            .Frm1204_11 = 0.0R,
            .To1204_11 = 0.0R,
            .Rnd1204_11 = 0.0R,
            .Ftr1204_11 = 0.0R,
            .Per1204_11 = 0.0R,
            .Frm1204_21 = 0.0R,
            .To1204_21 = 0.0R,
            .Rnd1204_21 = 0.0R,
            .Ftr1204_21 = 0.0R,
            .Per1204_21 = 0.0R,
            .Frm1204_31 = 0.0R,
            .To1204_31 = 0.0R,
            .Rnd1204_31 = 0.0R,
            .Ftr1204_31 = 0.0R,
            .Per1204_31 = 0.0R,
            .Frm1204_41 = 0.0R,
            .To1204_41 = 0.0R,
            .Rnd1204_41 = 0.0R,
            .Ftr1204_41 = 0.0R,
            .Per1204_41 = 0.0R,
            .Frm1204_51 = 0.0R,
            .To1204_51 = 0.0R,
            .Rnd1204_51 = 0.0R,
            .Ftr1204_51 = 0.0R,
            .Per1204_51 = 0.0R,
            .Desc1204_2 = String.Empty,
            .Base1204_2 = String.Empty,
            .Assu1204_2 = String.Empty,
            .Frm1204_02 = 0.0R,
            .To1204_02 = 0.0R,
            .Rnd1204_02 = 0.0R,
            .Ftr1204_02 = 0.0R,
            .Per1204_02 = 0.0R,
            .Frm1204_12 = 0.0R,
            .To1204_12 = 0.0R,
            .Rnd1204_12 = 0.0R,
            .Ftr1204_12 = 0.0R,
            .Per1204_12 = 0.0R,
            .Frm1204_22 = 0.0R,
            .To1204_22 = 0.0R,
            .Rnd1204_22 = 0.0R,
            .Ftr1204_22 = 0.0R,
            .Per1204_22 = 0.0R,
            .Frm1204_32 = 0.0R,
            .To1204_32 = 0.0R,
            .Rnd1204_32 = 0.0R,
            .Ftr1204_32 = 0.0R,
            .Per1204_32 = 0.0R,
            .Frm1204_42 = 0.0R,
            .To1204_42 = 0.0R,
            .Rnd1204_42 = 0.0R,
            .Ftr1204_42 = 0.0R,
            .Per1204_42 = 0.0R,
            .Frm1204_52 = 0.0R,
            .To1204_52 = 0.0R,
            .Rnd1204_52 = 0.0R,
            .Ftr1204_52 = 0.0R,
            .Per1204_52 = 0.0R,
            .Desc1204_3 = String.Empty,
            .Base1204_3 = String.Empty,
            .Assu1204_3 = String.Empty,
            .Frm1204_03 = 0.0R,
            .To1204_03 = 0.0R,
            .Rnd1204_03 = 0.0R,
            .Ftr1204_03 = 0.0R,
            .Per1204_03 = 0.0R,
            .Frm1204_13 = 0.0R,
            .To1204_13 = 0.0R,
            .Rnd1204_13 = 0.0R,
            .Ftr1204_13 = 0.0R,
            .Per1204_13 = 0.0R,
            .Frm1204_23 = 0.0R,
            .To1204_23 = 0.0R,
            .Rnd1204_23 = 0.0R,
            .Ftr1204_23 = 0.0R,
            .Per1204_23 = 0.0R,
            .Frm1204_33 = 0.0R,
            .To1204_33 = 0.0R,
            .Rnd1204_33 = 0.0R,
            .Ftr1204_33 = 0.0R,
            .Per1204_33 = 0.0R,
            .Frm1204_43 = 0.0R,
            .To1204_43 = 0.0R,
            .Rnd1204_43 = 0.0R,
            .Ftr1204_43 = 0.0R,
            .Per1204_43 = 0.0R,
            .Frm1204_53 = 0.0R,
            .To1204_53 = 0.0R,
            .Rnd1204_53 = 0.0R,
            .Ftr1204_53 = 0.0R,
            .Per1204_53 = 0.0R,
            .Desc1204_4 = String.Empty,
            .Base1204_4 = String.Empty,
            .Assu1204_4 = String.Empty,
            .Frm1204_04 = 0.0R,
            .To1204_04 = 0.0R,
            .Rnd1204_04 = 0.0R,
            .Ftr1204_04 = 0.0R,
            .Per1204_04 = 0.0R,
            .Frm1204_14 = 0.0R,
            .To1204_14 = 0.0R,
            .Rnd1204_14 = 0.0R,
            .Ftr1204_14 = 0.0R,
            .Per1204_14 = 0.0R,
            .Frm1204_24 = 0.0R,
            .To1204_24 = 0.0R,
            .Rnd1204_24 = 0.0R,
            .Ftr1204_24 = 0.0R,
            .Per1204_24 = 0.0R,
            .Frm1204_34 = 0.0R,
            .To1204_34 = 0.0R,
            .Rnd1204_34 = 0.0R,
            .Ftr1204_34 = 0.0R,
            .Per1204_34 = 0.0R,
            .Frm1204_44 = 0.0R,
            .To1204_44 = 0.0R,
            .Rnd1204_44 = 0.0R,
            .Ftr1204_44 = 0.0R,
            .Per1204_44 = 0.0R,
            .Frm1204_54 = 0.0R,
            .To1204_54 = 0.0R,
            .Rnd1204_54 = 0.0R,
            .Ftr1204_54 = 0.0R,
            .Per1204_54 = 0.0R,
            .DDesc1205 = String.Empty,
            .DBased1205 = String.Empty,
            .DAssum1205 = String.Empty,
            .DRound1205 = 0.0R,
            .DFactr1205 = 0.0R,
            .DPer1205 = 0.0R,
            .DCkPay1205 = String.Empty,
            .DAddrs1205 = String.Empty,
            .DSlrCg1205 = String.Empty,
            .DExemp1205 = 0.0R,
            .DUDs1205 = String.Empty,
            .DUDc1205 = 0.0R,
            .ClerkPayee = 0,
            .USEINSTRMT = 0
        }
    End Function

    'data record field pointers
    Private _StateAbbr As Integer = 0
    ''' <summary>
    ''' This pointer, together with _StateAbbr above and _CityName below, is what PadSearch pads
    ''' every lookup key through. These three therefore fix the key layout as well as the reads.
    ''' Like every pointer here, it is 0 until Set_Field_Pointers first runs, and it keeps its last
    ''' value after the table closes.
    ''' </summary>
    Private _CountyName As Integer = 0
    Private _CityName As Integer = 0
    Private _CountryID As Integer = 0
    Private _CountyNum As Integer = 0
    Private _DPayee1201 As Integer = 0
    Private _DAddrs1201 As Integer = 0
    ''' <summary>
    ''' This pointer is read through GetFieldValue_Integer. _MPageQ1201 and _RPageQ1201, its
    ''' counterparts in the M and R sets, are read as doubles and rounded by CInt instead.
    ''' </summary>
    Private _DPageQ1201 As Integer = 0
    Private _DPage11201 As Integer = 0
    Private _DAfter1201 As Integer = 0
    Private _MPayee1201 As Integer = 0
    Private _MAddrs1201 As Integer = 0
    Private _MPageQ1201 As Integer = 0
    Private _MPage11201 As Integer = 0
    Private _MAfter1201 As Integer = 0
    Private _RPayee1201 As Integer = 0
    Private _RAddrs1201 As Integer = 0
    Private _RPageQ1201 As Integer = 0
    Private _RPage11201 As Integer = 0
    Private _RAfter1201 As Integer = 0
    ''' <summary>
    ''' _CityProMo, _CntyProMo and _AssmProMo are read with the integer getter and written back with
    ''' the same Character field type as every other column.
    ''' </summary>
    Private _CityProMo As Integer = 0
    Private _CntyProMo As Integer = 0
    Private _AssmProMo As Integer = 0
    ''' <summary>
    ''' The 1202 and 1203 groups each hold a D set and an M set. The D set has a DBased column that
    ''' the M set lacks. Only the 1203 M set has the extra MExces column, so the two groups are not
    ''' the same shape.
    ''' </summary>
    Private _DBased1202 As Integer = 0
    Private _DAssum1202 As Integer = 0
    Private _DRound1202 As Integer = 0
    Private _DFactr1202 As Integer = 0
    Private _DPer1202 As Integer = 0
    Private _DCkPay1202 As Integer = 0
    Private _DAddrs1202 As Integer = 0
    Private _DSlrCg1202 As Integer = 0
    Private _DExemp1202 As Integer = 0
    Private _DUDs1202 As Integer = 0
    Private _DUDc1202 As Integer = 0
    Private _MAssum1202 As Integer = 0
    Private _MRound1202 As Integer = 0
    Private _MFactr1202 As Integer = 0
    Private _MPer1202 As Integer = 0
    Private _MCkPay1202 As Integer = 0
    Private _MAddrs1202 As Integer = 0
    Private _MSlrCg1202 As Integer = 0
    Private _MExemp1202 As Integer = 0
    Private _MUDs1202 As Integer = 0
    Private _MUDc1202 As Integer = 0
    Private _DBased1203 As Integer = 0
    Private _DAssum1203 As Integer = 0
    Private _DRound1203 As Integer = 0
    Private _DFactr1203 As Integer = 0
    Private _DPer1203 As Integer = 0
    Private _DCkPay1203 As Integer = 0
    Private _DAddrs1203 As Integer = 0
    Private _DSlrCg1203 As Integer = 0
    Private _DExemp1203 As Integer = 0
    Private _DUDs1203 As Integer = 0
    Private _DUDc1203 As Integer = 0
    Private _MAssum1203 As Integer = 0
    Private _MRound1203 As Integer = 0
    Private _MFactr1203 As Integer = 0
    Private _MPer1203 As Integer = 0
    Private _MExces1203 As Integer = 0
    Private _MCkPay1203 As Integer = 0
    Private _MAddrs1203 As Integer = 0
    Private _MSlrCg1203 As Integer = 0
    Private _MExemp1203 As Integer = 0
    Private _MUDs1203 As Integer = 0
    Private _MUDc1203 As Integer = 0
    ''' <summary>
    ''' The 1204 and 1205 groups hold only a D set, which puts a DDesc column in front of the DBased
    ''' pattern used in 1202 and 1203.
    ''' </summary>
    Private _DDesc1204 As Integer = 0
    Private _DBased1204 As Integer = 0
    Private _DAssum1204 As Integer = 0
    Private _DRound1204 As Integer = 0
    Private _DFactr1204 As Integer = 0
    Private _DPer1204 As Integer = 0
    Private _DCkPay1204 As Integer = 0
    Private _DAddrs1204 As Integer = 0
    Private _DSlrCg1204 As Integer = 0
    Private _DExemp1204 As Integer = 0
    Private _DUDs1204 As Integer = 0
    Private _DUDc1204 As Integer = 0
    ''' <summary>
    ''' Four numbered sub-groups follow, suffixed _1 to _4. Each one has Desc, Base and Assu text
    ''' columns and six rows of Frm, To, Rnd, Ftr and Per. A row pointer's suffix is the row digit 0
    ''' to 5 followed by the sub-group digit. For example, _Per1204_32 is row 3 of sub-group 2 and
    ''' _Frm1204_04 is row 0 of sub-group 4.
    ''' </summary>
    Private _Desc1204_1 As Integer = 0
    Private _Base1204_1 As Integer = 0
    Private _Assu1204_1 As Integer = 0
    Private _Frm1204_01 As Integer = 0
    Private _To1204_01 As Integer = 0
    Private _Rnd1204_01 As Integer = 0
    Private _Ftr1204_01 As Integer = 0
    Private _Per1204_01 As Integer = 0
    Private _Frm1204_11 As Integer = 0
    Private _To1204_11 As Integer = 0
    Private _Rnd1204_11 As Integer = 0
    Private _Ftr1204_11 As Integer = 0
    Private _Per1204_11 As Integer = 0
    Private _Frm1204_21 As Integer = 0
    Private _To1204_21 As Integer = 0
    Private _Rnd1204_21 As Integer = 0
    Private _Ftr1204_21 As Integer = 0
    Private _Per1204_21 As Integer = 0
    Private _Frm1204_31 As Integer = 0
    Private _To1204_31 As Integer = 0
    Private _Rnd1204_31 As Integer = 0
    Private _Ftr1204_31 As Integer = 0
    Private _Per1204_31 As Integer = 0
    Private _Frm1204_41 As Integer = 0
    Private _To1204_41 As Integer = 0
    Private _Rnd1204_41 As Integer = 0
    Private _Ftr1204_41 As Integer = 0
    Private _Per1204_41 As Integer = 0
    Private _Frm1204_51 As Integer = 0
    Private _To1204_51 As Integer = 0
    Private _Rnd1204_51 As Integer = 0
    Private _Ftr1204_51 As Integer = 0
    Private _Per1204_51 As Integer = 0
    Private _Desc1204_2 As Integer = 0
    Private _Base1204_2 As Integer = 0
    Private _Assu1204_2 As Integer = 0
    Private _Frm1204_02 As Integer = 0
    Private _To1204_02 As Integer = 0
    Private _Rnd1204_02 As Integer = 0
    Private _Ftr1204_02 As Integer = 0
    Private _Per1204_02 As Integer = 0
    Private _Frm1204_12 As Integer = 0
    Private _To1204_12 As Integer = 0
    Private _Rnd1204_12 As Integer = 0
    Private _Ftr1204_12 As Integer = 0
    Private _Per1204_12 As Integer = 0
    Private _Frm1204_22 As Integer = 0
    Private _To1204_22 As Integer = 0
    Private _Rnd1204_22 As Integer = 0
    Private _Ftr1204_22 As Integer = 0
    Private _Per1204_22 As Integer = 0
    Private _Frm1204_32 As Integer = 0
    Private _To1204_32 As Integer = 0
    Private _Rnd1204_32 As Integer = 0
    Private _Ftr1204_32 As Integer = 0
    Private _Per1204_32 As Integer = 0
    Private _Frm1204_42 As Integer = 0
    Private _To1204_42 As Integer = 0
    Private _Rnd1204_42 As Integer = 0
    Private _Ftr1204_42 As Integer = 0
    Private _Per1204_42 As Integer = 0
    Private _Frm1204_52 As Integer = 0
    Private _To1204_52 As Integer = 0
    Private _Rnd1204_52 As Integer = 0
    Private _Ftr1204_52 As Integer = 0
    Private _Per1204_52 As Integer = 0
    Private _Desc1204_3 As Integer = 0
    Private _Base1204_3 As Integer = 0
    Private _Assu1204_3 As Integer = 0
    Private _Frm1204_03 As Integer = 0
    Private _To1204_03 As Integer = 0
    Private _Rnd1204_03 As Integer = 0
    Private _Ftr1204_03 As Integer = 0
    Private _Per1204_03 As Integer = 0
    Private _Frm1204_13 As Integer = 0
    Private _To1204_13 As Integer = 0
    Private _Rnd1204_13 As Integer = 0
    Private _Ftr1204_13 As Integer = 0
    Private _Per1204_13 As Integer = 0
    Private _Frm1204_23 As Integer = 0
    Private _To1204_23 As Integer = 0
    Private _Rnd1204_23 As Integer = 0
    Private _Ftr1204_23 As Integer = 0
    Private _Per1204_23 As Integer = 0
    Private _Frm1204_33 As Integer = 0
    Private _To1204_33 As Integer = 0
    Private _Rnd1204_33 As Integer = 0
    Private _Ftr1204_33 As Integer = 0
    Private _Per1204_33 As Integer = 0
    Private _Frm1204_43 As Integer = 0
    Private _To1204_43 As Integer = 0
    Private _Rnd1204_43 As Integer = 0
    Private _Ftr1204_43 As Integer = 0
    Private _Per1204_43 As Integer = 0
    Private _Frm1204_53 As Integer = 0
    Private _To1204_53 As Integer = 0
    Private _Rnd1204_53 As Integer = 0
    Private _Ftr1204_53 As Integer = 0
    Private _Per1204_53 As Integer = 0
    Private _Desc1204_4 As Integer = 0
    Private _Base1204_4 As Integer = 0
    Private _Assu1204_4 As Integer = 0
    Private _Frm1204_04 As Integer = 0
    Private _To1204_04 As Integer = 0
    Private _Rnd1204_04 As Integer = 0
    Private _Ftr1204_04 As Integer = 0
    Private _Per1204_04 As Integer = 0
    Private _Frm1204_14 As Integer = 0
    Private _To1204_14 As Integer = 0
    Private _Rnd1204_14 As Integer = 0
    Private _Ftr1204_14 As Integer = 0
    Private _Per1204_14 As Integer = 0
    Private _Frm1204_24 As Integer = 0
    Private _To1204_24 As Integer = 0
    Private _Rnd1204_24 As Integer = 0
    Private _Ftr1204_24 As Integer = 0
    Private _Per1204_24 As Integer = 0
    Private _Frm1204_34 As Integer = 0
    Private _To1204_34 As Integer = 0
    Private _Rnd1204_34 As Integer = 0
    Private _Ftr1204_34 As Integer = 0
    Private _Per1204_34 As Integer = 0
    Private _Frm1204_44 As Integer = 0
    Private _To1204_44 As Integer = 0
    Private _Rnd1204_44 As Integer = 0
    Private _Ftr1204_44 As Integer = 0
    Private _Per1204_44 As Integer = 0
    Private _Frm1204_54 As Integer = 0
    Private _To1204_54 As Integer = 0
    Private _Rnd1204_54 As Integer = 0
    Private _Ftr1204_54 As Integer = 0
    Private _Per1204_54 As Integer = 0
    Private _DDesc1205 As Integer = 0
    Private _DBased1205 As Integer = 0
    Private _DAssum1205 As Integer = 0
    Private _DRound1205 As Integer = 0
    Private _DFactr1205 As Integer = 0
    Private _DPer1205 As Integer = 0
    Private _DCkPay1205 As Integer = 0
    Private _DAddrs1205 As Integer = 0
    Private _DSlrCg1205 As Integer = 0
    Private _DExemp1205 As Integer = 0
    Private _DUDs1205 As Integer = 0
    Private _DUDc1205 As Integer = 0
    ''' <summary>
    ''' _ClerkPayee and _USEINSTRMT are read with GetFieldValue_Boolean, but Get_Field_Values turns
    ''' them into Integer in two different ways.
    ''' </summary>
    Private _ClerkPayee As Integer = 0
    Private _USEINSTRMT As Integer = 0

    ''' <summary>
    ''' Maps each column name to the engine's field pointer for the table currently open in
    ''' _stateCounties. The pointers are only meaningful while that handle is open.
    ''' </summary>
    Private Sub Set_Field_Pointers()

        ' The lookups run in declaration order against the handle that OpenDatabase has just
        ' stored. Only an exception from GetFieldPointer stops the sequence. Any value it returns
        ' for a name is stored as given.
        Try

            ' Each name must match a column of STATE_COUNTIES.DBF as this code spells it. A
            ' failure here leaves the pointers after it at their values from the last open, and
            ' the exception is rethrown.
            _StateAbbr = _dbEngine.GetFieldPointer(_stateCounties, "STATEABBR")
            _CountyName = _dbEngine.GetFieldPointer(_stateCounties, "COUNTYNAME")
            _CityName = _dbEngine.GetFieldPointer(_stateCounties, "CITYNAME")
            _CountryID = _dbEngine.GetFieldPointer(_stateCounties, "COUNTRYID")
            _CountyNum = _dbEngine.GetFieldPointer(_stateCounties, "COUNTYNUM")
            _DPayee1201 = _dbEngine.GetFieldPointer(_stateCounties, "DPAYEE1201")
            _DAddrs1201 = _dbEngine.GetFieldPointer(_stateCounties, "DADDRS1201")
            _DPageQ1201 = _dbEngine.GetFieldPointer(_stateCounties, "DPAGEQ1201")
            _DPage11201 = _dbEngine.GetFieldPointer(_stateCounties, "DPAGE11201")
            _DAfter1201 = _dbEngine.GetFieldPointer(_stateCounties, "DAFTER1201")
            _MPayee1201 = _dbEngine.GetFieldPointer(_stateCounties, "MPAYEE1201")
            _MAddrs1201 = _dbEngine.GetFieldPointer(_stateCounties, "MADDRS1201")
            _MPageQ1201 = _dbEngine.GetFieldPointer(_stateCounties, "MPAGEQ1201")
            _MPage11201 = _dbEngine.GetFieldPointer(_stateCounties, "MPAGE11201")
            _MAfter1201 = _dbEngine.GetFieldPointer(_stateCounties, "MAFTER1201")
            _RPayee1201 = _dbEngine.GetFieldPointer(_stateCounties, "RPAYEE1201")
            _RAddrs1201 = _dbEngine.GetFieldPointer(_stateCounties, "RADDRS1201")
            _RPageQ1201 = _dbEngine.GetFieldPointer(_stateCounties, "RPAGEQ1201")
            _RPage11201 = _dbEngine.GetFieldPointer(_stateCounties, "RPAGE11201")
            _RAfter1201 = _dbEngine.GetFieldPointer(_stateCounties, "RAFTER1201")
            _CityProMo = _dbEngine.GetFieldPointer(_stateCounties, "CITYPROMO")
            _CntyProMo = _dbEngine.GetFieldPointer(_stateCounties, "CNTYPROMO")
            _AssmProMo = _dbEngine.GetFieldPointer(_stateCounties, "ASSMPROMO")
            ' From here the columns run group by group, in the same order in which
            ' Get_Field_Values reads them and Set_Field_Values writes them. Keeping the three
            ' lists in step makes a missing or misplaced column easy to spot when comparing them.
            _DBased1202 = _dbEngine.GetFieldPointer(_stateCounties, "DBASED1202")
            _DAssum1202 = _dbEngine.GetFieldPointer(_stateCounties, "DASSUM1202")
            _DRound1202 = _dbEngine.GetFieldPointer(_stateCounties, "DROUND1202")
            _DFactr1202 = _dbEngine.GetFieldPointer(_stateCounties, "DFACTR1202")
            _DPer1202 = _dbEngine.GetFieldPointer(_stateCounties, "DPER1202")
            _DCkPay1202 = _dbEngine.GetFieldPointer(_stateCounties, "DCKPAY1202")
            _DAddrs1202 = _dbEngine.GetFieldPointer(_stateCounties, "DADDRS1202")
            _DSlrCg1202 = _dbEngine.GetFieldPointer(_stateCounties, "DSLRCG1202")
            _DExemp1202 = _dbEngine.GetFieldPointer(_stateCounties, "DEXEMP1202")
            _DUDs1202 = _dbEngine.GetFieldPointer(_stateCounties, "DUDS1202")
            _DUDc1202 = _dbEngine.GetFieldPointer(_stateCounties, "DUDC1202")
            _MAssum1202 = _dbEngine.GetFieldPointer(_stateCounties, "MASSUM1202")
            _MRound1202 = _dbEngine.GetFieldPointer(_stateCounties, "MROUND1202")
            _MFactr1202 = _dbEngine.GetFieldPointer(_stateCounties, "MFACTR1202")
            _MPer1202 = _dbEngine.GetFieldPointer(_stateCounties, "MPER1202")
            _MCkPay1202 = _dbEngine.GetFieldPointer(_stateCounties, "MCKPAY1202")
            _MAddrs1202 = _dbEngine.GetFieldPointer(_stateCounties, "MADDRS1202")
            _MSlrCg1202 = _dbEngine.GetFieldPointer(_stateCounties, "MSLRCG1202")
            _MExemp1202 = _dbEngine.GetFieldPointer(_stateCounties, "MEXEMP1202")
            _MUDs1202 = _dbEngine.GetFieldPointer(_stateCounties, "MUDS1202")
            _MUDc1202 = _dbEngine.GetFieldPointer(_stateCounties, "MUDC1202")
            _DBased1203 = _dbEngine.GetFieldPointer(_stateCounties, "DBASED1203")
            _DAssum1203 = _dbEngine.GetFieldPointer(_stateCounties, "DASSUM1203")
            _DRound1203 = _dbEngine.GetFieldPointer(_stateCounties, "DROUND1203")
            _DFactr1203 = _dbEngine.GetFieldPointer(_stateCounties, "DFACTR1203")
            _DPer1203 = _dbEngine.GetFieldPointer(_stateCounties, "DPER1203")
            _DCkPay1203 = _dbEngine.GetFieldPointer(_stateCounties, "DCKPAY1203")
            _DAddrs1203 = _dbEngine.GetFieldPointer(_stateCounties, "DADDRS1203")
            _DSlrCg1203 = _dbEngine.GetFieldPointer(_stateCounties, "DSLRCG1203")
            _DExemp1203 = _dbEngine.GetFieldPointer(_stateCounties, "DEXEMP1203")
            _DUDs1203 = _dbEngine.GetFieldPointer(_stateCounties, "DUDS1203")
            _DUDc1203 = _dbEngine.GetFieldPointer(_stateCounties, "DUDC1203")
            _MAssum1203 = _dbEngine.GetFieldPointer(_stateCounties, "MASSUM1203")
            _MRound1203 = _dbEngine.GetFieldPointer(_stateCounties, "MROUND1203")
            _MFactr1203 = _dbEngine.GetFieldPointer(_stateCounties, "MFACTR1203")
            _MPer1203 = _dbEngine.GetFieldPointer(_stateCounties, "MPER1203")
            _MExces1203 = _dbEngine.GetFieldPointer(_stateCounties, "MEXCES1203")
            _MCkPay1203 = _dbEngine.GetFieldPointer(_stateCounties, "MCKPAY1203")
            _MAddrs1203 = _dbEngine.GetFieldPointer(_stateCounties, "MADDRS1203")
            _MSlrCg1203 = _dbEngine.GetFieldPointer(_stateCounties, "MSLRCG1203")
            _MExemp1203 = _dbEngine.GetFieldPointer(_stateCounties, "MEXEMP1203")
            _MUDs1203 = _dbEngine.GetFieldPointer(_stateCounties, "MUDS1203")
            _MUDc1203 = _dbEngine.GetFieldPointer(_stateCounties, "MUDC1203")
            _DDesc1204 = _dbEngine.GetFieldPointer(_stateCounties, "DDESC1204")
            _DBased1204 = _dbEngine.GetFieldPointer(_stateCounties, "DBASED1204")
            _DAssum1204 = _dbEngine.GetFieldPointer(_stateCounties, "DASSUM1204")
            _DRound1204 = _dbEngine.GetFieldPointer(_stateCounties, "DROUND1204")
            _DFactr1204 = _dbEngine.GetFieldPointer(_stateCounties, "DFACTR1204")
            _DPer1204 = _dbEngine.GetFieldPointer(_stateCounties, "DPER1204")
            _DCkPay1204 = _dbEngine.GetFieldPointer(_stateCounties, "DCKPAY1204")
            _DAddrs1204 = _dbEngine.GetFieldPointer(_stateCounties, "DADDRS1204")
            _DSlrCg1204 = _dbEngine.GetFieldPointer(_stateCounties, "DSLRCG1204")
            _DExemp1204 = _dbEngine.GetFieldPointer(_stateCounties, "DEXEMP1204")
            _DUDs1204 = _dbEngine.GetFieldPointer(_stateCounties, "DUDS1204")
            _DUDc1204 = _dbEngine.GetFieldPointer(_stateCounties, "DUDC1204")
            ' The sub-group names are spelled out literally rather than built in a loop. A row or
            ' sub-group added to the table must therefore be added by hand here and in the read,
            ' write and default lists.
            _Desc1204_1 = _dbEngine.GetFieldPointer(_stateCounties, "DESC1204_1")
            _Base1204_1 = _dbEngine.GetFieldPointer(_stateCounties, "BASE1204_1")
            _Assu1204_1 = _dbEngine.GetFieldPointer(_stateCounties, "ASSU1204_1")
            _Frm1204_01 = _dbEngine.GetFieldPointer(_stateCounties, "FRM1204_01")
            _To1204_01 = _dbEngine.GetFieldPointer(_stateCounties, "TO1204_01")
            _Rnd1204_01 = _dbEngine.GetFieldPointer(_stateCounties, "RND1204_01")
            _Ftr1204_01 = _dbEngine.GetFieldPointer(_stateCounties, "FTR1204_01")
            _Per1204_01 = _dbEngine.GetFieldPointer(_stateCounties, "PER1204_01")
            _Frm1204_11 = _dbEngine.GetFieldPointer(_stateCounties, "FRM1204_11")
            _To1204_11 = _dbEngine.GetFieldPointer(_stateCounties, "TO1204_11")
            _Rnd1204_11 = _dbEngine.GetFieldPointer(_stateCounties, "RND1204_11")
            _Ftr1204_11 = _dbEngine.GetFieldPointer(_stateCounties, "FTR1204_11")
            _Per1204_11 = _dbEngine.GetFieldPointer(_stateCounties, "PER1204_11")
            _Frm1204_21 = _dbEngine.GetFieldPointer(_stateCounties, "FRM1204_21")
            _To1204_21 = _dbEngine.GetFieldPointer(_stateCounties, "TO1204_21")
            _Rnd1204_21 = _dbEngine.GetFieldPointer(_stateCounties, "RND1204_21")
            _Ftr1204_21 = _dbEngine.GetFieldPointer(_stateCounties, "FTR1204_21")
            _Per1204_21 = _dbEngine.GetFieldPointer(_stateCounties, "PER1204_21")
            _Frm1204_31 = _dbEngine.GetFieldPointer(_stateCounties, "FRM1204_31")
            _To1204_31 = _dbEngine.GetFieldPointer(_stateCounties, "TO1204_31")
            _Rnd1204_31 = _dbEngine.GetFieldPointer(_stateCounties, "RND1204_31")
            _Ftr1204_31 = _dbEngine.GetFieldPointer(_stateCounties, "FTR1204_31")
            _Per1204_31 = _dbEngine.GetFieldPointer(_stateCounties, "PER1204_31")
            _Frm1204_41 = _dbEngine.GetFieldPointer(_stateCounties, "FRM1204_41")
            _To1204_41 = _dbEngine.GetFieldPointer(_stateCounties, "TO1204_41")
            _Rnd1204_41 = _dbEngine.GetFieldPointer(_stateCounties, "RND1204_41")
            _Ftr1204_41 = _dbEngine.GetFieldPointer(_stateCounties, "FTR1204_41")
            _Per1204_41 = _dbEngine.GetFieldPointer(_stateCounties, "PER1204_41")
            _Frm1204_51 = _dbEngine.GetFieldPointer(_stateCounties, "FRM1204_51")
            _To1204_51 = _dbEngine.GetFieldPointer(_stateCounties, "TO1204_51")
            _Rnd1204_51 = _dbEngine.GetFieldPointer(_stateCounties, "RND1204_51")
            _Ftr1204_51 = _dbEngine.GetFieldPointer(_stateCounties, "FTR1204_51")
            _Per1204_51 = _dbEngine.GetFieldPointer(_stateCounties, "PER1204_51")
            _Desc1204_2 = _dbEngine.GetFieldPointer(_stateCounties, "DESC1204_2")
            _Base1204_2 = _dbEngine.GetFieldPointer(_stateCounties, "BASE1204_2")
            _Assu1204_2 = _dbEngine.GetFieldPointer(_stateCounties, "ASSU1204_2")
            _Frm1204_02 = _dbEngine.GetFieldPointer(_stateCounties, "FRM1204_02")
            _To1204_02 = _dbEngine.GetFieldPointer(_stateCounties, "TO1204_02")
            _Rnd1204_02 = _dbEngine.GetFieldPointer(_stateCounties, "RND1204_02")
            _Ftr1204_02 = _dbEngine.GetFieldPointer(_stateCounties, "FTR1204_02")
            _Per1204_02 = _dbEngine.GetFieldPointer(_stateCounties, "PER1204_02")
            _Frm1204_12 = _dbEngine.GetFieldPointer(_stateCounties, "FRM1204_12")
            _To1204_12 = _dbEngine.GetFieldPointer(_stateCounties, "TO1204_12")
            _Rnd1204_12 = _dbEngine.GetFieldPointer(_stateCounties, "RND1204_12")
            _Ftr1204_12 = _dbEngine.GetFieldPointer(_stateCounties, "FTR1204_12")
            _Per1204_12 = _dbEngine.GetFieldPointer(_stateCounties, "PER1204_12")
            _Frm1204_22 = _dbEngine.GetFieldPointer(_stateCounties, "FRM1204_22")
            _To1204_22 = _dbEngine.GetFieldPointer(_stateCounties, "TO1204_22")
            _Rnd1204_22 = _dbEngine.GetFieldPointer(_stateCounties, "RND1204_22")
            _Ftr1204_22 = _dbEngine.GetFieldPointer(_stateCounties, "FTR1204_22")
            _Per1204_22 = _dbEngine.GetFieldPointer(_stateCounties, "PER1204_22")
            _Frm1204_32 = _dbEngine.GetFieldPointer(_stateCounties, "FRM1204_32")
            _To1204_32 = _dbEngine.GetFieldPointer(_stateCounties, "TO1204_32")
            _Rnd1204_32 = _dbEngine.GetFieldPointer(_stateCounties, "RND1204_32")
            _Ftr1204_32 = _dbEngine.GetFieldPointer(_stateCounties, "FTR1204_32")
            _Per1204_32 = _dbEngine.GetFieldPointer(_stateCounties, "PER1204_32")
            _Frm1204_42 = _dbEngine.GetFieldPointer(_stateCounties, "FRM1204_42")
            _To1204_42 = _dbEngine.GetFieldPointer(_stateCounties, "TO1204_42")
            _Rnd1204_42 = _dbEngine.GetFieldPointer(_stateCounties, "RND1204_42")
            _Ftr1204_42 = _dbEngine.GetFieldPointer(_stateCounties, "FTR1204_42")
            _Per1204_42 = _dbEngine.GetFieldPointer(_stateCounties, "PER1204_42")
            _Frm1204_52 = _dbEngine.GetFieldPointer(_stateCounties, "FRM1204_52")
            _To1204_52 = _dbEngine.GetFieldPointer(_stateCounties, "TO1204_52")
            _Rnd1204_52 = _dbEngine.GetFieldPointer(_stateCounties, "RND1204_52")
            _Ftr1204_52 = _dbEngine.GetFieldPointer(_stateCounties, "FTR1204_52")
            _Per1204_52 = _dbEngine.GetFieldPointer(_stateCounties, "PER1204_52")
            _Desc1204_3 = _dbEngine.GetFieldPointer(_stateCounties, "DESC1204_3")
            _Base1204_3 = _dbEngine.GetFieldPointer(_stateCounties, "BASE1204_3")
            _Assu1204_3 = _dbEngine.GetFieldPointer(_stateCounties, "ASSU1204_3")
            _Frm1204_03 = _dbEngine.GetFieldPointer(_stateCounties, "FRM1204_03")
            _To1204_03 = _dbEngine.GetFieldPointer(_stateCounties, "TO1204_03")
            _Rnd1204_03 = _dbEngine.GetFieldPointer(_stateCounties, "RND1204_03")
            _Ftr1204_03 = _dbEngine.GetFieldPointer(_stateCounties, "FTR1204_03")
            _Per1204_03 = _dbEngine.GetFieldPointer(_stateCounties, "PER1204_03")
            _Frm1204_13 = _dbEngine.GetFieldPointer(_stateCounties, "FRM1204_13")
            _To1204_13 = _dbEngine.GetFieldPointer(_stateCounties, "TO1204_13")
            _Rnd1204_13 = _dbEngine.GetFieldPointer(_stateCounties, "RND1204_13")
            _Ftr1204_13 = _dbEngine.GetFieldPointer(_stateCounties, "FTR1204_13")
            _Per1204_13 = _dbEngine.GetFieldPointer(_stateCounties, "PER1204_13")
            _Frm1204_23 = _dbEngine.GetFieldPointer(_stateCounties, "FRM1204_23")
            _To1204_23 = _dbEngine.GetFieldPointer(_stateCounties, "TO1204_23")
            _Rnd1204_23 = _dbEngine.GetFieldPointer(_stateCounties, "RND1204_23")
            _Ftr1204_23 = _dbEngine.GetFieldPointer(_stateCounties, "FTR1204_23")
            _Per1204_23 = _dbEngine.GetFieldPointer(_stateCounties, "PER1204_23")
            _Frm1204_33 = _dbEngine.GetFieldPointer(_stateCounties, "FRM1204_33")
            _To1204_33 = _dbEngine.GetFieldPointer(_stateCounties, "TO1204_33")
            _Rnd1204_33 = _dbEngine.GetFieldPointer(_stateCounties, "RND1204_33")
            _Ftr1204_33 = _dbEngine.GetFieldPointer(_stateCounties, "FTR1204_33")
            _Per1204_33 = _dbEngine.GetFieldPointer(_stateCounties, "PER1204_33")
            _Frm1204_43 = _dbEngine.GetFieldPointer(_stateCounties, "FRM1204_43")
            _To1204_43 = _dbEngine.GetFieldPointer(_stateCounties, "TO1204_43")
            _Rnd1204_43 = _dbEngine.GetFieldPointer(_stateCounties, "RND1204_43")
            _Ftr1204_43 = _dbEngine.GetFieldPointer(_stateCounties, "FTR1204_43")
            _Per1204_43 = _dbEngine.GetFieldPointer(_stateCounties, "PER1204_43")
            _Frm1204_53 = _dbEngine.GetFieldPointer(_stateCounties, "FRM1204_53")
            _To1204_53 = _dbEngine.GetFieldPointer(_stateCounties, "TO1204_53")
            _Rnd1204_53 = _dbEngine.GetFieldPointer(_stateCounties, "RND1204_53")
            _Ftr1204_53 = _dbEngine.GetFieldPointer(_stateCounties, "FTR1204_53")
            _Per1204_53 = _dbEngine.GetFieldPointer(_stateCounties, "PER1204_53")
            _Desc1204_4 = _dbEngine.GetFieldPointer(_stateCounties, "DESC1204_4")
            _Base1204_4 = _dbEngine.GetFieldPointer(_stateCounties, "BASE1204_4")
            _Assu1204_4 = _dbEngine.GetFieldPointer(_stateCounties, "ASSU1204_4")
            _Frm1204_04 = _dbEngine.GetFieldPointer(_stateCounties, "FRM1204_04")
            _To1204_04 = _dbEngine.GetFieldPointer(_stateCounties, "TO1204_04")
            _Rnd1204_04 = _dbEngine.GetFieldPointer(_stateCounties, "RND1204_04")
            _Ftr1204_04 = _dbEngine.GetFieldPointer(_stateCounties, "FTR1204_04")
            _Per1204_04 = _dbEngine.GetFieldPointer(_stateCounties, "PER1204_04")
            _Frm1204_14 = _dbEngine.GetFieldPointer(_stateCounties, "FRM1204_14")
            _To1204_14 = _dbEngine.GetFieldPointer(_stateCounties, "TO1204_14")
            _Rnd1204_14 = _dbEngine.GetFieldPointer(_stateCounties, "RND1204_14")
            _Ftr1204_14 = _dbEngine.GetFieldPointer(_stateCounties, "FTR1204_14")
            _Per1204_14 = _dbEngine.GetFieldPointer(_stateCounties, "PER1204_14")
            _Frm1204_24 = _dbEngine.GetFieldPointer(_stateCounties, "FRM1204_24")
            _To1204_24 = _dbEngine.GetFieldPointer(_stateCounties, "TO1204_24")
            _Rnd1204_24 = _dbEngine.GetFieldPointer(_stateCounties, "RND1204_24")
            _Ftr1204_24 = _dbEngine.GetFieldPointer(_stateCounties, "FTR1204_24")
            _Per1204_24 = _dbEngine.GetFieldPointer(_stateCounties, "PER1204_24")
            _Frm1204_34 = _dbEngine.GetFieldPointer(_stateCounties, "FRM1204_34")
            _To1204_34 = _dbEngine.GetFieldPointer(_stateCounties, "TO1204_34")
            _Rnd1204_34 = _dbEngine.GetFieldPointer(_stateCounties, "RND1204_34")
            _Ftr1204_34 = _dbEngine.GetFieldPointer(_stateCounties, "FTR1204_34")
            _Per1204_34 = _dbEngine.GetFieldPointer(_stateCounties, "PER1204_34")
            _Frm1204_44 = _dbEngine.GetFieldPointer(_stateCounties, "FRM1204_44")
            _To1204_44 = _dbEngine.GetFieldPointer(_stateCounties, "TO1204_44")
            _Rnd1204_44 = _dbEngine.GetFieldPointer(_stateCounties, "RND1204_44")
            _Ftr1204_44 = _dbEngine.GetFieldPointer(_stateCounties, "FTR1204_44")
            _Per1204_44 = _dbEngine.GetFieldPointer(_stateCounties, "PER1204_44")
            _Frm1204_54 = _dbEngine.GetFieldPointer(_stateCounties, "FRM1204_54")
            _To1204_54 = _dbEngine.GetFieldPointer(_stateCounties, "TO1204_54")
            _Rnd1204_54 = _dbEngine.GetFieldPointer(_stateCounties, "RND1204_54")
            _Ftr1204_54 = _dbEngine.GetFieldPointer(_stateCounties, "FTR1204_54")
            _Per1204_54 = _dbEngine.GetFieldPointer(_stateCounties, "PER1204_54")
            _DDesc1205 = _dbEngine.GetFieldPointer(_stateCounties, "DDESC1205")
            _DBased1205 = _dbEngine.GetFieldPointer(_stateCounties, "DBASED1205")
            _DAssum1205 = _dbEngine.GetFieldPointer(_stateCounties, "DASSUM1205")
            _DRound1205 = _dbEngine.GetFieldPointer(_stateCounties, "DROUND1205")
            _DFactr1205 = _dbEngine.GetFieldPointer(_stateCounties, "DFACTR1205")
            _DPer1205 = _dbEngine.GetFieldPointer(_stateCounties, "DPER1205")
            _DCkPay1205 = _dbEngine.GetFieldPointer(_stateCounties, "DCKPAY1205")
            _DAddrs1205 = _dbEngine.GetFieldPointer(_stateCounties, "DADDRS1205")
            _DSlrCg1205 = _dbEngine.GetFieldPointer(_stateCounties, "DSLRCG1205")
            _DExemp1205 = _dbEngine.GetFieldPointer(_stateCounties, "DEXEMP1205")
            _DUDs1205 = _dbEngine.GetFieldPointer(_stateCounties, "DUDS1205")
            _DUDc1205 = _dbEngine.GetFieldPointer(_stateCounties, "DUDC1205")
            ' These are the last two lookups. An exception on any earlier name leaves these
            ' pointers holding their values from the previous open, or 0 if the table has never
            ' opened on this instance.
            _ClerkPayee = _dbEngine.GetFieldPointer(_stateCounties, "CLERKPAYEE")
            _USEINSTRMT = _dbEngine.GetFieldPointer(_stateCounties, "USEINSTRMT")

        Catch ex As Exception

            ' Throw with no argument keeps the original stack trace. The exception leaves
            ' OpenDatabase after the handle was stored, so the Finally blocks in the public
            ' methods still close the table.
            Throw

        End Try

    End Sub


    ''' <summary>
    ''' Fills only state, county and city, for name lists. Every other field keeps the
    ''' Initialize_Field_Values default.
    ''' </summary>
    Private Function Get_Field_Values(GetOnlyStatecityCounty As Boolean) As StateCounty

        ' The defaults object is built before the Try. Even an exception on the very first read
        ' therefore returns an object rather than Nothing.
        Dim entItem As StateCounty = Initialize_Field_Values()

        Try

            ' The reads come from whichever record the engine is on. In GetRecord that is the
            ' record reached by TopDatabase or the latest SkipDatabase, so the three names always
            ' belong to the same record.
            entItem.StateAbbr = _dbEngine.GetFieldValue_String(_StateAbbr)
            entItem.CountyName = _dbEngine.GetFieldValue_String(_CountyName)
            entItem.CityName = _dbEngine.GetFieldValue_String(_CityName)

        Catch ex As Exception

            ' On a failed read the message box shows the inner exception when there is one,
            ' otherwise the exception itself. The partly filled item is still returned: fields
            ' read before the failure hold record values, and the rest hold the
            ' Initialize_Field_Values defaults.
            MsgBox(If(ex.InnerException, ex).ToString)

        End Try

        ' This return follows the Catch, so a failing read inside the GetRecord walk still yields
        ' an item, and that item is added to the list.
        Return entItem

    End Function

    ''' <summary>
    ''' Reads the current record into a new StateCounty. The engine must already be positioned on a
    ''' record by TopDatabase, SkipDatabase or FindDatabase.
    ''' </summary>
    Private Function Get_Field_Values() As StateCounty

        ' Each column below is read by one getter. The integer getter serves DPageQ1201 and the
        ' three ProMo columns, the Boolean getter serves the last two columns, and the string
        ' getter serves every text column. Every other numeric column uses the double getter,
        ' passed through CDec, except MPageQ1201 and RPageQ1201, which go through CInt after CDec.
        Dim entItem As StateCounty = Initialize_Field_Values()

        Try

            entItem.StateAbbr = _dbEngine.GetFieldValue_String(_StateAbbr)
            entItem.CountyName = _dbEngine.GetFieldValue_String(_CountyName)
            entItem.CityName = _dbEngine.GetFieldValue_String(_CityName)
            ' CountryID and CountyNum are text columns, read as strings like the three key names.
            ' They are not part of any search key in this class.
            entItem.CountryID = _dbEngine.GetFieldValue_String(_CountryID)
            entItem.CountyNum = _dbEngine.GetFieldValue_String(_CountyNum)
            ' The D, M and R sets of the 1201 group each read two text columns, one count column
            ' and two double columns converted with CDec.
            entItem.DPayee1201 = _dbEngine.GetFieldValue_String(_DPayee1201)
            entItem.DAddrs1201 = _dbEngine.GetFieldValue_String(_DAddrs1201)
            ' This column is read as an Integer directly, so the engine's own integer getter
            ' decides any conversion, and no CInt rounding from this class applies.
            entItem.DPageQ1201 = _dbEngine.GetFieldValue_Integer(_DPageQ1201)
            ' CDec keeps at most 15 significant digits of the double, so 0.1 comes back as 0.1. A
            ' value above the Decimal range, or NaN, raises OverflowException. That exception
            ' lands in the Catch below, and the fields after it keep their defaults.
            entItem.DPage11201 = CDec(_dbEngine.GetFieldValue_Double(_DPage11201))
            entItem.DAfter1201 = CDec(_dbEngine.GetFieldValue_Double(_DAfter1201))
            entItem.MPayee1201 = _dbEngine.GetFieldValue_String(_MPayee1201)
            entItem.MAddrs1201 = _dbEngine.GetFieldValue_String(_MAddrs1201)
            ' The double goes through CDec and then CInt, and CInt rounds halves to the even
            ' integer. For example, 2.5 becomes 2 and 3.5 becomes 4. DPageQ1201 is read as an
            ' integer directly, without this step.
            entItem.MPageQ1201 = CInt(CDec(_dbEngine.GetFieldValue_Double(_MPageQ1201)))
            entItem.MPage11201 = CDec(_dbEngine.GetFieldValue_Double(_MPage11201))
            entItem.MAfter1201 = CDec(_dbEngine.GetFieldValue_Double(_MAfter1201))
            entItem.RPayee1201 = _dbEngine.GetFieldValue_String(_RPayee1201)
            entItem.RAddrs1201 = _dbEngine.GetFieldValue_String(_RAddrs1201)
            ' RPageQ1201 is rounded the same way as MPageQ1201: 2.5 gives 2 and 3.5 gives 4.
            entItem.RPageQ1201 = CInt(CDec(_dbEngine.GetFieldValue_Double(_RPageQ1201)))
            entItem.RPage11201 = CDec(_dbEngine.GetFieldValue_Double(_RPage11201))
            entItem.RAfter1201 = CDec(_dbEngine.GetFieldValue_Double(_RAfter1201))
            ' The three ProMo columns use the integer getter. No CDec step is applied to them, so
            ' the OverflowException path from CDec cannot start on these reads.
            entItem.CityProMo = _dbEngine.GetFieldValue_Integer(_CityProMo)
            entItem.CntyProMo = _dbEngine.GetFieldValue_Integer(_CntyProMo)
            entItem.AssmProMo = _dbEngine.GetFieldValue_Integer(_AssmProMo)
            ' From the 1202 group on, text columns go through GetFieldValue_String and numeric
            ' columns through GetFieldValue_Double and CDec. The same split holds through the end
            ' of the 1205 group.
            entItem.DBased1202 = _dbEngine.GetFieldValue_String(_DBased1202)
            entItem.DAssum1202 = _dbEngine.GetFieldValue_String(_DAssum1202)
            entItem.DRound1202 = CDec(_dbEngine.GetFieldValue_Double(_DRound1202))
            entItem.DFactr1202 = CDec(_dbEngine.GetFieldValue_Double(_DFactr1202))
            entItem.DPer1202 = CDec(_dbEngine.GetFieldValue_Double(_DPer1202))
            entItem.DCkPay1202 = _dbEngine.GetFieldValue_String(_DCkPay1202)
            entItem.DAddrs1202 = _dbEngine.GetFieldValue_String(_DAddrs1202)
            entItem.DSlrCg1202 = _dbEngine.GetFieldValue_String(_DSlrCg1202)
            ' For example, a stored 1234.5 reads as the double 1234.5, and CDec gives exactly
            ' 1234.5. A double of 0.30000000000000004 keeps 15 significant digits and becomes 0.3.
            entItem.DExemp1202 = CDec(_dbEngine.GetFieldValue_Double(_DExemp1202))
            entItem.DUDs1202 = _dbEngine.GetFieldValue_String(_DUDs1202)
            entItem.DUDc1202 = CDec(_dbEngine.GetFieldValue_Double(_DUDc1202))
            entItem.MAssum1202 = _dbEngine.GetFieldValue_String(_MAssum1202)
            entItem.MRound1202 = CDec(_dbEngine.GetFieldValue_Double(_MRound1202))
            entItem.MFactr1202 = CDec(_dbEngine.GetFieldValue_Double(_MFactr1202))
            entItem.MPer1202 = CDec(_dbEngine.GetFieldValue_Double(_MPer1202))
            entItem.MCkPay1202 = _dbEngine.GetFieldValue_String(_MCkPay1202)
            entItem.MAddrs1202 = _dbEngine.GetFieldValue_String(_MAddrs1202)
            entItem.MSlrCg1202 = _dbEngine.GetFieldValue_String(_MSlrCg1202)
            entItem.MExemp1202 = CDec(_dbEngine.GetFieldValue_Double(_MExemp1202))
            entItem.MUDs1202 = _dbEngine.GetFieldValue_String(_MUDs1202)
            entItem.MUDc1202 = CDec(_dbEngine.GetFieldValue_Double(_MUDc1202))
            entItem.DBased1203 = _dbEngine.GetFieldValue_String(_DBased1203)
            entItem.DAssum1203 = _dbEngine.GetFieldValue_String(_DAssum1203)
            entItem.DRound1203 = CDec(_dbEngine.GetFieldValue_Double(_DRound1203))
            entItem.DFactr1203 = CDec(_dbEngine.GetFieldValue_Double(_DFactr1203))
            entItem.DPer1203 = CDec(_dbEngine.GetFieldValue_Double(_DPer1203))
            entItem.DCkPay1203 = _dbEngine.GetFieldValue_String(_DCkPay1203)
            entItem.DAddrs1203 = _dbEngine.GetFieldValue_String(_DAddrs1203)
            entItem.DSlrCg1203 = _dbEngine.GetFieldValue_String(_DSlrCg1203)
            entItem.DExemp1203 = CDec(_dbEngine.GetFieldValue_Double(_DExemp1203))
            entItem.DUDs1203 = _dbEngine.GetFieldValue_String(_DUDs1203)
            entItem.DUDc1203 = CDec(_dbEngine.GetFieldValue_Double(_DUDc1203))
            entItem.MAssum1203 = _dbEngine.GetFieldValue_String(_MAssum1203)
            entItem.MRound1203 = CDec(_dbEngine.GetFieldValue_Double(_MRound1203))
            entItem.MFactr1203 = CDec(_dbEngine.GetFieldValue_Double(_MFactr1203))
            entItem.MPer1203 = CDec(_dbEngine.GetFieldValue_Double(_MPer1203))
            entItem.MExces1203 = _dbEngine.GetFieldValue_String(_MExces1203)
            entItem.MCkPay1203 = _dbEngine.GetFieldValue_String(_MCkPay1203)
            entItem.MAddrs1203 = _dbEngine.GetFieldValue_String(_MAddrs1203)
            entItem.MSlrCg1203 = _dbEngine.GetFieldValue_String(_MSlrCg1203)
            entItem.MExemp1203 = CDec(_dbEngine.GetFieldValue_Double(_MExemp1203))
            entItem.MUDs1203 = _dbEngine.GetFieldValue_String(_MUDs1203)
            entItem.MUDc1203 = CDec(_dbEngine.GetFieldValue_Double(_MUDc1203))
            entItem.DDesc1204 = _dbEngine.GetFieldValue_String(_DDesc1204)
            entItem.DBased1204 = _dbEngine.GetFieldValue_String(_DBased1204)
            entItem.DAssum1204 = _dbEngine.GetFieldValue_String(_DAssum1204)
            entItem.DRound1204 = CDec(_dbEngine.GetFieldValue_Double(_DRound1204))
            entItem.DFactr1204 = CDec(_dbEngine.GetFieldValue_Double(_DFactr1204))
            entItem.DPer1204 = CDec(_dbEngine.GetFieldValue_Double(_DPer1204))
            entItem.DCkPay1204 = _dbEngine.GetFieldValue_String(_DCkPay1204)
            entItem.DAddrs1204 = _dbEngine.GetFieldValue_String(_DAddrs1204)
            entItem.DSlrCg1204 = _dbEngine.GetFieldValue_String(_DSlrCg1204)
            entItem.DExemp1204 = CDec(_dbEngine.GetFieldValue_Double(_DExemp1204))
            entItem.DUDs1204 = _dbEngine.GetFieldValue_String(_DUDs1204)
            entItem.DUDc1204 = CDec(_dbEngine.GetFieldValue_Double(_DUDc1204))
            ' Sub-group 1 is read as its three text columns, then six rows of five doubles.
            ' Sub-groups 2 to 4 repeat the pattern. A suffix that names an existing but different
            ' property would move a value into another row without any error here.
            entItem.Desc1204_1 = _dbEngine.GetFieldValue_String(_Desc1204_1)
            entItem.Base1204_1 = _dbEngine.GetFieldValue_String(_Base1204_1)
            entItem.Assu1204_1 = _dbEngine.GetFieldValue_String(_Assu1204_1)
            entItem.Frm1204_01 = CDec(_dbEngine.GetFieldValue_Double(_Frm1204_01))
            entItem.To1204_01 = CDec(_dbEngine.GetFieldValue_Double(_To1204_01))
            entItem.Rnd1204_01 = CDec(_dbEngine.GetFieldValue_Double(_Rnd1204_01))
            entItem.Ftr1204_01 = CDec(_dbEngine.GetFieldValue_Double(_Ftr1204_01))
            entItem.Per1204_01 = CDec(_dbEngine.GetFieldValue_Double(_Per1204_01))
            entItem.Frm1204_11 = CDec(_dbEngine.GetFieldValue_Double(_Frm1204_11))
            entItem.To1204_11 = CDec(_dbEngine.GetFieldValue_Double(_To1204_11))
            entItem.Rnd1204_11 = CDec(_dbEngine.GetFieldValue_Double(_Rnd1204_11))
            entItem.Ftr1204_11 = CDec(_dbEngine.GetFieldValue_Double(_Ftr1204_11))
            entItem.Per1204_11 = CDec(_dbEngine.GetFieldValue_Double(_Per1204_11))
            entItem.Frm1204_21 = CDec(_dbEngine.GetFieldValue_Double(_Frm1204_21))
            entItem.To1204_21 = CDec(_dbEngine.GetFieldValue_Double(_To1204_21))
            entItem.Rnd1204_21 = CDec(_dbEngine.GetFieldValue_Double(_Rnd1204_21))
            entItem.Ftr1204_21 = CDec(_dbEngine.GetFieldValue_Double(_Ftr1204_21))
            entItem.Per1204_21 = CDec(_dbEngine.GetFieldValue_Double(_Per1204_21))
            entItem.Frm1204_31 = CDec(_dbEngine.GetFieldValue_Double(_Frm1204_31))
            entItem.To1204_31 = CDec(_dbEngine.GetFieldValue_Double(_To1204_31))
            entItem.Rnd1204_31 = CDec(_dbEngine.GetFieldValue_Double(_Rnd1204_31))
            entItem.Ftr1204_31 = CDec(_dbEngine.GetFieldValue_Double(_Ftr1204_31))
            entItem.Per1204_31 = CDec(_dbEngine.GetFieldValue_Double(_Per1204_31))
            entItem.Frm1204_41 = CDec(_dbEngine.GetFieldValue_Double(_Frm1204_41))
            entItem.To1204_41 = CDec(_dbEngine.GetFieldValue_Double(_To1204_41))
            entItem.Rnd1204_41 = CDec(_dbEngine.GetFieldValue_Double(_Rnd1204_41))
            entItem.Ftr1204_41 = CDec(_dbEngine.GetFieldValue_Double(_Ftr1204_41))
            entItem.Per1204_41 = CDec(_dbEngine.GetFieldValue_Double(_Per1204_41))
            entItem.Frm1204_51 = CDec(_dbEngine.GetFieldValue_Double(_Frm1204_51))
            entItem.To1204_51 = CDec(_dbEngine.GetFieldValue_Double(_To1204_51))
            entItem.Rnd1204_51 = CDec(_dbEngine.GetFieldValue_Double(_Rnd1204_51))
            entItem.Ftr1204_51 = CDec(_dbEngine.GetFieldValue_Double(_Ftr1204_51))
            entItem.Per1204_51 = CDec(_dbEngine.GetFieldValue_Double(_Per1204_51))
            entItem.Desc1204_2 = _dbEngine.GetFieldValue_String(_Desc1204_2)
            entItem.Base1204_2 = _dbEngine.GetFieldValue_String(_Base1204_2)
            entItem.Assu1204_2 = _dbEngine.GetFieldValue_String(_Assu1204_2)
            entItem.Frm1204_02 = CDec(_dbEngine.GetFieldValue_Double(_Frm1204_02))
            entItem.To1204_02 = CDec(_dbEngine.GetFieldValue_Double(_To1204_02))
            entItem.Rnd1204_02 = CDec(_dbEngine.GetFieldValue_Double(_Rnd1204_02))
            entItem.Ftr1204_02 = CDec(_dbEngine.GetFieldValue_Double(_Ftr1204_02))
            entItem.Per1204_02 = CDec(_dbEngine.GetFieldValue_Double(_Per1204_02))
            entItem.Frm1204_12 = CDec(_dbEngine.GetFieldValue_Double(_Frm1204_12))
            entItem.To1204_12 = CDec(_dbEngine.GetFieldValue_Double(_To1204_12))
            entItem.Rnd1204_12 = CDec(_dbEngine.GetFieldValue_Double(_Rnd1204_12))
            entItem.Ftr1204_12 = CDec(_dbEngine.GetFieldValue_Double(_Ftr1204_12))
            entItem.Per1204_12 = CDec(_dbEngine.GetFieldValue_Double(_Per1204_12))
            entItem.Frm1204_22 = CDec(_dbEngine.GetFieldValue_Double(_Frm1204_22))
            entItem.To1204_22 = CDec(_dbEngine.GetFieldValue_Double(_To1204_22))
            entItem.Rnd1204_22 = CDec(_dbEngine.GetFieldValue_Double(_Rnd1204_22))
            entItem.Ftr1204_22 = CDec(_dbEngine.GetFieldValue_Double(_Ftr1204_22))
            entItem.Per1204_22 = CDec(_dbEngine.GetFieldValue_Double(_Per1204_22))
            entItem.Frm1204_32 = CDec(_dbEngine.GetFieldValue_Double(_Frm1204_32))
            entItem.To1204_32 = CDec(_dbEngine.GetFieldValue_Double(_To1204_32))
            entItem.Rnd1204_32 = CDec(_dbEngine.GetFieldValue_Double(_Rnd1204_32))
            entItem.Ftr1204_32 = CDec(_dbEngine.GetFieldValue_Double(_Ftr1204_32))
            entItem.Per1204_32 = CDec(_dbEngine.GetFieldValue_Double(_Per1204_32))
            entItem.Frm1204_42 = CDec(_dbEngine.GetFieldValue_Double(_Frm1204_42))
            entItem.To1204_42 = CDec(_dbEngine.GetFieldValue_Double(_To1204_42))
            entItem.Rnd1204_42 = CDec(_dbEngine.GetFieldValue_Double(_Rnd1204_42))
            entItem.Ftr1204_42 = CDec(_dbEngine.GetFieldValue_Double(_Ftr1204_42))
            entItem.Per1204_42 = CDec(_dbEngine.GetFieldValue_Double(_Per1204_42))
            entItem.Frm1204_52 = CDec(_dbEngine.GetFieldValue_Double(_Frm1204_52))
            entItem.To1204_52 = CDec(_dbEngine.GetFieldValue_Double(_To1204_52))
            entItem.Rnd1204_52 = CDec(_dbEngine.GetFieldValue_Double(_Rnd1204_52))
            entItem.Ftr1204_52 = CDec(_dbEngine.GetFieldValue_Double(_Ftr1204_52))
            entItem.Per1204_52 = CDec(_dbEngine.GetFieldValue_Double(_Per1204_52))
            entItem.Desc1204_3 = _dbEngine.GetFieldValue_String(_Desc1204_3)
            entItem.Base1204_3 = _dbEngine.GetFieldValue_String(_Base1204_3)
            entItem.Assu1204_3 = _dbEngine.GetFieldValue_String(_Assu1204_3)
            entItem.Frm1204_03 = CDec(_dbEngine.GetFieldValue_Double(_Frm1204_03))
            entItem.To1204_03 = CDec(_dbEngine.GetFieldValue_Double(_To1204_03))
            entItem.Rnd1204_03 = CDec(_dbEngine.GetFieldValue_Double(_Rnd1204_03))
            entItem.Ftr1204_03 = CDec(_dbEngine.GetFieldValue_Double(_Ftr1204_03))
            entItem.Per1204_03 = CDec(_dbEngine.GetFieldValue_Double(_Per1204_03))
            entItem.Frm1204_13 = CDec(_dbEngine.GetFieldValue_Double(_Frm1204_13))
            entItem.To1204_13 = CDec(_dbEngine.GetFieldValue_Double(_To1204_13))
            entItem.Rnd1204_13 = CDec(_dbEngine.GetFieldValue_Double(_Rnd1204_13))
            entItem.Ftr1204_13 = CDec(_dbEngine.GetFieldValue_Double(_Ftr1204_13))
            entItem.Per1204_13 = CDec(_dbEngine.GetFieldValue_Double(_Per1204_13))
            entItem.Frm1204_23 = CDec(_dbEngine.GetFieldValue_Double(_Frm1204_23))
            entItem.To1204_23 = CDec(_dbEngine.GetFieldValue_Double(_To1204_23))
            entItem.Rnd1204_23 = CDec(_dbEngine.GetFieldValue_Double(_Rnd1204_23))
            entItem.Ftr1204_23 = CDec(_dbEngine.GetFieldValue_Double(_Ftr1204_23))
            entItem.Per1204_23 = CDec(_dbEngine.GetFieldValue_Double(_Per1204_23))
            entItem.Frm1204_33 = CDec(_dbEngine.GetFieldValue_Double(_Frm1204_33))
            entItem.To1204_33 = CDec(_dbEngine.GetFieldValue_Double(_To1204_33))
            entItem.Rnd1204_33 = CDec(_dbEngine.GetFieldValue_Double(_Rnd1204_33))
            entItem.Ftr1204_33 = CDec(_dbEngine.GetFieldValue_Double(_Ftr1204_33))
            entItem.Per1204_33 = CDec(_dbEngine.GetFieldValue_Double(_Per1204_33))
            entItem.Frm1204_43 = CDec(_dbEngine.GetFieldValue_Double(_Frm1204_43))
            entItem.To1204_43 = CDec(_dbEngine.GetFieldValue_Double(_To1204_43))
            entItem.Rnd1204_43 = CDec(_dbEngine.GetFieldValue_Double(_Rnd1204_43))
            entItem.Ftr1204_43 = CDec(_dbEngine.GetFieldValue_Double(_Ftr1204_43))
            entItem.Per1204_43 = CDec(_dbEngine.GetFieldValue_Double(_Per1204_43))
            entItem.Frm1204_53 = CDec(_dbEngine.GetFieldValue_Double(_Frm1204_53))
            entItem.To1204_53 = CDec(_dbEngine.GetFieldValue_Double(_To1204_53))
            entItem.Rnd1204_53 = CDec(_dbEngine.GetFieldValue_Double(_Rnd1204_53))
            entItem.Ftr1204_53 = CDec(_dbEngine.GetFieldValue_Double(_Ftr1204_53))
            entItem.Per1204_53 = CDec(_dbEngine.GetFieldValue_Double(_Per1204_53))
            entItem.Desc1204_4 = _dbEngine.GetFieldValue_String(_Desc1204_4)
            entItem.Base1204_4 = _dbEngine.GetFieldValue_String(_Base1204_4)
            entItem.Assu1204_4 = _dbEngine.GetFieldValue_String(_Assu1204_4)
            entItem.Frm1204_04 = CDec(_dbEngine.GetFieldValue_Double(_Frm1204_04))
            entItem.To1204_04 = CDec(_dbEngine.GetFieldValue_Double(_To1204_04))
            entItem.Rnd1204_04 = CDec(_dbEngine.GetFieldValue_Double(_Rnd1204_04))
            entItem.Ftr1204_04 = CDec(_dbEngine.GetFieldValue_Double(_Ftr1204_04))
            entItem.Per1204_04 = CDec(_dbEngine.GetFieldValue_Double(_Per1204_04))
            entItem.Frm1204_14 = CDec(_dbEngine.GetFieldValue_Double(_Frm1204_14))
            entItem.To1204_14 = CDec(_dbEngine.GetFieldValue_Double(_To1204_14))
            entItem.Rnd1204_14 = CDec(_dbEngine.GetFieldValue_Double(_Rnd1204_14))
            entItem.Ftr1204_14 = CDec(_dbEngine.GetFieldValue_Double(_Ftr1204_14))
            entItem.Per1204_14 = CDec(_dbEngine.GetFieldValue_Double(_Per1204_14))
            entItem.Frm1204_24 = CDec(_dbEngine.GetFieldValue_Double(_Frm1204_24))
            entItem.To1204_24 = CDec(_dbEngine.GetFieldValue_Double(_To1204_24))
            entItem.Rnd1204_24 = CDec(_dbEngine.GetFieldValue_Double(_Rnd1204_24))
            entItem.Ftr1204_24 = CDec(_dbEngine.GetFieldValue_Double(_Ftr1204_24))
            entItem.Per1204_24 = CDec(_dbEngine.GetFieldValue_Double(_Per1204_24))
            entItem.Frm1204_34 = CDec(_dbEngine.GetFieldValue_Double(_Frm1204_34))
            entItem.To1204_34 = CDec(_dbEngine.GetFieldValue_Double(_To1204_34))
            entItem.Rnd1204_34 = CDec(_dbEngine.GetFieldValue_Double(_Rnd1204_34))
            entItem.Ftr1204_34 = CDec(_dbEngine.GetFieldValue_Double(_Ftr1204_34))
            entItem.Per1204_34 = CDec(_dbEngine.GetFieldValue_Double(_Per1204_34))
            entItem.Frm1204_44 = CDec(_dbEngine.GetFieldValue_Double(_Frm1204_44))
            entItem.To1204_44 = CDec(_dbEngine.GetFieldValue_Double(_To1204_44))
            entItem.Rnd1204_44 = CDec(_dbEngine.GetFieldValue_Double(_Rnd1204_44))
            entItem.Ftr1204_44 = CDec(_dbEngine.GetFieldValue_Double(_Ftr1204_44))
            entItem.Per1204_44 = CDec(_dbEngine.GetFieldValue_Double(_Per1204_44))
            entItem.Frm1204_54 = CDec(_dbEngine.GetFieldValue_Double(_Frm1204_54))
            entItem.To1204_54 = CDec(_dbEngine.GetFieldValue_Double(_To1204_54))
            entItem.Rnd1204_54 = CDec(_dbEngine.GetFieldValue_Double(_Rnd1204_54))
            entItem.Ftr1204_54 = CDec(_dbEngine.GetFieldValue_Double(_Ftr1204_54))
            entItem.Per1204_54 = CDec(_dbEngine.GetFieldValue_Double(_Per1204_54))
            ' The 1205 group is read last among the numbered groups. Its D set has the same shape
            ' as the 1204 one, with no sub-groups after it.
            entItem.DDesc1205 = _dbEngine.GetFieldValue_String(_DDesc1205)
            entItem.DBased1205 = _dbEngine.GetFieldValue_String(_DBased1205)
            entItem.DAssum1205 = _dbEngine.GetFieldValue_String(_DAssum1205)
            entItem.DRound1205 = CDec(_dbEngine.GetFieldValue_Double(_DRound1205))
            entItem.DFactr1205 = CDec(_dbEngine.GetFieldValue_Double(_DFactr1205))
            entItem.DPer1205 = CDec(_dbEngine.GetFieldValue_Double(_DPer1205))
            entItem.DCkPay1205 = _dbEngine.GetFieldValue_String(_DCkPay1205)
            entItem.DAddrs1205 = _dbEngine.GetFieldValue_String(_DAddrs1205)
            entItem.DSlrCg1205 = _dbEngine.GetFieldValue_String(_DSlrCg1205)
            entItem.DExemp1205 = CDec(_dbEngine.GetFieldValue_Double(_DExemp1205))
            entItem.DUDs1205 = _dbEngine.GetFieldValue_String(_DUDs1205)
            entItem.DUDc1205 = CDec(_dbEngine.GetFieldValue_Double(_DUDc1205))
            ' If(..., 1, 0) maps True to 1 and False to 0. USEINSTRMT below gets -1 for True from
            ' its conversion. Code that tests either field is only consistent across both if it
            ' compares with 0.
            entItem.ClerkPayee = If(_dbEngine.GetFieldValue_Boolean(_ClerkPayee), 1, 0)
            ' Converting a Visual Basic Boolean to Integer gives -1 for True and 0 for False.
            ' Set_Field_Values writes this Integer back as it stands.
            entItem.USEINSTRMT = CType(_dbEngine.GetFieldValue_Boolean(_USEINSTRMT), Integer)

        Catch ex As Exception

            ' As in the short overload, any read failure is shown and not rethrown. Fields read
            ' before the failure keep record values, and later fields keep the defaults. The
            ' caller always gets an object back.
            MsgBox(If(ex.InnerException, ex).ToString)

        End Try

        ' MsgBox in the Catch is modal, so a read failure waits for the user before this return
        ' runs. Inside the GetRecord walk, that means one pause for each record whose read fails.
        Return entItem

    End Function

    ''' <summary>
    ''' Writes every entity field to the current record buffer. It must run only between
    ''' AddRecordStart and AddRecordFinish, or while the record is locked. The same trailing 0 is
    ''' passed on every call.
    ''' </summary>
    Private Sub Set_Field_Values(entItem As StateCounty)

        ' Any exception from SetFieldValue stops the writes at that field. Fields before it have
        ' already been handed to the engine, and fields after it are not written.
        Try

            ' With binds entItem once, so each .Name below reads a property of the object passed
            ' in. A Nothing entItem fails on the first property access. In AddUpdateRecord it
            ' already fails earlier, when the search key is built from it.
            With entItem

                ' Every column, including numeric and Boolean ones, is passed with
                ' Enums.FieldType.Character. Each value is passed as the entity holds it, and any
                ' conversion for the column's storage is left to SetFieldValue.
                _dbEngine.SetFieldValue(_StateAbbr, .StateAbbr, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_CountyName, .CountyName, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_CityName, .CityName, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_CountryID, .CountryID, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_CountyNum, .CountyNum, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DPayee1201, .DPayee1201, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DAddrs1201, .DAddrs1201, Enums.FieldType.Character)
                ' MPageQ1201 and RPageQ1201 below are written from whatever the entity holds. When
                ' the entity came from Get_Field_Values, those values are already CInt results: a
                ' stored 2.5 was read back as 2, so 2 is written.
                _dbEngine.SetFieldValue(_DPageQ1201, .DPageQ1201, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DPage11201, .DPage11201, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DAfter1201, .DAfter1201, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_MPayee1201, .MPayee1201, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_MAddrs1201, .MAddrs1201, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_MPageQ1201, .MPageQ1201, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_MPage11201, .MPage11201, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_MAfter1201, .MAfter1201, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_RPayee1201, .RPayee1201, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_RAddrs1201, .RAddrs1201, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_RPageQ1201, .RPageQ1201, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_RPage11201, .RPage11201, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_RAfter1201, .RAfter1201, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_CityProMo, .CityProMo, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_CntyProMo, .CntyProMo, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_AssmProMo, .AssmProMo, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DBased1202, .DBased1202, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DAssum1202, .DAssum1202, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DRound1202, .DRound1202, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DFactr1202, .DFactr1202, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DPer1202, .DPer1202, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DCkPay1202, .DCkPay1202, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DAddrs1202, .DAddrs1202, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DSlrCg1202, .DSlrCg1202, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DExemp1202, .DExemp1202, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DUDs1202, .DUDs1202, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DUDc1202, .DUDc1202, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_MAssum1202, .MAssum1202, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_MRound1202, .MRound1202, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_MFactr1202, .MFactr1202, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_MPer1202, .MPer1202, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_MCkPay1202, .MCkPay1202, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_MAddrs1202, .MAddrs1202, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_MSlrCg1202, .MSlrCg1202, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_MExemp1202, .MExemp1202, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_MUDs1202, .MUDs1202, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_MUDc1202, .MUDc1202, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DBased1203, .DBased1203, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DAssum1203, .DAssum1203, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DRound1203, .DRound1203, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DFactr1203, .DFactr1203, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DPer1203, .DPer1203, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DCkPay1203, .DCkPay1203, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DAddrs1203, .DAddrs1203, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DSlrCg1203, .DSlrCg1203, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DExemp1203, .DExemp1203, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DUDs1203, .DUDs1203, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DUDc1203, .DUDc1203, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_MAssum1203, .MAssum1203, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_MRound1203, .MRound1203, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_MFactr1203, .MFactr1203, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_MPer1203, .MPer1203, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_MExces1203, .MExces1203, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_MCkPay1203, .MCkPay1203, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_MAddrs1203, .MAddrs1203, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_MSlrCg1203, .MSlrCg1203, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_MExemp1203, .MExemp1203, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_MUDs1203, .MUDs1203, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_MUDc1203, .MUDc1203, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DDesc1204, .DDesc1204, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DBased1204, .DBased1204, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DAssum1204, .DAssum1204, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DRound1204, .DRound1204, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DFactr1204, .DFactr1204, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DPer1204, .DPer1204, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DCkPay1204, .DCkPay1204, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DAddrs1204, .DAddrs1204, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DSlrCg1204, .DSlrCg1204, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DExemp1204, .DExemp1204, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DUDs1204, .DUDs1204, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DUDc1204, .DUDc1204, Enums.FieldType.Character)
                ' Each sub-group pointer and its property share the same suffix. Each pair below
                ' must name that suffix on both sides of the comma, or a value lands in another
                ' row's column.
                _dbEngine.SetFieldValue(_Desc1204_1, .Desc1204_1, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Base1204_1, .Base1204_1, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Assu1204_1, .Assu1204_1, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_01, .Frm1204_01, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_01, .To1204_01, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_01, .Rnd1204_01, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_01, .Ftr1204_01, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_01, .Per1204_01, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_11, .Frm1204_11, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_11, .To1204_11, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_11, .Rnd1204_11, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_11, .Ftr1204_11, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_11, .Per1204_11, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_21, .Frm1204_21, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_21, .To1204_21, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_21, .Rnd1204_21, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_21, .Ftr1204_21, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_21, .Per1204_21, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_31, .Frm1204_31, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_31, .To1204_31, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_31, .Rnd1204_31, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_31, .Ftr1204_31, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_31, .Per1204_31, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_41, .Frm1204_41, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_41, .To1204_41, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_41, .Rnd1204_41, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_41, .Ftr1204_41, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_41, .Per1204_41, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_51, .Frm1204_51, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_51, .To1204_51, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_51, .Rnd1204_51, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_51, .Ftr1204_51, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_51, .Per1204_51, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Desc1204_2, .Desc1204_2, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Base1204_2, .Base1204_2, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Assu1204_2, .Assu1204_2, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_02, .Frm1204_02, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_02, .To1204_02, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_02, .Rnd1204_02, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_02, .Ftr1204_02, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_02, .Per1204_02, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_12, .Frm1204_12, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_12, .To1204_12, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_12, .Rnd1204_12, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_12, .Ftr1204_12, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_12, .Per1204_12, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_22, .Frm1204_22, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_22, .To1204_22, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_22, .Rnd1204_22, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_22, .Ftr1204_22, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_22, .Per1204_22, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_32, .Frm1204_32, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_32, .To1204_32, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_32, .Rnd1204_32, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_32, .Ftr1204_32, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_32, .Per1204_32, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_42, .Frm1204_42, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_42, .To1204_42, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_42, .Rnd1204_42, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_42, .Ftr1204_42, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_42, .Per1204_42, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_52, .Frm1204_52, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_52, .To1204_52, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_52, .Rnd1204_52, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_52, .Ftr1204_52, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_52, .Per1204_52, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Desc1204_3, .Desc1204_3, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Base1204_3, .Base1204_3, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Assu1204_3, .Assu1204_3, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_03, .Frm1204_03, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_03, .To1204_03, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_03, .Rnd1204_03, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_03, .Ftr1204_03, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_03, .Per1204_03, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_13, .Frm1204_13, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_13, .To1204_13, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_13, .Rnd1204_13, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_13, .Ftr1204_13, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_13, .Per1204_13, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_23, .Frm1204_23, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_23, .To1204_23, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_23, .Rnd1204_23, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_23, .Ftr1204_23, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_23, .Per1204_23, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_33, .Frm1204_33, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_33, .To1204_33, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_33, .Rnd1204_33, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_33, .Ftr1204_33, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_33, .Per1204_33, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_43, .Frm1204_43, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_43, .To1204_43, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_43, .Rnd1204_43, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_43, .Ftr1204_43, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_43, .Per1204_43, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_53, .Frm1204_53, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_53, .To1204_53, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_53, .Rnd1204_53, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_53, .Ftr1204_53, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_53, .Per1204_53, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Desc1204_4, .Desc1204_4, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Base1204_4, .Base1204_4, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Assu1204_4, .Assu1204_4, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_04, .Frm1204_04, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_04, .To1204_04, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_04, .Rnd1204_04, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_04, .Ftr1204_04, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_04, .Per1204_04, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_14, .Frm1204_14, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_14, .To1204_14, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_14, .Rnd1204_14, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_14, .Ftr1204_14, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_14, .Per1204_14, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_24, .Frm1204_24, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_24, .To1204_24, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_24, .Rnd1204_24, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_24, .Ftr1204_24, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_24, .Per1204_24, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_34, .Frm1204_34, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_34, .To1204_34, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_34, .Rnd1204_34, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_34, .Ftr1204_34, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_34, .Per1204_34, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_44, .Frm1204_44, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_44, .To1204_44, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_44, .Rnd1204_44, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_44, .Ftr1204_44, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_44, .Per1204_44, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_54, .Frm1204_54, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_54, .To1204_54, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_54, .Rnd1204_54, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_54, .Ftr1204_54, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_54, .Per1204_54, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DDesc1205, .DDesc1205, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DBased1205, .DBased1205, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DAssum1205, .DAssum1205, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DRound1205, .DRound1205, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DFactr1205, .DFactr1205, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DPer1205, .DPer1205, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DCkPay1205, .DCkPay1205, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DAddrs1205, .DAddrs1205, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DSlrCg1205, .DSlrCg1205, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DExemp1205, .DExemp1205, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DUDs1205, .DUDs1205, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_DUDc1205, .DUDc1205, Enums.FieldType.Character)
                ' ClerkPayee goes back as the 1 or 0 made on read, and USEINSTRMT as -1 or 0. An
                ' entity built by the caller may hold any Integer in either property, and this
                ' code passes it on as it stands.
                _dbEngine.SetFieldValue(_ClerkPayee, .ClerkPayee, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_USEINSTRMT, .USEINSTRMT, Enums.FieldType.Character)

            End With

        Catch ex As Exception
            ' The exception is rethrown to AddUpdateRecord. AddRecordFinish or UnlockTheRecord is
            ' then not reached, and control passes to that method's own rethrow and its Finally
            ' close.
            Throw
        End Try

    End Sub


    ''' <summary>
    ''' Lists every record in StateData tag order. The list is empty when the table has no records
    ''' or cannot be opened. Exceptions are rethrown after the table is closed.
    ''' </summary>
    Public Function GetRecord(GetOnlyStateCountyCity As Boolean) As List(Of StateCounty)

        ' The list is created before the open, so the same object can be returned empty when
        ' OpenDatabase reports failure.
        Dim APContacts As New List(Of StateCounty)

        Try

            ' A True result means every field pointer was resolved against this handle, which the
            ' reads in the loop depend on. False skips straight to the Finally.
            If OpenDatabase() = True Then

                ' The tag sets the order that TopDatabase and SkipDatabase walk in. It also sets
                ' the key layout that FindDatabase matches in the other methods, so it must be
                ' selected before either.
                _dbEngine.SelectTag(_stateCounties, "StateData")
                ' _retCode is shared with the other methods, so the value set here replaces
                ' whatever the previous call left. The walk starts from TopDatabase's code, not
                ' from the field's 0 initializer.
                _retCode = _dbEngine.TopDatabase(_stateCounties)

                ' TopDatabase on an empty table returns nonzero, so the loop body never runs. Any
                ' nonzero code, including reaching the end, stops the walk.
                Do Until _retCode <> DbRoutines.RetCode.Success
                    ' Each pass assigns a fresh object from Get_Field_Values, so entries in the
                    ' list never share one StateCounty instance.
                    Dim entItem As StateCounty
                    ' True selects the overload that reads only the three names, keeping the list
                    ' cheap to build. False reads the whole record.
                    If GetOnlyStateCountyCity = True Then
                        entItem = Get_Field_Values(GetOnlyStateCountyCity)
                    Else
                        ' The full read converts every double column with CDec. A single
                        ' out-of-range value shows a message box and adds a partly filled item,
                        ' and the walk continues rather than stopping the list.
                        entItem = Get_Field_Values()
                    End If


                    If Not entItem Is Nothing Then
                        ' Items are appended in the order the walk visits records, so the list
                        ' follows StateData order.
                        APContacts.Add(entItem)
                    End If


                    ' Advances one record in tag order. Past the last record the code is nonzero
                    ' and the loop ends.
                    _retCode = _dbEngine.SkipDatabase(_stateCounties, 1S)
                Loop

            End If

        Catch ex As Exception

            ' An exception from the tag selection, the walk or the pointer lookups leaves through
            ' here after the Finally has closed the table. The partly built list is dropped,
            ' because the Return below is not reached.
            Throw

        Finally

            ' A failed open has already reset the handle to 0 and closed the engine's databases,
            ' so there is nothing more to close.
            If _stateCounties <> 0 Then CloseDatabase()

        End Try

        ' This line is reached when the walk ends and when the open fails. The list holds one
        ' entry per record visited, or none.
        Return APContacts

    End Function


    ''' <summary>
    ''' Returns the first record whose key matches state, county and city. If nothing matches, or
    ''' the table cannot be opened, the caller gets the New StateCounty created below, not the
    ''' Initialize_Field_Values defaults. No exception is raised in either case.
    ''' </summary>
    Public Function GetRecord(ByVal StateAbbr As String, ByVal CountyName As String, ByVal CityName As String) As StateCounty

        ' On a miss, this object is what comes back, so the result is never Nothing. A caller must
        ' inspect its fields to tell a miss from a match.
        Dim entItem As New StateCounty

        Try

            ' A False open leaves entItem as created above and skips to the Finally. A failed open
            ' therefore looks the same to the caller as a search that matched nothing.
            If OpenDatabase() = True Then

                _dbEngine.SelectTag(_stateCounties, "StateData")

                ' The key is the three padded values joined in state, county, city order. Each
                ' part is padded through its own field pointer. Changing the order, or dropping a
                ' part, changes which records the search matches.
                Dim searchString As String = _dbEngine.PadSearch(_StateAbbr, StateAbbr) &
                                             _dbEngine.PadSearch(_CountyName, CountyName) &
                                             _dbEngine.PadSearch(_CityName, CityName)

                ' Only a result of 0 counts as a match. Any other code leaves entItem as created
                ' above.
                _retCode = _dbEngine.FindDatabase(_stateCounties, searchString)

                ' Only the first match is read. Other records with the same key are not returned.
                If _retCode = DbRoutines.RetCode.Success Then

                    ' Get_Field_Values returns a new object built from the defaults. A matched
                    ' record therefore comes back with empty strings and zeros wherever a read
                    ' failed, not with the New StateCounty values.
                    entItem = Get_Field_Values()

                End If

                ' The entity to return was fixed above. This step only sets _retCode again before
                ' the table is closed.
                _retCode = _dbEngine.FindDatabaseNext(_stateCounties, searchString)

            End If

        Catch ex As Exception

            ' The exception is rethrown unchanged after the Finally has closed the table, so the
            ' caller receives no entity in that case.
            Throw

        Finally

            If _stateCounties <> 0 Then CloseDatabase()

        End Try


        Return entItem

    End Function


    ''' <summary>
    ''' The key leaves out the city. The record returned is the first one FindDatabase matches on
    ''' state and county alone, whatever city it holds.
    ''' </summary>
    Public Function GetRecord(ByVal StateAbbr As String, ByVal CountyName As String) As StateCounty

        ' As with the three-name lookup, a miss or a failed open returns this object rather than
        ' Nothing.
        Dim entItem As New StateCounty

        Try

            If OpenDatabase() = True Then

                ' The same tag is selected as in the three-name search. A two-part key can only
                ' match the front of its keys, so this lookup depends on state and county being
                ' the leading parts.
                _dbEngine.SelectTag(_stateCounties, "StateData")

                ' Two-part key in state, county order, matching the leading part of the three-part
                ' key used elsewhere.
                Dim searchString As String = _dbEngine.PadSearch(_StateAbbr, StateAbbr) &
                                             _dbEngine.PadSearch(_CountyName, CountyName)

                ' Every record that shares the state and county matches, whatever its city. Which
                ' one comes first is decided by the StateData tag order.
                _retCode = _dbEngine.FindDatabase(_stateCounties, searchString)

                If _retCode = DbRoutines.RetCode.Success Then

                    entItem = Get_Field_Values()

                End If

                ' As in the three-name lookup, this step only sets _retCode before the close.
                _retCode = _dbEngine.FindDatabaseNext(_stateCounties, searchString)

            End If

        Catch ex As Exception

            Throw

        Finally

            If _stateCounties <> 0 Then CloseDatabase()

        End Try

        Return entItem

    End Function

    ''' <summary>
    ''' Removes every record matching all three names. It returns True when the table opened and
    ''' no matching record is left, even if nothing matched; False when the table could not be
    ''' opened or a delete failed.
    ''' </summary>
    Public Function DeleteRecord(ByVal StateAbbr As String, ByVal CountyName As String, ByVal CityName As String) As Boolean

        ' It starts False, so a failed open, which skips the whole block, returns False.
        Dim returnValue As Boolean = False

        Try

            If OpenDatabase() = True Then

                ' The tag is selected before the key is searched, as in every other keyed method,
                ' so the delete matches the same key layout that AddUpdateRecord saves under.
                _dbEngine.SelectTag(_stateCounties, "StateData")

                ' The key is built from the arguments with the same three-part layout
                ' AddUpdateRecord uses. A record saved there under these names is the one this
                ' search finds.
                Dim searchString As String = _dbEngine.PadSearch(_StateAbbr, StateAbbr) &
                                             _dbEngine.PadSearch(_CountyName, CountyName) &
                                             _dbEngine.PadSearch(_CityName, CityName)

                ' For example, with two matching records this find returns 0. The loop deletes one
                ' and searches again (0), deletes the second and searches again (nonzero), and the
                ' method returns True. With no match, this find is nonzero, the loop is skipped,
                ' and True is still returned.
                _retCode = _dbEngine.FindDatabase(_stateCounties, searchString)

                ' The search starts again from the top after each delete instead of stepping
                ' forward. Every record sharing the key is therefore removed, and the loop ends at
                ' the first search that finds none or at a delete that fails.
                Do Until _retCode <> DbRoutines.RetCode.Success

                    ' When a delete reports failure, Exit Do leaves _retCode at the 0 from the
                    ' last successful find. That is what makes the result below False.
                    If Not _dbEngine.DeleteRecord(_stateCounties) Then Exit Do

                    _retCode = _dbEngine.FindDatabase(_stateCounties, searchString)

                Loop
                ' True means the last search found nothing. False means the loop was left through
                ' Exit Do.
                returnValue = (_retCode <> DbRoutines.RetCode.Success)

            End If

        Catch ex As Exception

            ' Records deleted before an exception are not restored by this method. The Finally
            ' still closes the table.
            Throw

        Finally

            If _stateCounties <> 0 Then CloseDatabase()

        End Try

        Return returnValue

    End Function


    ''' <summary>
    ''' Adds a record when no record has the same state, county and city, and otherwise overwrites
    ''' the one found. The return is True only when AddRecordFinish or UnlockTheRecord returns 0.
    ''' </summary>
    Public Function AddUpdateRecord(ByVal entItem As StateCounty, ByRef RecordAdded As Boolean) As Boolean

        ' False covers a failed open, a failed AddRecordStart or AddRecordFinish, a failed lock
        ' and a failed unlock.
        Dim returnValue As Boolean = False

        Try

            ' When the open fails, RecordAdded is not touched and the caller's value stands.
            If OpenDatabase() = True Then

                _dbEngine.SelectTag(_stateCounties, "StateData")

                ' Same three-part key as the lookups and DeleteRecord. A record saved here is
                ' found by GetRecord with the same three names.
                Dim searchString As String = _dbEngine.PadSearch(_StateAbbr, entItem.StateAbbr) &
                                             _dbEngine.PadSearch(_CountyName, entItem.CountyName) &
                                             _dbEngine.PadSearch(_CityName, entItem.CityName)

                ' This search alone decides between adding and updating. Nothing else about the
                ' found record is compared with entItem.
                _retCode = _dbEngine.FindDatabase(_stateCounties, searchString)

                ' Nonzero means no record has this key, so a new one is added. Zero leaves the
                ' engine on the match, which is updated in place.
                If _retCode <> DbRoutines.RetCode.Success Then

                    ' Set before AddRecordStart, so it is True even when the add then fails. The
                    ' update path never assigns it, so the caller's prior value stands and the
                    ' caller must start it at False.
                    RecordAdded = True

                    ' If starting the add fails, no fields are written and the method returns
                    ' False.
                    _retCode = _dbEngine.AddRecordStart(_stateCounties)

                    If _retCode = DbRoutines.RetCode.Success Then

                        ' The fields are written into the new record buffer. AddRecordFinish then
                        ' stores it.
                        Set_Field_Values(entItem)

                        _retCode = _dbEngine.AddRecordFinish(_stateCounties)

                        If _retCode = DbRoutines.RetCode.Success Then returnValue = True

                    End If

                Else

                    ' The fields are written only when the lock succeeds. If the record cannot be
                    ' locked, nothing changes and the method returns False.
                    If _dbEngine.LockTheRecord(_stateCounties) = True Then

                        ' Every column is written, the key columns included. The key was built
                        ' from this same entItem, so the record keeps the key it was found by.
                        Set_Field_Values(entItem)

                        ' Unlocking releases the record after the writes, and its result code
                        ' decides the return value.
                        _retCode = _dbEngine.UnlockTheRecord(_stateCounties)

                        If _retCode = DbRoutines.RetCode.Success Then returnValue = True

                    End If

                End If

                ' Searching again repositions on the record by its key after the add or update.
                ' The entity is then read back from it.
                _retCode = _dbEngine.FindDatabase(_stateCounties, searchString)

                ' If the add failed, this search can miss, and entItem then keeps the object the
                ' caller passed in.
                If _retCode = DbRoutines.RetCode.Success Then

                    'get record just edited to confirm save
                    entItem = Get_Field_Values()

                End If

                ' As in GetRecord, this step only sets _retCode before the table is closed.
                _retCode = _dbEngine.FindDatabaseNext(_stateCounties, searchString)

            End If

        Catch ex As Exception

            ' An exception from Set_Field_Values or from an engine call arrives here and is
            ' rethrown after the close. RecordAdded may already have been set to True by then.
            Throw

        Finally

            If _stateCounties <> 0 Then CloseDatabase()

        End Try

        ' The value comes only from the add branch or the update branch. The read-back search
        ' above does not change it.
        Return returnValue

    End Function

    'ACCESS DATABASE
    Private Function OpenDatabase() As Boolean

        ' The file name is appended to _dataPath with nothing in between, so the path must already
        ' end in a separator. For example, "D:\Closing\" gives "D:\Closing\STATE_COUNTIES.DBF",
        ' while "D:\Closing" gives "D:\ClosingSTATE_COUNTIES.DBF". A returned handle of 0 means
        ' the open failed.
        _stateCounties = _dbEngine.OpenDatabase(_dataPath & "STATE_COUNTIES.DBF")
        ' 0 is the only failure value tested. Any nonzero handle is taken as open and used for the
        ' pointer lookups.
        If _stateCounties = 0 Then

            ' When the open fails, an engine this instance made is told to close all of its
            ' databases, not just this table. An engine passed into the constructor is left alone,
            ' so tables opened through it elsewhere stay open.
            If _ownsEngine Then _dbEngine.CloseDatabasesAll()

            ' The handle is already 0 here, so the Finally blocks in the public methods skip
            ' CloseDatabase, and the caller returns its empty or default result.
            Return False

        End If

        ' Pointers are resolved again on every open because they are looked up against the handle
        ' just returned. They must be set before any PadSearch, GetFieldValue or SetFieldValue
        ' call, since all of those take a pointer rather than a field name.
        Set_Field_Pointers()

        ' Reaching here means every pointer lookup returned without an exception.
        Return True

    End Function

    ''' <summary>
    ''' Called only from the Finally blocks of the public methods, after the work is done or an
    ''' exception has been raised. The pointer fields are not cleared here. They keep their values
    ''' until the next open overwrites them.
    ''' </summary>
    Private Sub CloseDatabase()

        ' Closes only this table's handle. Other tables open on the same engine stay open.
        If _stateCounties <> 0 Then _dbEngine.CloseDatabase(_stateCounties)
        ' Setting the handle back to 0 is what the Finally guards test. A second close of the same
        ' handle is therefore skipped, and a failed open leaves nothing to close.
        _stateCounties = 0

    End Sub

End Class
