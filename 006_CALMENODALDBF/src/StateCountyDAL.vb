' Moves rows of STATE_COUNTIES.DBF between the DbRoutines engine and Models.StateCounties records,
' offering a full-table read, two key lookups, a delete and an add-or-update. Each row is
' addressed by a key made of the state, county and city values, each padded by PadSearch, joined
' in that order, and matched through the StateData tag. Column access goes through integer
' pointers that OpenDatabase resolves against each new handle, so the read and write helpers
' depend on an open having just run on the same instance. Initialize_Field_Values supplies the
' default record that both readers fill in. Engine status codes are compared with
' DbRoutines.RetCode.Success throughout to decide each next step.
Imports CALMENO.DAL.EDMX
''' <summary>
''' Data access for STATE_COUNTIES.DBF. Every public method opens the table, positions through the
''' StateData tag, does its work and closes the table again. One instance holds a single handle and
''' one set of field pointers in its fields, so calls on the same instance must not overlap; a
''' second open would replace the handle the first call is still using.
''' </summary>
Public Class StateCountyDAL
    ''' <summary>
    ''' Supplied by the caller through the constructor. This class opens and closes only its own
    ''' table handle through it.
    ''' </summary>
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Handle of the open table, or 0 when closed. The Finally blocks and CloseDatabase rely on 0
    ''' meaning that nothing needs closing.
    ''' </summary>
    Private _stateCounties As Integer = 0
    ''' <summary>
    ''' Assigned only in the constructor and read only by OpenDatabase, where it is placed in front
    ''' of the table file name on every open. Because nothing reassigns it, one instance always
    ''' works on the same file. Working on a table in another folder means creating a new instance
    ''' with a different path.
    ''' </summary>
    Private _dataPath As String = String.Empty

    ''' <summary>
    ''' Last status code from the engine. The code here treats 0 as success or a found row, and any
    ''' other value as a miss, the end of the table or a failed step. The value is overwritten by
    ''' each call and is not returned to callers.
    ''' </summary>
    Private _retCode As Short = 0

    ''' <summary>
    ''' Column pointers for the current handle, one per DBF column. They are 0 until the first open,
    ''' are reassigned by Set_Field_Pointers on every open, and are used only while the table is
    ''' open.
    ''' </summary>
    Private _StateAbbr As Integer = 0
    ''' <summary>
    ''' Together with _StateAbbr above, this pointer and _CityName have two jobs. They locate the
    ''' name columns for reads and writes, and they are passed to PadSearch for each part of the
    ''' key. A key can therefore only be built after Set_Field_Pointers has run for the current
    ''' handle. Before the first open all three still hold 0, which is why key building sits after
    ''' OpenDatabase in every public method.
    ''' </summary>
    Private _CountyName As Integer = 0
    Private _CityName As Integer = 0
    ''' <summary>
    ''' COUNTRYID and COUNTYNUM are read and written as text but play no part in the key. Two rows
    ''' with the same state, county and city but different values here share one key. The three-part
    ''' GetRecord returns only the row FindDatabase reaches first, and DeleteRecord removes both
    ''' rows.
    ''' </summary>
    Private _CountryID As Integer = 0
    Private _CountyNum As Integer = 0
    ''' <summary>
    ''' The 1201 pointers come in three parallel sets with the prefixes D, M and R, each holding the
    ''' same five columns: Payee, Addrs, PageQ, Page1 and After. Adding or removing a column means
    ''' changing this declaration list, Set_Field_Pointers, Initialize_Field_Values,
    ''' Get_Field_Values and Set_Field_Values together. All five list the columns in the same order,
    ''' and a name missed in one of them leaves that column unread, unwritten or pointing at 0.
    ''' </summary>
    Private _DPayee1201 As Integer = 0
    Private _DAddrs1201 As Integer = 0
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
    ''' CITYPROMO, CNTYPROMO and ASSMPROMO form a group of three whose values go through
    ''' GetFieldValue_Integer and are then narrowed to Int16. The surrounding numeric columns are
    ''' read as Double instead. A change to the type of any of these three properties therefore has
    ''' to be matched in Get_Field_Values and in Initialize_Field_Values.
    ''' </summary>
    Private _CityProMo As Integer = 0
    Private _CntyProMo As Integer = 0
    Private _AssmProMo As Integer = 0
    ''' <summary>
    ''' The 1202 pointers form a D set of eleven columns, from DBased1202 to DUDc1202, and an M set
    ''' of ten that has no Based column. In both sets the Based, Assum, CkPay, Addrs, SlrCg and UDs
    ''' columns are handled as text. The Round, Factr, Per, Exemp and UDc columns are read as
    ''' Double.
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
    ''' <summary>
    ''' The 1203 pointers repeat the 1202 layout, with one difference: the M set adds MExces1203,
    ''' which is read and written as text. That gives eleven columns in the D set and eleven in the
    ''' M set.
    ''' </summary>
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
    ''' The 1204 header group has twelve pointers: DDesc1204 followed by the same eleven D columns
    ''' used for 1202 and 1203. It has no M set. The four repeating numbered blocks that follow hold
    ''' the rest of the 1204 columns.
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
    ''' Each of the four blocks ending in _1 to _4 starts with a Desc, a Base and an Assu pointer,
    ''' all text. These are followed by six groups of five numeric pointers named Frm, To, Rnd, Ftr
    ''' and Per. In those names the first digit after the underscore runs from 0 to 5 for the group,
    ''' and the second digit repeats the block number. For example, FRM1204_31 is group 3 of block
    ''' 1, while FRM1204_13 is group 1 of block 3. Each block therefore holds 33 pointers.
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
    ''' <summary>
    ''' The second block has the same 33 pointers as the first: DESC1204_2, BASE1204_2 and
    ''' ASSU1204_2, then FRM1204_02 through PER1204_52, each numeric name ending in 2.
    ''' </summary>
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
    ''' <summary>
    ''' The third block has the same layout again, with every numeric name ending in 3, from
    ''' FRM1204_03 to PER1204_53.
    ''' </summary>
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
    ''' <summary>
    ''' The fourth and last numbered block has numeric names ending in 4, from FRM1204_04 to
    ''' PER1204_54. It is followed directly by the 1205 group.
    ''' </summary>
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
    ''' <summary>
    ''' The 1205 group mirrors the 1204 header: DDesc1205 plus the eleven D columns, with no M set
    ''' and no numbered blocks.
    ''' </summary>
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
    ''' The last two pointers are the only columns read with GetFieldValue_Boolean, and their
    ''' defaults in Initialize_Field_Values are False. They close every column list in this class,
    ''' so appending a column after them keeps the lists easy to compare.
    ''' </summary>
    Private _ClerkPayee As Integer = 0
    Private _USEINSTRMT As Integer = 0


    ''' <summary>
    ''' dataPath is used as a prefix for the file name and must end with a path separator. No file
    ''' is touched until a public method runs.
    ''' </summary>
    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        ' The constructor only stores its arguments and checks neither of them. A Nothing engine
        ' first appears as a NullReferenceException when a public method reaches
        ' _dbEngine.OpenDatabase. No handle has been stored at that point, so the Finally blocks
        ' find 0 and skip the close. A Nothing path is joined by the & operator as an empty
        ' string, which leaves the bare file name.
        _dataPath = dataPath
        _dbEngine = dbEngine

    End Sub

    ''' <summary>
    ''' Builds a record with every string empty, every number 0 and both flags False, so no property
    ''' starts as Nothing. Both readers start from it, and callers can use it to create a blank
    ''' record before filling it for AddUpdateRecord.
    ''' </summary>
    Public Function Initialize_Field_Values() As Models.StateCounties
        ' A new object is built on every call, so records returned by the readers never share
        ' state with one another. Each of the 224 assignments below replaces whatever default the
        ' model's own constructor gives that property.
        Dim record = New Models.StateCounties()


        ' The three name properties set here are the ones every key is built from. A record taken
        ' from this method and saved without filling them makes AddUpdateRecord build its key from
        ' three empty parts, each padded by PadSearch.
        record.STATEABBR = String.Empty
        record.COUNTYNAME = String.Empty
        record.CITYNAME = String.Empty
        record.COUNTRYID = String.Empty
        record.COUNTYNUM = String.Empty
        record.DPAYEE1201 = String.Empty
        record.DADDRS1201 = String.Empty
        record.DPAGEQ1201 = Convert.ToInt16(0)
        record.DPAGE11201 = 0
        record.DAFTER1201 = 0
        record.MPAYEE1201 = String.Empty
        record.MADDRS1201 = String.Empty
        record.MPAGEQ1201 = 0
        record.MPAGE11201 = 0
        record.MAFTER1201 = 0
        record.RPAYEE1201 = String.Empty
        record.RADDRS1201 = String.Empty
        record.RPAGEQ1201 = 0
        record.RPAGE11201 = 0
        record.RAFTER1201 = 0
        record.CITYPROMO = Convert.ToInt16(0)
        record.CNTYPROMO = Convert.ToInt16(0)
        record.ASSMPROMO = Convert.ToInt16(0)
        ' From here on the defaults follow the read types used in Get_Field_Values. Text
        ' properties get String.Empty and numeric properties get 0, so the type of each default
        ' shows how its column is read back.
        record.DBASED1202 = String.Empty
        record.DASSUM1202 = String.Empty
        record.DROUND1202 = 0
        record.DFACTR1202 = 0
        record.DPER1202 = 0
        record.DCKPAY1202 = String.Empty
        record.DADDRS1202 = String.Empty
        record.DSLRCG1202 = String.Empty
        record.DEXEMP1202 = 0
        record.DUDS1202 = String.Empty
        record.DUDC1202 = 0
        record.MASSUM1202 = String.Empty
        record.MROUND1202 = 0
        record.MFACTR1202 = 0
        record.MPER1202 = 0
        record.MCKPAY1202 = String.Empty
        record.MADDRS1202 = String.Empty
        record.MSLRCG1202 = String.Empty
        record.MEXEMP1202 = 0
        record.MUDS1202 = String.Empty
        record.MUDC1202 = 0
        record.DBASED1203 = String.Empty
        record.DASSUM1203 = String.Empty
        record.DROUND1203 = 0
        record.DFACTR1203 = 0
        record.DPER1203 = 0
        record.DCKPAY1203 = String.Empty
        record.DADDRS1203 = String.Empty
        record.DSLRCG1203 = String.Empty
        record.DEXEMP1203 = 0
        record.DUDS1203 = String.Empty
        record.DUDC1203 = 0
        record.MASSUM1203 = String.Empty
        record.MROUND1203 = 0
        record.MFACTR1203 = 0
        record.MPER1203 = 0
        record.MEXCES1203 = String.Empty
        record.MCKPAY1203 = String.Empty
        record.MADDRS1203 = String.Empty
        record.MSLRCG1203 = String.Empty
        record.MEXEMP1203 = 0
        record.MUDS1203 = String.Empty
        record.MUDC1203 = 0
        record.DDESC1204 = String.Empty
        record.DBASED1204 = String.Empty
        record.DASSUM1204 = String.Empty
        record.DROUND1204 = 0
        record.DFACTR1204 = 0
        record.DPER1204 = 0
        record.DCKPAY1204 = String.Empty
        record.DADDRS1204 = String.Empty
        record.DSLRCG1204 = String.Empty
        record.DEXEMP1204 = 0
        record.DUDS1204 = String.Empty
        record.DUDC1204 = 0
        ' Each numbered 1204 block sets its three text properties to empty and then its thirty
        ' numeric properties to 0. The order is group 0 to 5, and within each group Frm, To, Rnd,
        ' Ftr and Per.
        record.DESC1204_1 = String.Empty
        record.BASE1204_1 = String.Empty
        record.ASSU1204_1 = String.Empty
        record.FRM1204_01 = 0
        record.TO1204_01 = 0
        record.RND1204_01 = 0
        record.FTR1204_01 = 0
        record.PER1204_01 = 0
        record.FRM1204_11 = 0
        record.TO1204_11 = 0
        record.RND1204_11 = 0
        record.FTR1204_11 = 0
        record.PER1204_11 = 0
        record.FRM1204_21 = 0
        record.TO1204_21 = 0
        record.RND1204_21 = 0
        record.FTR1204_21 = 0
        record.PER1204_21 = 0
        record.FRM1204_31 = 0
        record.TO1204_31 = 0
        record.RND1204_31 = 0
        record.FTR1204_31 = 0
        record.PER1204_31 = 0
        record.FRM1204_41 = 0
        record.TO1204_41 = 0
        record.RND1204_41 = 0
        record.FTR1204_41 = 0
        record.PER1204_41 = 0
        record.FRM1204_51 = 0
        record.TO1204_51 = 0
        record.RND1204_51 = 0
        record.FTR1204_51 = 0
        record.PER1204_51 = 0
        record.DESC1204_2 = String.Empty
        record.BASE1204_2 = String.Empty
        record.ASSU1204_2 = String.Empty
        record.FRM1204_02 = 0
        record.TO1204_02 = 0
        record.RND1204_02 = 0
        record.FTR1204_02 = 0
        record.PER1204_02 = 0
        record.FRM1204_12 = 0
        record.TO1204_12 = 0
        record.RND1204_12 = 0
        record.FTR1204_12 = 0
        record.PER1204_12 = 0
        record.FRM1204_22 = 0
        record.TO1204_22 = 0
        record.RND1204_22 = 0
        record.FTR1204_22 = 0
        record.PER1204_22 = 0
        record.FRM1204_32 = 0
        record.TO1204_32 = 0
        record.RND1204_32 = 0
        record.FTR1204_32 = 0
        record.PER1204_32 = 0
        record.FRM1204_42 = 0
        record.TO1204_42 = 0
        record.RND1204_42 = 0
        record.FTR1204_42 = 0
        record.PER1204_42 = 0
        record.FRM1204_52 = 0
        record.TO1204_52 = 0
        record.RND1204_52 = 0
        record.FTR1204_52 = 0
        record.PER1204_52 = 0
        record.DESC1204_3 = String.Empty
        record.BASE1204_3 = String.Empty
        record.ASSU1204_3 = String.Empty
        record.FRM1204_03 = 0
        record.TO1204_03 = 0
        record.RND1204_03 = 0
        record.FTR1204_03 = 0
        record.PER1204_03 = 0
        record.FRM1204_13 = 0
        record.TO1204_13 = 0
        record.RND1204_13 = 0
        record.FTR1204_13 = 0
        record.PER1204_13 = 0
        record.FRM1204_23 = 0
        record.TO1204_23 = 0
        record.RND1204_23 = 0
        record.FTR1204_23 = 0
        record.PER1204_23 = 0
        record.FRM1204_33 = 0
        record.TO1204_33 = 0
        record.RND1204_33 = 0
        record.FTR1204_33 = 0
        record.PER1204_33 = 0
        record.FRM1204_43 = 0
        record.TO1204_43 = 0
        record.RND1204_43 = 0
        record.FTR1204_43 = 0
        record.PER1204_43 = 0
        record.FRM1204_53 = 0
        record.TO1204_53 = 0
        record.RND1204_53 = 0
        record.FTR1204_53 = 0
        record.PER1204_53 = 0
        record.DESC1204_4 = String.Empty
        record.BASE1204_4 = String.Empty
        record.ASSU1204_4 = String.Empty
        record.FRM1204_04 = 0
        record.TO1204_04 = 0
        record.RND1204_04 = 0
        record.FTR1204_04 = 0
        record.PER1204_04 = 0
        record.FRM1204_14 = 0
        record.TO1204_14 = 0
        record.RND1204_14 = 0
        record.FTR1204_14 = 0
        record.PER1204_14 = 0
        record.FRM1204_24 = 0
        record.TO1204_24 = 0
        record.RND1204_24 = 0
        record.FTR1204_24 = 0
        record.PER1204_24 = 0
        record.FRM1204_34 = 0
        record.TO1204_34 = 0
        record.RND1204_34 = 0
        record.FTR1204_34 = 0
        record.PER1204_34 = 0
        record.FRM1204_44 = 0
        record.TO1204_44 = 0
        record.RND1204_44 = 0
        record.FTR1204_44 = 0
        record.PER1204_44 = 0
        record.FRM1204_54 = 0
        record.TO1204_54 = 0
        record.RND1204_54 = 0
        record.FTR1204_54 = 0
        record.PER1204_54 = 0
        ' The 1205 defaults use the same text-or-zero pattern as the D columns of 1202 to 1204.
        record.DDESC1205 = String.Empty
        record.DBASED1205 = String.Empty
        record.DASSUM1205 = String.Empty
        record.DROUND1205 = 0
        record.DFACTR1205 = 0
        record.DPER1205 = 0
        record.DCKPAY1205 = String.Empty
        record.DADDRS1205 = String.Empty
        record.DSLRCG1205 = String.Empty
        record.DEXEMP1205 = 0
        record.DUDS1205 = String.Empty
        record.DUDC1205 = 0
        ' These are the only Boolean defaults. A record saved with them unchanged stores False in
        ' both flag columns through Set_Field_Values.
        record.CLERKPAYEE = False
        record.USEINSTRMT = False

        ' Get_Field_Values overwrites this object field by field. Any property a reader does not
        ' reach therefore stays as set above, never Nothing.
        Return record
    End Function

    ''' <summary>
    ''' Resolves each column name to a pointer for the handle in _stateCounties. The names must
    ''' match the column names in the DBF header as written here. Because pointers belong to a
    ''' handle, this runs on every open rather than once per instance.
    ''' </summary>
    Private Sub Set_Field_Pointers()
        ' The Catch rethrows with a bare Throw, which keeps the original stack trace, and adds no
        ' handling of its own. If one lookup throws, the pointers assigned before it already
        ' belong to the new handle, while the rest still hold values from the previous open, or 0.
        ' OpenDatabase then never returns True, so no reader or writer runs on that mix of
        ' pointers.
        Try

            ' Each lookup passes the handle and the column name as it is written in the DBF
            ' header. The integer that comes back is then the only value the read and write
            ' helpers pass to the engine to address that column.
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
            ' The two flag lookups end the list in declaration order. The column lists in this
            ' class can therefore be compared line by line when a column is added or removed.
            _ClerkPayee = _dbEngine.GetFieldPointer(_stateCounties, "CLERKPAYEE")
            _USEINSTRMT = _dbEngine.GetFieldPointer(_stateCounties, "USEINSTRMT")

        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Reads only STATEABBR, COUNTYNAME and CITYNAME from the current row. All other properties
    ''' keep the empty strings, zeros and False set by Initialize_Field_Values.
    ''' </summary>
    Private Function Get_Field_Values(ByVal GetOnlyStatecityCounty As Boolean) As Models.StateCounties
        ' Because the defaults are set first, a record from this light read cannot be told apart
        ' from a full read of a row whose other columns happen to be empty or 0. Callers must keep
        ' track of which GetRecord form produced a record.
        Dim record = Initialize_Field_Values()

        Try

            ' The three reads follow the key order: state, county, city. They use pointers
            ' resolved by the latest open, and the values are stored as GetFieldValue_String
            ' returns them, with no trimming or conversion in this class.
            record.STATEABBR = _dbEngine.GetFieldValue_String(_StateAbbr)
            record.COUNTYNAME = _dbEngine.GetFieldValue_String(_CountyName)
            record.CITYNAME = _dbEngine.GetFieldValue_String(_CityName)
        Catch ex As Exception
            MsgBox(ex.InnerException.ToString())
        End Try
        Return record

    End Function
    ''' <summary>
    ''' Reads the row the engine is currently positioned on. Callers reach it only after
    ''' TopDatabase, SkipDatabase or FindDatabase has returned 0, so a row is there to read. The
    ''' record starts from Initialize_Field_Values, so any property not assigned below keeps its
    ''' default.
    ''' </summary>
    Private Function Get_Field_Values() As Models.StateCounties

        Dim record = Initialize_Field_Values()

        Try

            ' Each read passes only a pointer, never the handle, so the pointer alone identifies
            ' the column of the table that is currently open. The reads run in declaration order.
            ' When one throws, the Catch below ends the sequence there and no later column is
            ' read.
            record.STATEABBR = _dbEngine.GetFieldValue_String(_StateAbbr)
            record.COUNTYNAME = _dbEngine.GetFieldValue_String(_CountyName)
            record.CITYNAME = _dbEngine.GetFieldValue_String(_CityName)
            record.COUNTRYID = _dbEngine.GetFieldValue_String(_CountryID)
            record.COUNTYNUM = _dbEngine.GetFieldValue_String(_CountyNum)
            record.DPAYEE1201 = _dbEngine.GetFieldValue_String(_DPayee1201)
            record.DADDRS1201 = _dbEngine.GetFieldValue_String(_DAddrs1201)
            ' Convert.ToInt16 throws OverflowException when the stored value is outside -32768 to
            ' 32767; for example, 40000 in this column stops the read at this field. The same
            ' narrowing applies to CITYPROMO, CNTYPROMO and ASSMPROMO below.
            ' Initialize_Field_Values uses Convert.ToInt16(0) for the same four properties so the
            ' default has the same type as a value read from the file.
            record.DPAGEQ1201 = Convert.ToInt16(_dbEngine.GetFieldValue_Integer(_DPageQ1201))
            ' DPAGE11201 and DAFTER1201, together with the three numeric columns of each of the M
            ' and R sets, come through GetFieldValue_Double with no narrowing. They cannot raise
            ' the OverflowException that the Int16 conversion above can.
            record.DPAGE11201 = _dbEngine.GetFieldValue_Double(_DPage11201)
            record.DAFTER1201 = _dbEngine.GetFieldValue_Double(_DAfter1201)
            record.MPAYEE1201 = _dbEngine.GetFieldValue_String(_MPayee1201)
            record.MADDRS1201 = _dbEngine.GetFieldValue_String(_MAddrs1201)
            record.MPAGEQ1201 = _dbEngine.GetFieldValue_Double(_MPageQ1201)
            record.MPAGE11201 = _dbEngine.GetFieldValue_Double(_MPage11201)
            record.MAFTER1201 = _dbEngine.GetFieldValue_Double(_MAfter1201)
            record.RPAYEE1201 = _dbEngine.GetFieldValue_String(_RPayee1201)
            record.RADDRS1201 = _dbEngine.GetFieldValue_String(_RAddrs1201)
            record.RPAGEQ1201 = _dbEngine.GetFieldValue_Double(_RPageQ1201)
            record.RPAGE11201 = _dbEngine.GetFieldValue_Double(_RPage11201)
            record.RAFTER1201 = _dbEngine.GetFieldValue_Double(_RAfter1201)
            record.CITYPROMO = Convert.ToInt16(_dbEngine.GetFieldValue_Integer(_CityProMo))
            record.CNTYPROMO = Convert.ToInt16(_dbEngine.GetFieldValue_Integer(_CntyProMo))
            record.ASSMPROMO = Convert.ToInt16(_dbEngine.GetFieldValue_Integer(_AssmProMo))
            ' From DBASED1202 onward, every column up to the two flags is read either as text or
            ' as Double. No Int16 or other narrowing conversion happens in this stretch.
            record.DBASED1202 = _dbEngine.GetFieldValue_String(_DBased1202)
            record.DASSUM1202 = _dbEngine.GetFieldValue_String(_DAssum1202)
            record.DROUND1202 = _dbEngine.GetFieldValue_Double(_DRound1202)
            record.DFACTR1202 = _dbEngine.GetFieldValue_Double(_DFactr1202)
            record.DPER1202 = _dbEngine.GetFieldValue_Double(_DPer1202)
            record.DCKPAY1202 = _dbEngine.GetFieldValue_String(_DCkPay1202)
            record.DADDRS1202 = _dbEngine.GetFieldValue_String(_DAddrs1202)
            record.DSLRCG1202 = _dbEngine.GetFieldValue_String(_DSlrCg1202)
            record.DEXEMP1202 = _dbEngine.GetFieldValue_Double(_DExemp1202)
            record.DUDS1202 = _dbEngine.GetFieldValue_String(_DUDs1202)
            record.DUDC1202 = _dbEngine.GetFieldValue_Double(_DUDc1202)
            record.MASSUM1202 = _dbEngine.GetFieldValue_String(_MAssum1202)
            record.MROUND1202 = _dbEngine.GetFieldValue_Double(_MRound1202)
            record.MFACTR1202 = _dbEngine.GetFieldValue_Double(_MFactr1202)
            record.MPER1202 = _dbEngine.GetFieldValue_Double(_MPer1202)
            record.MCKPAY1202 = _dbEngine.GetFieldValue_String(_MCkPay1202)
            record.MADDRS1202 = _dbEngine.GetFieldValue_String(_MAddrs1202)
            record.MSLRCG1202 = _dbEngine.GetFieldValue_String(_MSlrCg1202)
            record.MEXEMP1202 = _dbEngine.GetFieldValue_Double(_MExemp1202)
            record.MUDS1202 = _dbEngine.GetFieldValue_String(_MUDs1202)
            record.MUDC1202 = _dbEngine.GetFieldValue_Double(_MUDc1202)
            record.DBASED1203 = _dbEngine.GetFieldValue_String(_DBased1203)
            record.DASSUM1203 = _dbEngine.GetFieldValue_String(_DAssum1203)
            record.DROUND1203 = _dbEngine.GetFieldValue_Double(_DRound1203)
            record.DFACTR1203 = _dbEngine.GetFieldValue_Double(_DFactr1203)
            record.DPER1203 = _dbEngine.GetFieldValue_Double(_DPer1203)
            record.DCKPAY1203 = _dbEngine.GetFieldValue_String(_DCkPay1203)
            record.DADDRS1203 = _dbEngine.GetFieldValue_String(_DAddrs1203)
            record.DSLRCG1203 = _dbEngine.GetFieldValue_String(_DSlrCg1203)
            record.DEXEMP1203 = _dbEngine.GetFieldValue_Double(_DExemp1203)
            record.DUDS1203 = _dbEngine.GetFieldValue_String(_DUDs1203)
            record.DUDC1203 = _dbEngine.GetFieldValue_Double(_DUDc1203)
            record.MASSUM1203 = _dbEngine.GetFieldValue_String(_MAssum1203)
            record.MROUND1203 = _dbEngine.GetFieldValue_Double(_MRound1203)
            record.MFACTR1203 = _dbEngine.GetFieldValue_Double(_MFactr1203)
            record.MPER1203 = _dbEngine.GetFieldValue_Double(_MPer1203)
            record.MEXCES1203 = _dbEngine.GetFieldValue_String(_MExces1203)
            record.MCKPAY1203 = _dbEngine.GetFieldValue_String(_MCkPay1203)
            record.MADDRS1203 = _dbEngine.GetFieldValue_String(_MAddrs1203)
            record.MSLRCG1203 = _dbEngine.GetFieldValue_String(_MSlrCg1203)
            record.MEXEMP1203 = _dbEngine.GetFieldValue_Double(_MExemp1203)
            record.MUDS1203 = _dbEngine.GetFieldValue_String(_MUDs1203)
            record.MUDC1203 = _dbEngine.GetFieldValue_Double(_MUDc1203)
            record.DDESC1204 = _dbEngine.GetFieldValue_String(_DDesc1204)
            record.DBASED1204 = _dbEngine.GetFieldValue_String(_DBased1204)
            record.DASSUM1204 = _dbEngine.GetFieldValue_String(_DAssum1204)
            record.DROUND1204 = _dbEngine.GetFieldValue_Double(_DRound1204)
            record.DFACTR1204 = _dbEngine.GetFieldValue_Double(_DFactr1204)
            record.DPER1204 = _dbEngine.GetFieldValue_Double(_DPer1204)
            record.DCKPAY1204 = _dbEngine.GetFieldValue_String(_DCkPay1204)
            record.DADDRS1204 = _dbEngine.GetFieldValue_String(_DAddrs1204)
            record.DSLRCG1204 = _dbEngine.GetFieldValue_String(_DSlrCg1204)
            record.DEXEMP1204 = _dbEngine.GetFieldValue_Double(_DExemp1204)
            record.DUDS1204 = _dbEngine.GetFieldValue_String(_DUDs1204)
            record.DUDC1204 = _dbEngine.GetFieldValue_Double(_DUDc1204)
            ' Each numbered 1204 block is read as three strings followed by thirty Doubles, in the
            ' same group order as the pointer declarations.
            record.DESC1204_1 = _dbEngine.GetFieldValue_String(_Desc1204_1)
            record.BASE1204_1 = _dbEngine.GetFieldValue_String(_Base1204_1)
            record.ASSU1204_1 = _dbEngine.GetFieldValue_String(_Assu1204_1)
            record.FRM1204_01 = _dbEngine.GetFieldValue_Double(_Frm1204_01)
            record.TO1204_01 = _dbEngine.GetFieldValue_Double(_To1204_01)
            record.RND1204_01 = _dbEngine.GetFieldValue_Double(_Rnd1204_01)
            record.FTR1204_01 = _dbEngine.GetFieldValue_Double(_Ftr1204_01)
            record.PER1204_01 = _dbEngine.GetFieldValue_Double(_Per1204_01)
            record.FRM1204_11 = _dbEngine.GetFieldValue_Double(_Frm1204_11)
            record.TO1204_11 = _dbEngine.GetFieldValue_Double(_To1204_11)
            record.RND1204_11 = _dbEngine.GetFieldValue_Double(_Rnd1204_11)
            record.FTR1204_11 = _dbEngine.GetFieldValue_Double(_Ftr1204_11)
            record.PER1204_11 = _dbEngine.GetFieldValue_Double(_Per1204_11)
            record.FRM1204_21 = _dbEngine.GetFieldValue_Double(_Frm1204_21)
            record.TO1204_21 = _dbEngine.GetFieldValue_Double(_To1204_21)
            record.RND1204_21 = _dbEngine.GetFieldValue_Double(_Rnd1204_21)
            record.FTR1204_21 = _dbEngine.GetFieldValue_Double(_Ftr1204_21)
            record.PER1204_21 = _dbEngine.GetFieldValue_Double(_Per1204_21)
            record.FRM1204_31 = _dbEngine.GetFieldValue_Double(_Frm1204_31)
            record.TO1204_31 = _dbEngine.GetFieldValue_Double(_To1204_31)
            record.RND1204_31 = _dbEngine.GetFieldValue_Double(_Rnd1204_31)
            record.FTR1204_31 = _dbEngine.GetFieldValue_Double(_Ftr1204_31)
            record.PER1204_31 = _dbEngine.GetFieldValue_Double(_Per1204_31)
            record.FRM1204_41 = _dbEngine.GetFieldValue_Double(_Frm1204_41)
            record.TO1204_41 = _dbEngine.GetFieldValue_Double(_To1204_41)
            record.RND1204_41 = _dbEngine.GetFieldValue_Double(_Rnd1204_41)
            record.FTR1204_41 = _dbEngine.GetFieldValue_Double(_Ftr1204_41)
            record.PER1204_41 = _dbEngine.GetFieldValue_Double(_Per1204_41)
            record.FRM1204_51 = _dbEngine.GetFieldValue_Double(_Frm1204_51)
            record.TO1204_51 = _dbEngine.GetFieldValue_Double(_To1204_51)
            record.RND1204_51 = _dbEngine.GetFieldValue_Double(_Rnd1204_51)
            record.FTR1204_51 = _dbEngine.GetFieldValue_Double(_Ftr1204_51)
            record.PER1204_51 = _dbEngine.GetFieldValue_Double(_Per1204_51)
            record.DESC1204_2 = _dbEngine.GetFieldValue_String(_Desc1204_2)
            record.BASE1204_2 = _dbEngine.GetFieldValue_String(_Base1204_2)
            record.ASSU1204_2 = _dbEngine.GetFieldValue_String(_Assu1204_2)
            record.FRM1204_02 = _dbEngine.GetFieldValue_Double(_Frm1204_02)
            record.TO1204_02 = _dbEngine.GetFieldValue_Double(_To1204_02)
            record.RND1204_02 = _dbEngine.GetFieldValue_Double(_Rnd1204_02)
            record.FTR1204_02 = _dbEngine.GetFieldValue_Double(_Ftr1204_02)
            record.PER1204_02 = _dbEngine.GetFieldValue_Double(_Per1204_02)
            record.FRM1204_12 = _dbEngine.GetFieldValue_Double(_Frm1204_12)
            record.TO1204_12 = _dbEngine.GetFieldValue_Double(_To1204_12)
            record.RND1204_12 = _dbEngine.GetFieldValue_Double(_Rnd1204_12)
            record.FTR1204_12 = _dbEngine.GetFieldValue_Double(_Ftr1204_12)
            record.PER1204_12 = _dbEngine.GetFieldValue_Double(_Per1204_12)
            record.FRM1204_22 = _dbEngine.GetFieldValue_Double(_Frm1204_22)
            record.TO1204_22 = _dbEngine.GetFieldValue_Double(_To1204_22)
            record.RND1204_22 = _dbEngine.GetFieldValue_Double(_Rnd1204_22)
            record.FTR1204_22 = _dbEngine.GetFieldValue_Double(_Ftr1204_22)
            record.PER1204_22 = _dbEngine.GetFieldValue_Double(_Per1204_22)
            record.FRM1204_32 = _dbEngine.GetFieldValue_Double(_Frm1204_32)
            record.TO1204_32 = _dbEngine.GetFieldValue_Double(_To1204_32)
            record.RND1204_32 = _dbEngine.GetFieldValue_Double(_Rnd1204_32)
            record.FTR1204_32 = _dbEngine.GetFieldValue_Double(_Ftr1204_32)
            record.PER1204_32 = _dbEngine.GetFieldValue_Double(_Per1204_32)
            record.FRM1204_42 = _dbEngine.GetFieldValue_Double(_Frm1204_42)
            record.TO1204_42 = _dbEngine.GetFieldValue_Double(_To1204_42)
            record.RND1204_42 = _dbEngine.GetFieldValue_Double(_Rnd1204_42)
            record.FTR1204_42 = _dbEngine.GetFieldValue_Double(_Ftr1204_42)
            record.PER1204_42 = _dbEngine.GetFieldValue_Double(_Per1204_42)
            record.FRM1204_52 = _dbEngine.GetFieldValue_Double(_Frm1204_52)
            record.TO1204_52 = _dbEngine.GetFieldValue_Double(_To1204_52)
            record.RND1204_52 = _dbEngine.GetFieldValue_Double(_Rnd1204_52)
            record.FTR1204_52 = _dbEngine.GetFieldValue_Double(_Ftr1204_52)
            record.PER1204_52 = _dbEngine.GetFieldValue_Double(_Per1204_52)
            record.DESC1204_3 = _dbEngine.GetFieldValue_String(_Desc1204_3)
            record.BASE1204_3 = _dbEngine.GetFieldValue_String(_Base1204_3)
            record.ASSU1204_3 = _dbEngine.GetFieldValue_String(_Assu1204_3)
            record.FRM1204_03 = _dbEngine.GetFieldValue_Double(_Frm1204_03)
            record.TO1204_03 = _dbEngine.GetFieldValue_Double(_To1204_03)
            record.RND1204_03 = _dbEngine.GetFieldValue_Double(_Rnd1204_03)
            record.FTR1204_03 = _dbEngine.GetFieldValue_Double(_Ftr1204_03)
            record.PER1204_03 = _dbEngine.GetFieldValue_Double(_Per1204_03)
            record.FRM1204_13 = _dbEngine.GetFieldValue_Double(_Frm1204_13)
            record.TO1204_13 = _dbEngine.GetFieldValue_Double(_To1204_13)
            record.RND1204_13 = _dbEngine.GetFieldValue_Double(_Rnd1204_13)
            record.FTR1204_13 = _dbEngine.GetFieldValue_Double(_Ftr1204_13)
            record.PER1204_13 = _dbEngine.GetFieldValue_Double(_Per1204_13)
            record.FRM1204_23 = _dbEngine.GetFieldValue_Double(_Frm1204_23)
            record.TO1204_23 = _dbEngine.GetFieldValue_Double(_To1204_23)
            record.RND1204_23 = _dbEngine.GetFieldValue_Double(_Rnd1204_23)
            record.FTR1204_23 = _dbEngine.GetFieldValue_Double(_Ftr1204_23)
            record.PER1204_23 = _dbEngine.GetFieldValue_Double(_Per1204_23)
            record.FRM1204_33 = _dbEngine.GetFieldValue_Double(_Frm1204_33)
            record.TO1204_33 = _dbEngine.GetFieldValue_Double(_To1204_33)
            record.RND1204_33 = _dbEngine.GetFieldValue_Double(_Rnd1204_33)
            record.FTR1204_33 = _dbEngine.GetFieldValue_Double(_Ftr1204_33)
            record.PER1204_33 = _dbEngine.GetFieldValue_Double(_Per1204_33)
            record.FRM1204_43 = _dbEngine.GetFieldValue_Double(_Frm1204_43)
            record.TO1204_43 = _dbEngine.GetFieldValue_Double(_To1204_43)
            record.RND1204_43 = _dbEngine.GetFieldValue_Double(_Rnd1204_43)
            record.FTR1204_43 = _dbEngine.GetFieldValue_Double(_Ftr1204_43)
            record.PER1204_43 = _dbEngine.GetFieldValue_Double(_Per1204_43)
            record.FRM1204_53 = _dbEngine.GetFieldValue_Double(_Frm1204_53)
            record.TO1204_53 = _dbEngine.GetFieldValue_Double(_To1204_53)
            record.RND1204_53 = _dbEngine.GetFieldValue_Double(_Rnd1204_53)
            record.FTR1204_53 = _dbEngine.GetFieldValue_Double(_Ftr1204_53)
            record.PER1204_53 = _dbEngine.GetFieldValue_Double(_Per1204_53)
            record.DESC1204_4 = _dbEngine.GetFieldValue_String(_Desc1204_4)
            record.BASE1204_4 = _dbEngine.GetFieldValue_String(_Base1204_4)
            record.ASSU1204_4 = _dbEngine.GetFieldValue_String(_Assu1204_4)
            record.FRM1204_04 = _dbEngine.GetFieldValue_Double(_Frm1204_04)
            record.TO1204_04 = _dbEngine.GetFieldValue_Double(_To1204_04)
            record.RND1204_04 = _dbEngine.GetFieldValue_Double(_Rnd1204_04)
            record.FTR1204_04 = _dbEngine.GetFieldValue_Double(_Ftr1204_04)
            record.PER1204_04 = _dbEngine.GetFieldValue_Double(_Per1204_04)
            record.FRM1204_14 = _dbEngine.GetFieldValue_Double(_Frm1204_14)
            record.TO1204_14 = _dbEngine.GetFieldValue_Double(_To1204_14)
            record.RND1204_14 = _dbEngine.GetFieldValue_Double(_Rnd1204_14)
            record.FTR1204_14 = _dbEngine.GetFieldValue_Double(_Ftr1204_14)
            record.PER1204_14 = _dbEngine.GetFieldValue_Double(_Per1204_14)
            record.FRM1204_24 = _dbEngine.GetFieldValue_Double(_Frm1204_24)
            record.TO1204_24 = _dbEngine.GetFieldValue_Double(_To1204_24)
            record.RND1204_24 = _dbEngine.GetFieldValue_Double(_Rnd1204_24)
            record.FTR1204_24 = _dbEngine.GetFieldValue_Double(_Ftr1204_24)
            record.PER1204_24 = _dbEngine.GetFieldValue_Double(_Per1204_24)
            record.FRM1204_34 = _dbEngine.GetFieldValue_Double(_Frm1204_34)
            record.TO1204_34 = _dbEngine.GetFieldValue_Double(_To1204_34)
            record.RND1204_34 = _dbEngine.GetFieldValue_Double(_Rnd1204_34)
            record.FTR1204_34 = _dbEngine.GetFieldValue_Double(_Ftr1204_34)
            record.PER1204_34 = _dbEngine.GetFieldValue_Double(_Per1204_34)
            record.FRM1204_44 = _dbEngine.GetFieldValue_Double(_Frm1204_44)
            record.TO1204_44 = _dbEngine.GetFieldValue_Double(_To1204_44)
            record.RND1204_44 = _dbEngine.GetFieldValue_Double(_Rnd1204_44)
            record.FTR1204_44 = _dbEngine.GetFieldValue_Double(_Ftr1204_44)
            record.PER1204_44 = _dbEngine.GetFieldValue_Double(_Per1204_44)
            record.FRM1204_54 = _dbEngine.GetFieldValue_Double(_Frm1204_54)
            record.TO1204_54 = _dbEngine.GetFieldValue_Double(_To1204_54)
            record.RND1204_54 = _dbEngine.GetFieldValue_Double(_Rnd1204_54)
            record.FTR1204_54 = _dbEngine.GetFieldValue_Double(_Ftr1204_54)
            record.PER1204_54 = _dbEngine.GetFieldValue_Double(_Per1204_54)
            record.DDESC1205 = _dbEngine.GetFieldValue_String(_DDesc1205)
            record.DBASED1205 = _dbEngine.GetFieldValue_String(_DBased1205)
            record.DASSUM1205 = _dbEngine.GetFieldValue_String(_DAssum1205)
            record.DROUND1205 = _dbEngine.GetFieldValue_Double(_DRound1205)
            record.DFACTR1205 = _dbEngine.GetFieldValue_Double(_DFactr1205)
            record.DPER1205 = _dbEngine.GetFieldValue_Double(_DPer1205)
            record.DCKPAY1205 = _dbEngine.GetFieldValue_String(_DCkPay1205)
            record.DADDRS1205 = _dbEngine.GetFieldValue_String(_DAddrs1205)
            record.DSLRCG1205 = _dbEngine.GetFieldValue_String(_DSlrCg1205)
            record.DEXEMP1205 = _dbEngine.GetFieldValue_Double(_DExemp1205)
            record.DUDS1205 = _dbEngine.GetFieldValue_String(_DUDs1205)
            record.DUDC1205 = _dbEngine.GetFieldValue_Double(_DUDc1205)
            ' These are the only two columns read with GetFieldValue_Boolean. How the stored value
            ' becomes True or False is decided inside that engine call, not in this class.
            record.CLERKPAYEE = _dbEngine.GetFieldValue_Boolean(_ClerkPayee)
            record.USEINSTRMT = _dbEngine.GetFieldValue_Boolean(_USEINSTRMT)
        Catch ex As Exception
            ' The exception is shown in a modal message box and then goes no further, so the
            ' caller never receives it. For example, if the Int16 conversion on DPAGEQ1201
            ' overflows, the seven properties read before it hold row values and every later
            ' property keeps its default. The record is still returned, and GetRecord(False) adds
            ' it to the list like any other row.
            MsgBox(ex.ToString())
        End Try
        Return record
    End Function

    ''' <summary>
    ''' Writes every column of the current row from entItem. The callers here run it only between
    ''' AddRecordStart and AddRecordFinish, or between LockTheRecord and UnlockTheRecord. The file
    ''' must be open and the pointers set before it is called.
    ''' </summary>
    Private Sub Set_Field_Values(ByVal entItem As Models.StateCounties)

        ' The Catch only rethrows. If one SetFieldValue throws, the columns before it have already
        ' been set on the current row and the columns after it have not. The exception leaves
        ' AddUpdateRecord before AddRecordFinish or UnlockTheRecord is called, and the public
        ' method's Finally block still closes the handle.
        Try
            ' The writes run in the same column order as the reads in Get_Field_Values, each
            ' pairing a pointer with the matching entItem property. If a pointer and a property
            ' are mismatched here, one column's value is stored in another column, and no error
            ' points to it.
            With entItem
                ' The key columns are written along with everything else. On the add path these
                ' three values decide the new row's key under the StateData tag. On the update
                ' path they match the key that was just found.
                _dbEngine.SetFieldValue(_StateAbbr, .STATEABBR, FieldType.Character)
                _dbEngine.SetFieldValue(_CountyName, .COUNTYNAME, FieldType.Character)
                _dbEngine.SetFieldValue(_CityName, .CITYNAME, FieldType.Character)
                _dbEngine.SetFieldValue(_CountryID, .COUNTRYID, FieldType.Character)
                _dbEngine.SetFieldValue(_CountyNum, .COUNTYNUM, FieldType.Character)
                _dbEngine.SetFieldValue(_DPayee1201, .DPAYEE1201, FieldType.Character)
                _dbEngine.SetFieldValue(_DAddrs1201, .DADDRS1201, FieldType.Character)
                ' The numeric properties, starting with DPAGEQ1201 here, are passed to
                ' SetFieldValue with the same FieldType.Character argument as the text columns.
                ' How each value is stored in its column is left to SetFieldValue.
                _dbEngine.SetFieldValue(_DPageQ1201, .DPAGEQ1201, FieldType.Character)
                _dbEngine.SetFieldValue(_DPage11201, .DPAGE11201, FieldType.Character)
                _dbEngine.SetFieldValue(_DAfter1201, .DAFTER1201, FieldType.Character)
                _dbEngine.SetFieldValue(_MPayee1201, .MPAYEE1201, FieldType.Character)
                _dbEngine.SetFieldValue(_MAddrs1201, .MADDRS1201, FieldType.Character)
                _dbEngine.SetFieldValue(_MPageQ1201, .MPAGEQ1201, FieldType.Character)
                _dbEngine.SetFieldValue(_MPage11201, .MPAGE11201, FieldType.Character)
                _dbEngine.SetFieldValue(_MAfter1201, .MAFTER1201, FieldType.Character)
                _dbEngine.SetFieldValue(_RPayee1201, .RPAYEE1201, FieldType.Character)
                _dbEngine.SetFieldValue(_RAddrs1201, .RADDRS1201, FieldType.Character)
                _dbEngine.SetFieldValue(_RPageQ1201, .RPAGEQ1201, FieldType.Character)
                _dbEngine.SetFieldValue(_RPage11201, .RPAGE11201, FieldType.Character)
                _dbEngine.SetFieldValue(_RAfter1201, .RAFTER1201, FieldType.Character)
                _dbEngine.SetFieldValue(_CityProMo, .CITYPROMO, FieldType.Character)
                _dbEngine.SetFieldValue(_CntyProMo, .CNTYPROMO, FieldType.Character)
                _dbEngine.SetFieldValue(_AssmProMo, .ASSMPROMO, FieldType.Character)
                _dbEngine.SetFieldValue(_DBased1202, .DBASED1202, FieldType.Character)
                _dbEngine.SetFieldValue(_DAssum1202, .DASSUM1202, FieldType.Character)
                _dbEngine.SetFieldValue(_DRound1202, .DROUND1202, FieldType.Character)
                _dbEngine.SetFieldValue(_DFactr1202, .DFACTR1202, FieldType.Character)
                _dbEngine.SetFieldValue(_DPer1202, .DPER1202, FieldType.Character)
                _dbEngine.SetFieldValue(_DCkPay1202, .DCKPAY1202, FieldType.Character)
                _dbEngine.SetFieldValue(_DAddrs1202, .DADDRS1202, FieldType.Character)
                _dbEngine.SetFieldValue(_DSlrCg1202, .DSLRCG1202, FieldType.Character)
                _dbEngine.SetFieldValue(_DExemp1202, .DEXEMP1202, FieldType.Character)
                _dbEngine.SetFieldValue(_DUDs1202, .DUDS1202, FieldType.Character)
                _dbEngine.SetFieldValue(_DUDc1202, .DUDC1202, FieldType.Character)
                _dbEngine.SetFieldValue(_MAssum1202, .MASSUM1202, FieldType.Character)
                _dbEngine.SetFieldValue(_MRound1202, .MROUND1202, FieldType.Character)
                _dbEngine.SetFieldValue(_MFactr1202, .MFACTR1202, FieldType.Character)
                _dbEngine.SetFieldValue(_MPer1202, .MPER1202, FieldType.Character)
                _dbEngine.SetFieldValue(_MCkPay1202, .MCKPAY1202, FieldType.Character)
                _dbEngine.SetFieldValue(_MAddrs1202, .MADDRS1202, FieldType.Character)
                _dbEngine.SetFieldValue(_MSlrCg1202, .MSLRCG1202, FieldType.Character)
                _dbEngine.SetFieldValue(_MExemp1202, .MEXEMP1202, FieldType.Character)
                _dbEngine.SetFieldValue(_MUDs1202, .MUDS1202, FieldType.Character)
                _dbEngine.SetFieldValue(_MUDc1202, .MUDC1202, FieldType.Character)
                _dbEngine.SetFieldValue(_DBased1203, .DBASED1203, FieldType.Character)
                _dbEngine.SetFieldValue(_DAssum1203, .DASSUM1203, FieldType.Character)
                _dbEngine.SetFieldValue(_DRound1203, .DROUND1203, FieldType.Character)
                _dbEngine.SetFieldValue(_DFactr1203, .DFACTR1203, FieldType.Character)
                _dbEngine.SetFieldValue(_DPer1203, .DPER1203, FieldType.Character)
                _dbEngine.SetFieldValue(_DCkPay1203, .DCKPAY1203, FieldType.Character)
                _dbEngine.SetFieldValue(_DAddrs1203, .DADDRS1203, FieldType.Character)
                _dbEngine.SetFieldValue(_DSlrCg1203, .DSLRCG1203, FieldType.Character)
                _dbEngine.SetFieldValue(_DExemp1203, .DEXEMP1203, FieldType.Character)
                _dbEngine.SetFieldValue(_DUDs1203, .DUDS1203, FieldType.Character)
                _dbEngine.SetFieldValue(_DUDc1203, .DUDC1203, FieldType.Character)
                _dbEngine.SetFieldValue(_MAssum1203, .MASSUM1203, FieldType.Character)
                _dbEngine.SetFieldValue(_MRound1203, .MROUND1203, FieldType.Character)
                _dbEngine.SetFieldValue(_MFactr1203, .MFACTR1203, FieldType.Character)
                _dbEngine.SetFieldValue(_MPer1203, .MPER1203, FieldType.Character)
                _dbEngine.SetFieldValue(_MExces1203, .MEXCES1203, FieldType.Character)
                _dbEngine.SetFieldValue(_MCkPay1203, .MCKPAY1203, FieldType.Character)
                _dbEngine.SetFieldValue(_MAddrs1203, .MADDRS1203, FieldType.Character)
                _dbEngine.SetFieldValue(_MSlrCg1203, .MSLRCG1203, FieldType.Character)
                _dbEngine.SetFieldValue(_MExemp1203, .MEXEMP1203, FieldType.Character)
                _dbEngine.SetFieldValue(_MUDs1203, .MUDS1203, FieldType.Character)
                _dbEngine.SetFieldValue(_MUDc1203, .MUDC1203, FieldType.Character)
                _dbEngine.SetFieldValue(_DDesc1204, .DDESC1204, FieldType.Character)
                _dbEngine.SetFieldValue(_DBased1204, .DBASED1204, FieldType.Character)
                _dbEngine.SetFieldValue(_DAssum1204, .DASSUM1204, FieldType.Character)
                _dbEngine.SetFieldValue(_DRound1204, .DROUND1204, FieldType.Character)
                _dbEngine.SetFieldValue(_DFactr1204, .DFACTR1204, FieldType.Character)
                _dbEngine.SetFieldValue(_DPer1204, .DPER1204, FieldType.Character)
                _dbEngine.SetFieldValue(_DCkPay1204, .DCKPAY1204, FieldType.Character)
                _dbEngine.SetFieldValue(_DAddrs1204, .DADDRS1204, FieldType.Character)
                _dbEngine.SetFieldValue(_DSlrCg1204, .DSLRCG1204, FieldType.Character)
                _dbEngine.SetFieldValue(_DExemp1204, .DEXEMP1204, FieldType.Character)
                _dbEngine.SetFieldValue(_DUDs1204, .DUDS1204, FieldType.Character)
                _dbEngine.SetFieldValue(_DUDc1204, .DUDC1204, FieldType.Character)
                ' Each numbered block is written in the same order it is read: its three text
                ' properties first, then its thirty numeric properties group by group.
                _dbEngine.SetFieldValue(_Desc1204_1, .DESC1204_1, FieldType.Character)
                _dbEngine.SetFieldValue(_Base1204_1, .BASE1204_1, FieldType.Character)
                _dbEngine.SetFieldValue(_Assu1204_1, .ASSU1204_1, FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_01, .FRM1204_01, FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_01, .TO1204_01, FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_01, .RND1204_01, FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_01, .FTR1204_01, FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_01, .PER1204_01, FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_11, .FRM1204_11, FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_11, .TO1204_11, FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_11, .RND1204_11, FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_11, .FTR1204_11, FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_11, .PER1204_11, FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_21, .FRM1204_21, FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_21, .TO1204_21, FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_21, .RND1204_21, FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_21, .FTR1204_21, FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_21, .PER1204_21, FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_31, .FRM1204_31, FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_31, .TO1204_31, FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_31, .RND1204_31, FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_31, .FTR1204_31, FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_31, .PER1204_31, FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_41, .FRM1204_41, FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_41, .TO1204_41, FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_41, .RND1204_41, FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_41, .FTR1204_41, FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_41, .PER1204_41, FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_51, .FRM1204_51, FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_51, .TO1204_51, FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_51, .RND1204_51, FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_51, .FTR1204_51, FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_51, .PER1204_51, FieldType.Character)
                _dbEngine.SetFieldValue(_Desc1204_2, .DESC1204_2, FieldType.Character)
                _dbEngine.SetFieldValue(_Base1204_2, .BASE1204_2, FieldType.Character)
                _dbEngine.SetFieldValue(_Assu1204_2, .ASSU1204_2, FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_02, .FRM1204_02, FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_02, .TO1204_02, FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_02, .RND1204_02, FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_02, .FTR1204_02, FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_02, .PER1204_02, FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_12, .FRM1204_12, FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_12, .TO1204_12, FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_12, .RND1204_12, FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_12, .FTR1204_12, FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_12, .PER1204_12, FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_22, .FRM1204_22, FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_22, .TO1204_22, FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_22, .RND1204_22, FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_22, .FTR1204_22, FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_22, .PER1204_22, FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_32, .FRM1204_32, FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_32, .TO1204_32, FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_32, .RND1204_32, FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_32, .FTR1204_32, FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_32, .PER1204_32, FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_42, .FRM1204_42, FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_42, .TO1204_42, FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_42, .RND1204_42, FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_42, .FTR1204_42, FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_42, .PER1204_42, FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_52, .FRM1204_52, FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_52, .TO1204_52, FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_52, .RND1204_52, FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_52, .FTR1204_52, FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_52, .PER1204_52, FieldType.Character)
                _dbEngine.SetFieldValue(_Desc1204_3, .DESC1204_3, FieldType.Character)
                _dbEngine.SetFieldValue(_Base1204_3, .BASE1204_3, FieldType.Character)
                _dbEngine.SetFieldValue(_Assu1204_3, .ASSU1204_3, FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_03, .FRM1204_03, FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_03, .TO1204_03, FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_03, .RND1204_03, FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_03, .FTR1204_03, FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_03, .PER1204_03, FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_13, .FRM1204_13, FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_13, .TO1204_13, FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_13, .RND1204_13, FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_13, .FTR1204_13, FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_13, .PER1204_13, FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_23, .FRM1204_23, FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_23, .TO1204_23, FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_23, .RND1204_23, FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_23, .FTR1204_23, FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_23, .PER1204_23, FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_33, .FRM1204_33, FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_33, .TO1204_33, FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_33, .RND1204_33, FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_33, .FTR1204_33, FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_33, .PER1204_33, FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_43, .FRM1204_43, FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_43, .TO1204_43, FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_43, .RND1204_43, FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_43, .FTR1204_43, FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_43, .PER1204_43, FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_53, .FRM1204_53, FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_53, .TO1204_53, FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_53, .RND1204_53, FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_53, .FTR1204_53, FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_53, .PER1204_53, FieldType.Character)
                _dbEngine.SetFieldValue(_Desc1204_4, .DESC1204_4, FieldType.Character)
                _dbEngine.SetFieldValue(_Base1204_4, .BASE1204_4, FieldType.Character)
                _dbEngine.SetFieldValue(_Assu1204_4, .ASSU1204_4, FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_04, .FRM1204_04, FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_04, .TO1204_04, FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_04, .RND1204_04, FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_04, .FTR1204_04, FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_04, .PER1204_04, FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_14, .FRM1204_14, FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_14, .TO1204_14, FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_14, .RND1204_14, FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_14, .FTR1204_14, FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_14, .PER1204_14, FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_24, .FRM1204_24, FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_24, .TO1204_24, FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_24, .RND1204_24, FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_24, .FTR1204_24, FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_24, .PER1204_24, FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_34, .FRM1204_34, FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_34, .TO1204_34, FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_34, .RND1204_34, FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_34, .FTR1204_34, FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_34, .PER1204_34, FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_44, .FRM1204_44, FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_44, .TO1204_44, FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_44, .RND1204_44, FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_44, .FTR1204_44, FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_44, .PER1204_44, FieldType.Character)
                _dbEngine.SetFieldValue(_Frm1204_54, .FRM1204_54, FieldType.Character)
                _dbEngine.SetFieldValue(_To1204_54, .TO1204_54, FieldType.Character)
                _dbEngine.SetFieldValue(_Rnd1204_54, .RND1204_54, FieldType.Character)
                _dbEngine.SetFieldValue(_Ftr1204_54, .FTR1204_54, FieldType.Character)
                _dbEngine.SetFieldValue(_Per1204_54, .PER1204_54, FieldType.Character)
                ' The 1205 columns are written last before the two flags, matching their position
                ' in the declarations and in both readers.
                _dbEngine.SetFieldValue(_DDesc1205, .DDESC1205, FieldType.Character)
                _dbEngine.SetFieldValue(_DBased1205, .DBASED1205, FieldType.Character)
                _dbEngine.SetFieldValue(_DAssum1205, .DASSUM1205, FieldType.Character)
                _dbEngine.SetFieldValue(_DRound1205, .DROUND1205, FieldType.Character)
                _dbEngine.SetFieldValue(_DFactr1205, .DFACTR1205, FieldType.Character)
                _dbEngine.SetFieldValue(_DPer1205, .DPER1205, FieldType.Character)
                _dbEngine.SetFieldValue(_DCkPay1205, .DCKPAY1205, FieldType.Character)
                _dbEngine.SetFieldValue(_DAddrs1205, .DADDRS1205, FieldType.Character)
                _dbEngine.SetFieldValue(_DSlrCg1205, .DSLRCG1205, FieldType.Character)
                _dbEngine.SetFieldValue(_DExemp1205, .DEXEMP1205, FieldType.Character)
                _dbEngine.SetFieldValue(_DUDs1205, .DUDS1205, FieldType.Character)
                _dbEngine.SetFieldValue(_DUDc1205, .DUDC1205, FieldType.Character)
                ' CLERKPAYEE and USEINSTRMT are Boolean properties passed to the same
                ' SetFieldValue call as the text and number columns.
                _dbEngine.SetFieldValue(_ClerkPayee, .CLERKPAYEE, FieldType.Character)
                _dbEngine.SetFieldValue(_USEINSTRMT, .USEINSTRMT, FieldType.Character)

            End With
        Catch
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Returns one record per row in the table, read in tag order. When GetOnlyStateCountyCity is
    ''' True, only the state, county and city names are filled in and every other property keeps its
    ''' default from Initialize_Field_Values. This lighter read suits lists of location names. The
    ''' file is opened for this call and closed before returning.
    ''' </summary>
    Public Function GetRecord(ByVal GetOnlyStateCountyCity As Boolean) As List(Of Models.StateCounties)
        ' This variable is reused for each row, but every pass assigns it a new object from one of
        ' the readers. Records already in the list are therefore not changed by later rows.
        Dim record As Models.StateCounties

        ' The list is created before the Try, so the method always has a list to return, even when
        ' the open fails and the loop never starts.
        Dim record_collection As New List(Of Models.StateCounties)

        Try
            ' When the file cannot be opened, no exception is raised and the method returns an
            ' empty list. Callers cannot tell an open failure from an empty table by the result.
            If OpenDatabase() = True Then
                ' The StateData tag is selected before any positioning or search. TopDatabase,
                ' SkipDatabase and FindDatabase below then work through that tag, and the padded
                ' key built next has to match its key columns.
                _dbEngine.SelectTag(_stateCounties, "StateData")
                ' On an empty table TopDatabase returns nonzero, the loop body never runs, and an
                ' empty list comes back.
                _retCode = _dbEngine.TopDatabase(_stateCounties)

                ' A nonzero code ends the walk, whether it comes from the end of the table or from
                ' any other condition. The list then holds exactly the rows visited up to that
                ' point.
                While _retCode = DbRoutines.RetCode.Success
                    ' The flag is tested again on every row, but it cannot change during the walk.
                    ' The list therefore holds either only light records with three names filled
                    ' in, or only full reads of all 224 columns, never a mix of both.
                    If GetOnlyStateCountyCity = True Then
                        record = Get_Field_Values(GetOnlyStateCountyCity)
                    Else
                        record = Get_Field_Values()
                    End If
                    If Not record Is Nothing Then
                        ' Rows are appended in the order they are visited. Index 0 is the first
                        ' row under the StateData tag, and the last entry is the row read just
                        ' before SkipDatabase returned a nonzero code.
                        record_collection.Add(record)
                    End If

                    ' Steps forward one row at a time through the tag order.
                    _retCode = _dbEngine.SkipDatabase(_stateCounties, 1)
                End While
            End If

        Catch ex As Exception
            ' When an exception is rethrown here, the partly filled list is discarded and the
            ' caller gets no records at all. The Finally block below still closes the file.
            Throw
        Finally
            ' The close runs only when an open succeeded, because a failed open leaves the handle
            ' at 0. This holds both on normal return and when an exception is rethrown from the
            ' Try block.
            If Me._stateCounties <> 0 Then
                Me.CloseDatabase()
            End If
        End Try
        Return record_collection
    End Function


    ''' <summary>
    ''' Finds the row whose state, county and city all match. Returns Nothing when no row matches or
    ''' when the file cannot be opened. The file is closed again before returning, whether or not an
    ''' exception occurs.
    ''' </summary>
    Public Function GetRecord(ByVal StateAbbr As String, ByVal CountyName As String, ByVal CityName As String) As Models.StateCounties
        ' The key is rebuilt on every call from the pointers of the fresh handle and is never kept
        ' between calls.
        Dim key As String
        ' Starting from Nothing is how this overload reports a miss: only a successful find
        ' replaces the value.
        Dim record As Models.StateCounties = Nothing
        Try
            ' When the open fails, the search is skipped and the initial Nothing is returned. The
            ' caller cannot tell this apart from a key with no matching row.
            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_stateCounties, "StateData")
                ' Each part is padded through PadSearch using that column's own pointer, and the
                ' parts are joined in the order state, county, city. Every lookup, delete and
                ' add/update in this class builds its key the same way. Changing the order or the
                ' padding in one method would make it search for keys that the others never
                ' produce.
                key = _dbEngine.PadSearch(_StateAbbr, StateAbbr) +
                      _dbEngine.PadSearch(_CountyName, CountyName) +
                      _dbEngine.PadSearch(_CityName, CityName)
                ' A result of 0 means a row matching the full three-part key was found and is now
                ' the current row.
                _retCode = _dbEngine.FindDatabase(_stateCounties, key)

                ' Any nonzero code is treated as not found. An engine error during the search
                ' therefore also leads to Nothing being returned.
                If _retCode = DbRoutines.RetCode.Success Then
                    ' This is a full read of the matched row. If a column read fails inside
                    ' Get_Field_Values, the caller still receives a partly filled record, not
                    ' Nothing.
                    record = Get_Field_Values()
                End If

                _retCode = _dbEngine.FindDatabaseNext(_stateCounties, key)

            End If
        Catch
            Throw
        Finally
            If Me._stateCounties <> 0 Then
                Me.CloseDatabase()
            End If
        End Try
        Return record
    End Function
    ''' <summary>
    ''' Looks up a row by state and county only. The file is opened for this call and closed again
    ''' before returning.
    ''' </summary>
    Public Function GetRecord(ByVal StateAbbr As String, ByVal CountyName As String) As Models.StateCounties
        Dim key As String
        ' The record starts as a new StateCounties rather than Nothing. When the file cannot be
        ' opened or no row matches, the caller gets an empty record with every property at its
        ' .NET default, not Nothing. The three-part overload returns Nothing in the same cases, so
        ' callers of this overload cannot test for Nothing to detect a miss.
        Dim record As New Models.StateCounties()
        Try
            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_stateCounties, "StateData")
                ' The key holds only the state and county parts, with no city part. The row
                ' returned is whichever row FindDatabase reaches first for this shorter key under
                ' the StateData tag. Callers that need a specific city must use the three-part
                ' overload.
                key = _dbEngine.PadSearch(_StateAbbr, StateAbbr) +
                      _dbEngine.PadSearch(_CountyName, CountyName)
                _retCode = _dbEngine.FindDatabase(_stateCounties, key)

                ' Any nonzero code, whether a miss or an engine error, leaves the placeholder in
                ' place.
                If _retCode = DbRoutines.RetCode.Success Then
                    ' On a hit the placeholder is replaced by a new object built on
                    ' Initialize_Field_Values. A hit therefore carries empty strings and zeros in
                    ' any unread property, while a miss carries the model's own defaults.
                    record = Get_Field_Values()
                End If

                _retCode = _dbEngine.FindDatabaseNext(_stateCounties, key)

            End If
        Catch
            Throw
        Finally
            If Me._stateCounties <> 0 Then
                Me.CloseDatabase()
            End If
        End Try
        Return record
    End Function
    ''' <summary>
    ''' Deletes every row whose padded state, county and city key matches, not only the first. The
    ''' file is opened for this call only and closed in Finally.
    ''' </summary>
    Public Function DeleteRecord(ByVal StateAbbr As String, ByVal CountyName As String, ByVal CityName As String) As Boolean
        ' False is returned when the file cannot be opened, because none of the code that would
        ' change this value runs.
        Dim _result As Boolean = False
        Dim key As String
        Try
            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_stateCounties, "StateData")
                key = _dbEngine.PadSearch(_StateAbbr, StateAbbr) +
                      _dbEngine.PadSearch(_CountyName, CountyName) +
                      _dbEngine.PadSearch(_CityName, CityName)
                ' The first search for the key; if it returns nonzero, nothing is deleted.
                _retCode = _dbEngine.FindDatabase(_stateCounties, key)

                ' Each pass deletes the row that the most recent FindDatabase positioned on.
                While _retCode = DbRoutines.RetCode.Success
                    ' Unlike the positioning calls, the engine's delete reports a Boolean, which
                    ' is stored directly in _result. The loop tests that value before searching
                    ' again.
                    _result = _dbEngine.DeleteRecord(_stateCounties)
                    If _result = False Then
                        Exit While
                    End If
                    ' After each delete the search starts again from the same key rather than
                    ' stepping forward. This is why every row sharing the key is targeted, not
                    ' only the first one. The loop stops when a find returns nonzero or when
                    ' DeleteRecord reports False.
                    _retCode = _dbEngine.FindDatabase(_stateCounties, key)
                End While
                ' The return value is taken from the last status code, not from the last delete.
                ' With no matching row, the first find is nonzero, the loop never runs and the
                ' method returns True. With two matching rows deleted, the third find is nonzero
                ' and the result is also True. When a delete reports False, the loop exits with
                ' _retCode still 0 from the find before it, so the result is False.
                _result = (_retCode <> DbRoutines.RetCode.Success)

            End If
        Catch
            Throw
        Finally
            If Me._stateCounties <> 0 Then
                Me.CloseDatabase()
            End If
        End Try
        Return _result
    End Function
    ''' <summary>
    ''' Saves entItem under its state, county and city key. If no row has that key, a new row is
    ''' added; otherwise the existing row is locked, overwritten and unlocked. Returns True only
    ''' when the final engine step of the chosen path returns 0.
    ''' </summary>
    Public Function AddUpdateRecord(ByVal entItem As Models.StateCounties, ByRef RecordAdded As Boolean) As Boolean
        ' This stays False when the open fails, and in that case RecordAdded is left untouched. On
        ' the two save paths it turns True only when that path's final engine call returns 0.
        Dim _finalResult As Boolean = False
        Dim key As String

        Try
            If OpenDatabase() = True Then

                _dbEngine.SelectTag(_stateCounties, "StateData")
                ' The lookup key comes from the three name fields of entItem. Changing STATEABBR,
                ' COUNTYNAME or CITYNAME on an existing record therefore gives a key that is not
                ' found, so a new row is added and the old row stays in the table. To rename a
                ' location, call DeleteRecord with the old names as well as saving the new ones.
                key = _dbEngine.PadSearch(_StateAbbr, entItem.STATEABBR) +
                      _dbEngine.PadSearch(_CountyName, entItem.COUNTYNAME) +
                      _dbEngine.PadSearch(_CityName, entItem.CITYNAME)
                ' A nonzero result means no row has this key, which selects the add path below.
                _retCode = _dbEngine.FindDatabase(_stateCounties, key)

                ' RecordAdded is set to True only on the add path and is never set to False here.
                ' The caller must pass in a variable that already holds False, or an update will
                ' look like an add. If the lock fails on the update path, nothing is written, the
                ' method returns False and RecordAdded keeps its incoming value.
                If Not (_retCode = DbRoutines.RetCode.Success) Then
                    'add a new record   
                    RecordAdded = True
                    ' RecordAdded is set to True before AddRecordStart runs, so it shows which
                    ' path was taken, not whether the add succeeded. For example, a nonzero code
                    ' here leaves RecordAdded True while the method returns False.
                    _retCode = _dbEngine.AddRecordStart(_stateCounties)
                    If _retCode = DbRoutines.RetCode.Success Then
                        Set_Field_Values(entItem)
                        ' The add counts as successful only when AddRecordFinish returns 0. A
                        ' nonzero code from AddRecordStart skips the field writes and the finish
                        ' step entirely, and the method returns False.
                        _retCode = _dbEngine.AddRecordFinish(_stateCounties)
                        If _retCode = DbRoutines.RetCode.Success Then
                            _finalResult = True
                        End If
                    End If
                Else
                    'lock the current record so it can be updated
                    If _dbEngine.LockTheRecord(_stateCounties) Then
                        ' Fields are written only while the lock is held. The whole record is
                        ' overwritten, including the three name fields, which are equal to the key
                        ' just found, so the row keeps its key.
                        Set_Field_Values(entItem)
                        ' The update counts as successful only when unlocking returns 0. A lock
                        ' that succeeds followed by a nonzero unlock code returns False even
                        ' though Set_Field_Values has already run.
                        _retCode = _dbEngine.UnlockTheRecord(_stateCounties)
                        If _retCode = DbRoutines.RetCode.Success Then
                            _finalResult = True
                        End If
                    End If
                End If


                _retCode = _dbEngine.FindDatabase(_stateCounties, key)

                If _retCode = DbRoutines.RetCode.Success Then
                    entItem = Get_Field_Values()
                End If

                _retCode = _dbEngine.FindDatabaseNext(_stateCounties, key)
            End If
        Catch
            Throw
        Finally
            If Me._stateCounties <> 0 Then
                Me.CloseDatabase()
            End If
        End Try
        Return _finalResult
    End Function

    ''' <summary>
    ''' Opens the table afresh on each call and stores the new handle in _stateCounties, replacing
    ''' any value already there. Every public method calls this first and closes the table in its
    ''' Finally block, so no handle is kept between calls.
    ''' </summary>
    Private Function OpenDatabase() As Boolean

        ' _dataPath is joined to the file name with no separator added. It must therefore end with
        ' a path separator: a folder value ending in a backslash yields that folder plus
        ' STATE_COUNTIES.DBF. The same folder without the trailing backslash yields a file name
        ' glued onto the last folder name. A handle of 0 means the open failed.
        _stateCounties = _dbEngine.OpenDatabase(_dataPath & "STATE_COUNTIES.DBF")
        ' A handle of 0 is the only failure checked here. The pointers are left unresolved, and
        ' the caller's Finally block sees 0 and does not call CloseDatabase.
        If _stateCounties = 0 Then
            Return False
        End If

        ' Field pointers are looked up against the handle just returned, so they must be resolved
        ' after every open and before any read, write or key build. If this call throws,
        ' _stateCounties is already nonzero, so the Finally block of the public caller still
        ' closes the file.
        Set_Field_Pointers()
        ' A True result here means there is a nonzero handle and that all pointers have been
        ' resolved against it. Every public method assumes both before it calls SelectTag and
        ' builds a key.
        Return True

    End Function


    ''' <summary>
    ''' Safe to call more than once. It does nothing when the handle is already 0, and it leaves the
    ''' handle at 0 so later checks in Finally blocks see the table as closed.
    ''' </summary>
    Private Sub CloseDatabase()
        If _stateCounties <> 0 Then
            ' The result of the engine's close is not inspected. The handle is cleared below
            ' whatever that call returns.
            Call _dbEngine.CloseDatabase(_stateCounties)
        End If

        ' The reset to 0 is what the public methods' Finally blocks test, so it must stay even
        ' though the close call is guarded.
        _stateCounties = 0

    End Sub

    ''' <summary>
    ''' Only "T", in either case, maps to True. Every other text, including "Y" and an empty string,
    ''' maps to False. A value of Nothing throws NullReferenceException at ToUpper.
    ''' </summary>
    Private Function ConvertToBoolean(value As String) As Boolean
        ' The whole string is compared after upper-casing, with nothing trimmed. So "t" matches,
        ' but "true" becomes "TRUE" and does not, and " T" with a leading space does not match
        ' either.
        If value.ToUpper() = "T" Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
