' Holds the configuration of one state or county as a flat set of public properties, each reading
' and writing exactly one private field, with no methods, events or constructors beyond the
' implicit public parameterless one. The values fall into location keys, the D, M and R payee
' blocks of 1201, three ProMo integers, the 1202 to 1205 blocks, a four-group tier grid for 1204,
' and two trailing integers. Because it is a class, every variable holding an instance shares the
' same fields, so an edit made through one reference shows through all of them. No member carries
' a serialization attribute, so under XmlSerializer each public property would map to an element
' of the same name.
Imports System.Xml.Serialization


''' <summary>
''' Plain record of one state's or county's closing settings. Every member is a public
''' read/write property over its own private field. No setter validates, defaults or
''' cross-checks anything, so whatever a caller or loader assigns is kept exactly as given,
''' including negatives, zero and Nothing.
''' </summary>
Public Class StateCounty
    ''' <summary>
    ''' Until assigned, String fields hold Nothing, Integer and Double fields hold 0 and the
    ''' Boolean holds False. Code reading a new or partly filled record has to allow for Nothing
    ''' strings, not just "". Every field is a String, Integer, Double or Boolean, so a value
    ''' returned by a getter can't be changed in place; the record changes only through its
    ''' setters.
    ''' </summary>
    Private _StateAbbr As String
    ''' <summary>
    ''' Nothing ties CountyName to StateAbbr or CityName. A record may hold a county with no city, a
    ''' city with no county, or neither, and each combination is kept as assigned. No check is made
    ''' that the county lies in the state.
    ''' </summary>
    Private _CountyName As String
    ''' <summary>
    ''' Strings are stored untrimmed, so "Oak " with a trailing space and "Oak" are different values
    ''' to a plain = comparison. Any normalisation has to happen before the setter is called or in
    ''' the code that compares.
    ''' </summary>
    Private _CityName As String
    ''' <summary>
    ''' CountryID and CountyNum are strings, so "01" and "1" stay distinct values and leading
    ''' zeros are kept. Matching on them is a string comparison, not a numeric one.
    ''' </summary>
    Private _CountryID As String
    ''' <summary>
    ''' Because CountyNum is text, sorting records by it goes character by character: "10" comes
    ''' before "9", and "010" before "10". Numeric order needs the value converted first, and CInt
    ''' throws InvalidCastException for text that isn't a number.
    ''' </summary>
    Private _CountyNum As String
    ''' <summary>
    ''' The 1201 group repeats one pattern three times, with D, M and R prefixes: a payee, an
    ''' address, an Integer page count and two Double charges. The page count holds whole
    ''' numbers only; the charges can hold fractions.
    ''' </summary>
    Private _DPayee1201 As String
    Private _DAddrs1201 As String
    ''' <summary>
    ''' Assigning a Double to this Integer goes through Visual Basic's conversion, which rounds to
    ''' the nearest whole number and sends exact halves to the even neighbour: 2.5 becomes 2, 3.5
    ''' becomes 4 and 2.7 becomes 3. A value beyond the Integer range of roughly plus or minus 2.1
    ''' billion throws OverflowException before the setter runs.
    ''' </summary>
    Private _DPageQ1201 As Integer
    ''' <summary>
    ''' DPage11201, DAfter1201 and DPageQ1201 are stored independently. No member here derives one
    ''' from another or combines them into a total, so any charge built from the three is worked out
    ''' by the code that reads them.
    ''' </summary>
    Private _DPage11201 As Double
    Private _DAfter1201 As Double
    ''' <summary>
    ''' The M block is a separate copy of the D block, not an override of it. An M member that was
    ''' never assigned reads Nothing or 0 even when its D counterpart is filled, so any fallback
    ''' from M to D has to be written by the reader.
    ''' </summary>
    Private _MPayee1201 As String
    Private _MAddrs1201 As String
    Private _MPageQ1201 As Integer
    Private _MPage11201 As Double
    Private _MAfter1201 As Double
    ''' <summary>
    ''' The R block likewise shares nothing with D or M. Giving all three blocks the same payee
    ''' takes three separate assignments, and changing one later leaves the other two as they were.
    ''' </summary>
    Private _RPayee1201 As String
    Private _RAddrs1201 As String
    Private _RPageQ1201 As Integer
    Private _RPage11201 As Double
    Private _RAfter1201 As Double
    ''' <summary>
    ''' CityProMo, CntyProMo and AssmProMo are Integers, so fractions can't be stored; a Double
    ''' assigned here is converted and loses its fractional part.
    ''' </summary>
    Private _CityProMo As Integer
    Private _CntyProMo As Integer
    Private _AssmProMo As Integer
    ''' <summary>
    ''' The 1202 and 1203 groups each have a D block (Based, Assum, Round, Factr, Per, CkPay,
    ''' Addrs, SlrCg, Exemp, UDs, UDc) and an M block with the same members minus Based. Code
    ''' that walks the blocks generically must not expect an MBased member.
    ''' </summary>
    Private _DBased1202 As String
    ''' <summary>
    ''' If a String member such as DAssum1202 holds a number as text, converting it with CDbl
    ''' follows the current culture. For example, "1,5" parses as 15 where the comma groups
    ''' thousands and as 1.5 where it marks decimals. Storing the value as text keeps whatever the
    ''' caller typed, with no parsing at assignment time.
    ''' </summary>
    Private _DAssum1202 As String
    ''' <summary>
    ''' Round, Factr, Per, Exemp and UDc values in every group are Double. Binary floating point
    ''' holds a value such as 0.1 inexactly, so comparing a stored rate or exemption with =
    ''' against a freshly typed value can miss by a tiny difference.
    ''' </summary>
    Private _DRound1202 As Double
    Private _DFactr1202 As Double
    ''' <summary>
    ''' Nothing fixes the scale of a Per value: 5 and 0.05 are both stored exactly as given. The
    ''' meaning is settled only by the code that reads it, and mixing the two scales across records
    ''' gives results a factor of 100 apart.
    ''' </summary>
    Private _DPer1202 As Double
    Private _DCkPay1202 As String
    Private _DAddrs1202 As String
    Private _DSlrCg1202 As String
    Private _DExemp1202 As Double
    ''' <summary>
    ''' DUDs1202 and DUDc1202 are set separately. A record can carry UDs text with UDc left at 0, or
    ''' a non-zero UDc with UDs still Nothing, and no member checks that the pair is filled
    ''' together.
    ''' </summary>
    Private _DUDs1202 As String
    Private _DUDc1202 As Double
    Private _MAssum1202 As String
    Private _MRound1202 As Double
    Private _MFactr1202 As Double
    Private _MPer1202 As Double
    Private _MCkPay1202 As String
    Private _MAddrs1202 As String
    Private _MSlrCg1202 As String
    Private _MExemp1202 As Double
    Private _MUDs1202 As String
    Private _MUDc1202 As Double
    ''' <summary>
    ''' The 1203 fields repeat the 1202 names with only the suffix changed, and they share the same
    ''' types. An accessor that names a field with the wrong suffix still compiles and reads or
    ''' writes the neighbouring group, so each getter and setter must use the field carrying its own
    ''' number.
    ''' </summary>
    Private _DBased1203 As String
    Private _DAssum1203 As String
    Private _DRound1203 As Double
    Private _DFactr1203 As Double
    Private _DPer1203 As Double
    Private _DCkPay1203 As String
    Private _DAddrs1203 As String
    Private _DSlrCg1203 As String
    Private _DExemp1203 As Double
    Private _DUDs1203 As String
    Private _DUDc1203 As Double
    Private _MAssum1203 As String
    Private _MRound1203 As Double
    Private _MFactr1203 As Double
    ''' <summary>
    ''' The M-block Per of 1203 is separate from the D-block one. A record can hold DPer1203 = 5 and
    ''' MPer1203 = 0.05 side by side, and nothing here reconciles the two scales.
    ''' </summary>
    Private _MPer1203 As Double
    ''' <summary>
    ''' MExces1203 exists only in the 1203 M block; no other block here has an Exces member.
    ''' </summary>
    Private _MExces1203 As String
    ''' <summary>
    ''' Like the other CkPay and Addrs members, MCkPay1203 and MAddrs1203 are plain strings with no
    ''' length limit. Text of any length, including embedded line breaks, is kept whole.
    ''' </summary>
    Private _MCkPay1203 As String
    Private _MAddrs1203 As String
    Private _MSlrCg1203 As String
    Private _MExemp1203 As Double
    Private _MUDs1203 As String
    Private _MUDc1203 As Double
    ''' <summary>
    ''' The 1204 group has only a D block, and it adds DDesc, which the 1202 and 1203 D blocks
    ''' lack. Its SlrCg member is Boolean, while the same-named member in 1202, 1203 and 1205 is
    ''' a String, so code copying SlrCg across blocks needs a conversion here.
    ''' </summary>
    Private _DDesc1204 As String
    ''' <summary>
    ''' DBased1204 and DAssum1204 belong to the D block. The grid's group headers use the separately
    ''' stored Base1204_n and Assu1204_n, and nothing copies one into the other.
    ''' </summary>
    Private _DBased1204 As String
    Private _DAssum1204 As String
    Private _DRound1204 As Double
    Private _DFactr1204 As Double
    Private _DPer1204 As Double
    Private _DCkPay1204 As String
    Private _DAddrs1204 As String
    ''' <summary>
    ''' Being Boolean, an unset DSlrCg1204 reads False and can't be told apart from an explicit
    ''' False. The String SlrCg members can show unset as Nothing.
    ''' </summary>
    Private _DSlrCg1204 As Boolean
    Private _DExemp1204 As Double
    Private _DUDs1204 As String
    ''' <summary>
    ''' DUDc1204, like every Double here, can hold NaN. Once NaN is stored, a test such as DUDc1204
    ''' = DUDc1204 is False, so code that spots an unchanged value by equality would treat a NaN as
    ''' always changed.
    ''' </summary>
    Private _DUDc1204 As Double
    ''' <summary>
    ''' Tier grid for 1204: four groups, each with Desc, Base and Assu strings and six rows of
    ''' Frm, To, Rnd, Ftr and Per. In a row's name the digit after the underscore is the row (0
    ''' to 5) and the last digit is the group (1 to 4), matching that group's Desc suffix. For
    ''' example, Frm1204_23 is row 2 of group 3.
    ''' </summary>
    Private _Desc1204_1 As String
    ''' <summary>
    ''' Base and Assu here are spelled differently from the D block's Based and Assum. Code that
    ''' maps members by name between a group header and the D block needs an explicit table rather
    ''' than a shared suffix rule.
    ''' </summary>
    Private _Base1204_1 As String
    Private _Assu1204_1 As String
    ''' <summary>
    ''' Nothing here keeps Frm at or below To, the rows in ascending order, or the ranges free
    ''' of gaps and overlap. A row never assigned keeps 0 in all five values, so an unused row
    ''' reads as a 0 to 0 range with zero rates.
    ''' </summary>
    Private _Frm1204_01 As Double
    ''' <summary>
    ''' This code doesn't decide whether a boundary value belongs to the row whose To it equals or
    ''' to the row whose Frm it equals. If row 0 runs from 0 to 1000 and row 1 from 1000 to 5000, an
    ''' amount of exactly 1000 matches both. The reader's choice of &lt; or &lt;= settles which row
    ''' applies.
    ''' </summary>
    Private _To1204_01 As Double
    ''' <summary>
    ''' Row Rnd, Ftr and Per values are separate from DRound1204, DFactr1204 and DPer1204. An unset
    ''' row reads 0 for each of them, whatever the D block holds, so the D values don't act as
    ''' defaults for the grid.
    ''' </summary>
    Private _Rnd1204_01 As Double
    Private _Ftr1204_01 As Double
    Private _Per1204_01 As Double
    ''' <summary>
    ''' The grid is separate named fields, not an array. A seventh row or a fifth group means
    ''' new fields and properties, plus updating every place that reads the existing ones by
    ''' name.
    ''' </summary>
    Private _Frm1204_11 As Double
    Private _To1204_11 As Double
    Private _Rnd1204_11 As Double
    Private _Ftr1204_11 As Double
    Private _Per1204_11 As Double
    ''' <summary>
    ''' Double holds every whole number exactly up to 9,007,199,254,740,992, so whole-number bounds
    ''' such as 250000 compare exactly. Fractional bounds can differ: a stored 0.3 is not equal to a
    ''' computed 0.1 + 0.2, which comes out as 0.30000000000000004.
    ''' </summary>
    Private _Frm1204_21 As Double
    Private _To1204_21 As Double
    Private _Rnd1204_21 As Double
    Private _Ftr1204_21 As Double
    Private _Per1204_21 As Double
    Private _Frm1204_31 As Double
    Private _To1204_31 As Double
    Private _Rnd1204_31 As Double
    Private _Ftr1204_31 As Double
    Private _Per1204_31 As Double
    Private _Frm1204_41 As Double
    Private _To1204_41 As Double
    Private _Rnd1204_41 As Double
    Private _Ftr1204_41 As Double
    Private _Per1204_41 As Double
    Private _Frm1204_51 As Double
    Private _To1204_51 As Double
    Private _Rnd1204_51 As Double
    Private _Ftr1204_51 As Double
    Private _Per1204_51 As Double
    ''' <summary>
    ''' Group 2 mirrors group 1 member for member; only the trailing digit changes to 2, e.g.
    ''' Frm1204_02 through Frm1204_52.
    ''' </summary>
    Private _Desc1204_2 As String
    ''' <summary>
    ''' No member marks a group as in use. A group never filled reads Nothing in its three strings
    ''' and 0 in all thirty Doubles, which looks the same as a group deliberately set to those
    ''' values. A reader that skips empty groups has to decide for itself what counts as empty.
    ''' </summary>
    Private _Base1204_2 As String
    Private _Assu1204_2 As String
    Private _Frm1204_02 As Double
    Private _To1204_02 As Double
    Private _Rnd1204_02 As Double
    Private _Ftr1204_02 As Double
    Private _Per1204_02 As Double
    Private _Frm1204_12 As Double
    Private _To1204_12 As Double
    Private _Rnd1204_12 As Double
    Private _Ftr1204_12 As Double
    Private _Per1204_12 As Double
    Private _Frm1204_22 As Double
    Private _To1204_22 As Double
    Private _Rnd1204_22 As Double
    Private _Ftr1204_22 As Double
    Private _Per1204_22 As Double
    Private _Frm1204_32 As Double
    Private _To1204_32 As Double
    Private _Rnd1204_32 As Double
    Private _Ftr1204_32 As Double
    Private _Per1204_32 As Double
    Private _Frm1204_42 As Double
    Private _To1204_42 As Double
    Private _Rnd1204_42 As Double
    Private _Ftr1204_42 As Double
    Private _Per1204_42 As Double
    Private _Frm1204_52 As Double
    Private _To1204_52 As Double
    Private _Rnd1204_52 As Double
    Private _Ftr1204_52 As Double
    Private _Per1204_52 As Double
    ''' <summary>
    ''' Group 3 follows the same layout, with trailing digit 3.
    ''' </summary>
    Private _Desc1204_3 As String
    ''' <summary>
    ''' Across the four groups the grid holds 132 fields: three strings per group plus six rows of
    ''' five Doubles, so 4 × (3 + 30). Adding one column to every row therefore means 24 new fields
    ''' and 24 new properties.
    ''' </summary>
    Private _Base1204_3 As String
    Private _Assu1204_3 As String
    Private _Frm1204_03 As Double
    Private _To1204_03 As Double
    Private _Rnd1204_03 As Double
    Private _Ftr1204_03 As Double
    Private _Per1204_03 As Double
    Private _Frm1204_13 As Double
    Private _To1204_13 As Double
    Private _Rnd1204_13 As Double
    Private _Ftr1204_13 As Double
    Private _Per1204_13 As Double
    Private _Frm1204_23 As Double
    Private _To1204_23 As Double
    Private _Rnd1204_23 As Double
    Private _Ftr1204_23 As Double
    Private _Per1204_23 As Double
    Private _Frm1204_33 As Double
    Private _To1204_33 As Double
    Private _Rnd1204_33 As Double
    Private _Ftr1204_33 As Double
    Private _Per1204_33 As Double
    Private _Frm1204_43 As Double
    Private _To1204_43 As Double
    Private _Rnd1204_43 As Double
    Private _Ftr1204_43 As Double
    Private _Per1204_43 As Double
    Private _Frm1204_53 As Double
    Private _To1204_53 As Double
    Private _Rnd1204_53 As Double
    Private _Ftr1204_53 As Double
    Private _Per1204_53 As Double
    ''' <summary>
    ''' Group 4 follows the same layout, with trailing digit 4. It is the last group the grid
    ''' provides.
    ''' </summary>
    Private _Desc1204_4 As String
    Private _Base1204_4 As String
    Private _Assu1204_4 As String
    Private _Frm1204_04 As Double
    Private _To1204_04 As Double
    Private _Rnd1204_04 As Double
    Private _Ftr1204_04 As Double
    Private _Per1204_04 As Double
    Private _Frm1204_14 As Double
    Private _To1204_14 As Double
    Private _Rnd1204_14 As Double
    Private _Ftr1204_14 As Double
    Private _Per1204_14 As Double
    Private _Frm1204_24 As Double
    Private _To1204_24 As Double
    Private _Rnd1204_24 As Double
    Private _Ftr1204_24 As Double
    Private _Per1204_24 As Double
    Private _Frm1204_34 As Double
    Private _To1204_34 As Double
    Private _Rnd1204_34 As Double
    Private _Ftr1204_34 As Double
    Private _Per1204_34 As Double
    Private _Frm1204_44 As Double
    Private _To1204_44 As Double
    Private _Rnd1204_44 As Double
    Private _Ftr1204_44 As Double
    Private _Per1204_44 As Double
    Private _Frm1204_54 As Double
    Private _To1204_54 As Double
    Private _Rnd1204_54 As Double
    Private _Ftr1204_54 As Double
    Private _Per1204_54 As Double
    ''' <summary>
    ''' The 1205 group is a D block only, with the same member names as the 1204 D block. Its
    ''' SlrCg is a String, and it has no tier grid of its own.
    ''' </summary>
    Private _DDesc1205 As String
    ''' <summary>
    ''' DDesc1205 is independent of DDesc1204. Equal descriptions in both blocks are two separately
    ''' stored strings, and editing one leaves the other unchanged.
    ''' </summary>
    Private _DBased1205 As String
    Private _DAssum1205 As String
    Private _DRound1205 As Double
    Private _DFactr1205 As Double
    Private _DPer1205 As Double
    Private _DCkPay1205 As String
    Private _DAddrs1205 As String
    ''' <summary>
    ''' Turning this String into a Boolean, for comparison with DSlrCg1204, uses CBool. CBool
    ''' accepts "True" and "False" in any letter case, and numeric text such as "1" (True) or "0"
    ''' (False), but throws InvalidCastException for text like "Y". Going the other way, CStr(True)
    ''' yields "True".
    ''' </summary>
    Private _DSlrCg1205 As String
    Private _DExemp1205 As Double
    Private _DUDs1205 As String
    Private _DUDc1205 As Double
    ''' <summary>
    ''' ClerkPayee and USEINSTRMT are Integers that default to 0. Nothing here limits them to a
    ''' range or checks them against any other member.
    ''' </summary>
    Private _ClerkPayee As Integer
    ''' <summary>
    ''' Being an Integer rather than a Boolean, USEINSTRMT can carry any whole value. Code that
    ''' treats it as a flag has to decide what non-zero values other than 1 mean.
    ''' </summary>
    Private _USEINSTRMT As Integer

    ''' <summary>
    ''' No length, case or format is enforced. Under an ordinal comparison an upper-case and a
    ''' lower-case form of the same abbreviation are different values.
    ''' </summary>
    Public Property StateAbbr() As String
        Get
            ' The getter returns whatever the setter last stored. After a load, a Nothing here is
            ' the only sign that this String member was never filled.
            Return _StateAbbr
        End Get
        Set(value As String)
            ' The setter assigns unconditionally, even when the new value equals the old one. The
            ' class implements no interface and raises no event, so bound controls or caches
            ' aren't told that a value changed and must read it again.
            _StateAbbr = value
        End Set
    End Property

    Public Property CountyName() As String
        Get
            Return _CountyName
        End Get
        Set(value As String)
            _CountyName = value
        End Set
    End Property

    Public Property CityName() As String
        Get
            Return _CityName
        End Get
        Set(value As String)
            _CityName = value
        End Set
    End Property

    ''' <summary>
    ''' Under XmlSerializer, a String property that is still Nothing is left out of the output. An
    ''' empty string is written as an empty element and read back as "", so the difference between
    ''' Nothing and empty survives a round trip for each String member.
    ''' </summary>
    Public Property CountryID() As String
        Get
            Return _CountryID
        End Get
        Set(value As String)
            _CountryID = value
        End Set
    End Property

    ''' <summary>
    ''' CountyNum is read and written only as text, so a caller holding a numeric county number has
    ''' to format it first. CStr(7) gives "7", not "07"; zero padding must be applied explicitly,
    ''' for example with 7.ToString("00").
    ''' </summary>
    Public Property CountyNum() As String
        Get
            Return _CountyNum
        End Get
        Set(value As String)
            _CountyNum = value
        End Set
    End Property

    ''' <summary>
    ''' DPayee1201 accepts any string, including one made only of spaces, and nothing here tells a
    ''' blank payee from a real one. A reader testing for a missing payee should cover Nothing, ""
    ''' and white space, as String.IsNullOrWhiteSpace does.
    ''' </summary>
    Public Property DPayee1201() As String
        Get
            Return _DPayee1201
        End Get
        Set(value As String)
            _DPayee1201 = value
        End Set
    End Property

    Public Property DAddrs1201() As String
        Get
            Return _DAddrs1201
        End Get
        Set(value As String)
            _DAddrs1201 = value
        End Set
    End Property

    ''' <summary>
    ''' A negative or zero page count is stored and returned unchanged. Any limit has to be
    ''' applied by the code that uses it.
    ''' </summary>
    Public Property DPageQ1201() As Integer
        Get
            Return _DPageQ1201
        End Get
        Set(value As Integer)
            _DPageQ1201 = value
        End Set
    End Property

    ''' <summary>
    ''' A Double setter accepts PositiveInfinity, NegativeInfinity and NaN as well as negative
    ''' values. Later arithmetic with them yields Infinity or NaN rather than an exception, and so
    ''' does dividing a Double by a zero member.
    ''' </summary>
    Public Property DPage11201() As Double
        Get
            Return _DPage11201
        End Get
        Set(value As Double)
            _DPage11201 = value
        End Set
    End Property

    ''' <summary>
    ''' DAfter1201 and the other Double charges carry about 15 to 17 significant digits, so a charge
    ''' such as 12.35 is stored as the nearest binary value. Rounding for display with Math.Round(x,
    ''' 2) gives 12.35 back, but summing many such values can drift in the last places.
    ''' </summary>
    Public Property DAfter1201() As Double
        Get
            Return _DAfter1201
        End Get
        Set(value As Double)
            _DAfter1201 = value
        End Set
    End Property

    Public Property MPayee1201() As String
        Get
            Return _MPayee1201
        End Get
        Set(value As String)
            _MPayee1201 = value
        End Set
    End Property

    Public Property MAddrs1201() As String
        Get
            Return _MAddrs1201
        End Get
        Set(value As String)
            _MAddrs1201 = value
        End Set
    End Property

    ''' <summary>
    ''' A zero MPageQ1201 can't be told apart from one never assigned, because both read 0. A reader
    ''' that needs to know whether the value was set has to track that elsewhere.
    ''' </summary>
    Public Property MPageQ1201() As Integer
        Get
            Return _MPageQ1201
        End Get
        Set(value As Integer)
            _MPageQ1201 = value
        End Set
    End Property

    Public Property MPage11201() As Double
        Get
            Return _MPage11201
        End Get
        Set(value As Double)
            _MPage11201 = value
        End Set
    End Property

    Public Property MAfter1201() As Double
        Get
            Return _MAfter1201
        End Get
        Set(value As Double)
            _MAfter1201 = value
        End Set
    End Property

    Public Property RPayee1201() As String
        Get
            Return _RPayee1201
        End Get
        Set(value As String)
            _RPayee1201 = value
        End Set
    End Property

    Public Property RAddrs1201() As String
        Get
            Return _RAddrs1201
        End Get
        Set(value As String)
            _RAddrs1201 = value
        End Set
    End Property

    Public Property RPageQ1201() As Integer
        Get
            Return _RPageQ1201
        End Get
        Set(value As Integer)
            _RPageQ1201 = value
        End Set
    End Property

    Public Property RPage11201() As Double
        Get
            Return _RPage11201
        End Get
        Set(value As Double)
            _RPage11201 = value
        End Set
    End Property

    Public Property RAfter1201() As Double
        Get
            Return _RAfter1201
        End Get
        Set(value As Double)
            _RAfter1201 = value
        End Set
    End Property

    ''' <summary>
    ''' Assigning a Long or Double above 2,147,483,647 to CityProMo throws OverflowException during
    ''' the conversion. This happens before the setter body runs, so the stored value stays what it
    ''' was.
    ''' </summary>
    Public Property CityProMo() As Integer
        Get
            Return _CityProMo
        End Get
        Set(value As Integer)
            _CityProMo = value
        End Set
    End Property

    Public Property CntyProMo() As Integer
        Get
            Return _CntyProMo
        End Get
        Set(value As Integer)
            _CntyProMo = value
        End Set
    End Property

    ''' <summary>
    ''' AssmProMo is a separate Integer from CityProMo and CntyProMo. Nothing sums the three or
    ''' keeps them in step.
    ''' </summary>
    Public Property AssmProMo() As Integer
        Get
            Return _AssmProMo
        End Get
        Set(value As Integer)
            _AssmProMo = value
        End Set
    End Property

    Public Property DBased1202() As String
        Get
            Return _DBased1202
        End Get
        Set(value As String)
            _DBased1202 = value
        End Set
    End Property

    Public Property DAssum1202() As String
        Get
            Return _DAssum1202
        End Get
        Set(value As String)
            _DAssum1202 = value
        End Set
    End Property

    ''' <summary>
    ''' DRound1202 is held exactly as given, whether 0.01 or 5. Nothing here applies it to any
    ''' amount, and a zero, which is also the default, gives the reader no sign whether it was set.
    ''' </summary>
    Public Property DRound1202() As Double
        Get
            Return _DRound1202
        End Get
        Set(value As Double)
            _DRound1202 = value
        End Set
    End Property

    Public Property DFactr1202() As Double
        Get
            Return _DFactr1202
        End Get
        Set(value As Double)
            _DFactr1202 = value
        End Set
    End Property

    Public Property DPer1202() As Double
        Get
            Return _DPer1202
        End Get
        Set(value As Double)
            _DPer1202 = value
        End Set
    End Property

    Public Property DCkPay1202() As String
        Get
            Return _DCkPay1202
        End Get
        Set(value As String)
            _DCkPay1202 = value
        End Set
    End Property

    Public Property DAddrs1202() As String
        Get
            Return _DAddrs1202
        End Get
        Set(value As String)
            _DAddrs1202 = value
        End Set
    End Property

    ''' <summary>
    ''' DSlrCg1202 and MSlrCg1202 are Strings, so "True", "true" and "Y" are three different stored
    ''' values. Comparing them with = in Visual Basic is case-sensitive under the default Option
    ''' Compare Binary.
    ''' </summary>
    Public Property DSlrCg1202() As String
        Get
            Return _DSlrCg1202
        End Get
        Set(value As String)
            _DSlrCg1202 = value
        End Set
    End Property

    ''' <summary>
    ''' A negative Exemp is kept. Subtracting it from an amount would raise that amount: 1000 minus
    ''' -50 gives 1050.
    ''' </summary>
    Public Property DExemp1202() As Double
        Get
            Return _DExemp1202
        End Get
        Set(value As Double)
            _DExemp1202 = value
        End Set
    End Property

    Public Property DUDs1202() As String
        Get
            Return _DUDs1202
        End Get
        Set(value As String)
            _DUDs1202 = value
        End Set
    End Property

    Public Property DUDc1202() As Double
        Get
            Return _DUDc1202
        End Get
        Set(value As Double)
            _DUDc1202 = value
        End Set
    End Property

    ''' <summary>
    ''' M block of 1202 starts here. Unlike the D block above, there is no Based property for
    ''' it.
    ''' </summary>
    Public Property MAssum1202() As String
        Get
            Return _MAssum1202
        End Get
        Set(value As String)
            _MAssum1202 = value
        End Set
    End Property

    Public Property MRound1202() As Double
        Get
            Return _MRound1202
        End Get
        Set(value As Double)
            _MRound1202 = value
        End Set
    End Property

    Public Property MFactr1202() As Double
        Get
            Return _MFactr1202
        End Get
        Set(value As Double)
            _MFactr1202 = value
        End Set
    End Property

    Public Property MPer1202() As Double
        Get
            Return _MPer1202
        End Get
        Set(value As Double)
            _MPer1202 = value
        End Set
    End Property

    Public Property MCkPay1202() As String
        Get
            Return _MCkPay1202
        End Get
        Set(value As String)
            _MCkPay1202 = value
        End Set
    End Property

    Public Property MAddrs1202() As String
        Get
            Return _MAddrs1202
        End Get
        Set(value As String)
            _MAddrs1202 = value
        End Set
    End Property

    Public Property MSlrCg1202() As String
        Get
            Return _MSlrCg1202
        End Get
        Set(value As String)
            _MSlrCg1202 = value
        End Set
    End Property

    Public Property MExemp1202() As Double
        Get
            Return _MExemp1202
        End Get
        Set(value As Double)
            _MExemp1202 = value
        End Set
    End Property

    Public Property MUDs1202() As String
        Get
            Return _MUDs1202
        End Get
        Set(value As String)
            _MUDs1202 = value
        End Set
    End Property

    Public Property MUDc1202() As Double
        Get
            Return _MUDc1202
        End Get
        Set(value As Double)
            _MUDc1202 = value
        End Set
    End Property

    ''' <summary>
    ''' DBased1203 is independent of DBased1202. Filling one group leaves every member of the other
    ''' at Nothing or 0.
    ''' </summary>
    Public Property DBased1203() As String
        Get
            Return _DBased1203
        End Get
        Set(value As String)
            _DBased1203 = value
        End Set
    End Property

    Public Property DAssum1203() As String
        Get
            Return _DAssum1203
        End Get
        Set(value As String)
            _DAssum1203 = value
        End Set
    End Property

    Public Property DRound1203() As Double
        Get
            Return _DRound1203
        End Get
        Set(value As Double)
            _DRound1203 = value
        End Set
    End Property

    Public Property DFactr1203() As Double
        Get
            Return _DFactr1203
        End Get
        Set(value As Double)
            _DFactr1203 = value
        End Set
    End Property

    Public Property DPer1203() As Double
        Get
            Return _DPer1203
        End Get
        Set(value As Double)
            _DPer1203 = value
        End Set
    End Property

    Public Property DCkPay1203() As String
        Get
            Return _DCkPay1203
        End Get
        Set(value As String)
            _DCkPay1203 = value
        End Set
    End Property

    Public Property DAddrs1203() As String
        Get
            Return _DAddrs1203
        End Get
        Set(value As String)
            _DAddrs1203 = value
        End Set
    End Property

    Public Property DSlrCg1203() As String
        Get
            Return _DSlrCg1203
        End Get
        Set(value As String)
            _DSlrCg1203 = value
        End Set
    End Property

    Public Property DExemp1203() As Double
        Get
            Return _DExemp1203
        End Get
        Set(value As Double)
            _DExemp1203 = value
        End Set
    End Property

    Public Property DUDs1203() As String
        Get
            Return _DUDs1203
        End Get
        Set(value As String)
            _DUDs1203 = value
        End Set
    End Property

    Public Property DUDc1203() As Double
        Get
            Return _DUDc1203
        End Get
        Set(value As Double)
            _DUDc1203 = value
        End Set
    End Property

    Public Property MAssum1203() As String
        Get
            Return _MAssum1203
        End Get
        Set(value As String)
            _MAssum1203 = value
        End Set
    End Property

    Public Property MRound1203() As Double
        Get
            Return _MRound1203
        End Get
        Set(value As Double)
            _MRound1203 = value
        End Set
    End Property

    Public Property MFactr1203() As Double
        Get
            Return _MFactr1203
        End Get
        Set(value As Double)
            _MFactr1203 = value
        End Set
    End Property

    Public Property MPer1203() As Double
        Get
            Return _MPer1203
        End Get
        Set(value As Double)
            _MPer1203 = value
        End Set
    End Property

    ''' <summary>
    ''' Only block with an Exces property; generic code over the M blocks must treat its absence
    ''' elsewhere as normal.
    ''' </summary>
    Public Property MExces1203() As String
        Get
            Return _MExces1203
        End Get
        Set(value As String)
            _MExces1203 = value
        End Set
    End Property

    Public Property MCkPay1203() As String
        Get
            Return _MCkPay1203
        End Get
        Set(value As String)
            _MCkPay1203 = value
        End Set
    End Property

    Public Property MAddrs1203() As String
        Get
            Return _MAddrs1203
        End Get
        Set(value As String)
            _MAddrs1203 = value
        End Set
    End Property

    Public Property MSlrCg1203() As String
        Get
            Return _MSlrCg1203
        End Get
        Set(value As String)
            _MSlrCg1203 = value
        End Set
    End Property

    Public Property MExemp1203() As Double
        Get
            Return _MExemp1203
        End Get
        Set(value As Double)
            _MExemp1203 = value
        End Set
    End Property

    Public Property MUDs1203() As String
        Get
            Return _MUDs1203
        End Get
        Set(value As String)
            _MUDs1203 = value
        End Set
    End Property

    Public Property MUDc1203() As Double
        Get
            Return _MUDc1203
        End Get
        Set(value As Double)
            _MUDc1203 = value
        End Set
    End Property

    ''' <summary>
    ''' DDesc1204 is unrelated to the grid's Desc1204_1 through Desc1204_4, and setting one changes
    ''' none of the others.
    ''' </summary>
    Public Property DDesc1204() As String
        Get
            Return _DDesc1204
        End Get
        Set(value As String)
            _DDesc1204 = value
        End Set
    End Property

    Public Property DBased1204() As String
        Get
            Return _DBased1204
        End Get
        Set(value As String)
            _DBased1204 = value
        End Set
    End Property

    Public Property DAssum1204() As String
        Get
            Return _DAssum1204
        End Get
        Set(value As String)
            _DAssum1204 = value
        End Set
    End Property

    ''' <summary>
    ''' DRound1204 sits beside the grid's 24 Rnd values. Nothing here says which of them applies to
    ''' a given amount, and each is stored whether or not the others are set.
    ''' </summary>
    Public Property DRound1204() As Double
        Get
            Return _DRound1204
        End Get
        Set(value As Double)
            _DRound1204 = value
        End Set
    End Property

    Public Property DFactr1204() As Double
        Get
            Return _DFactr1204
        End Get
        Set(value As Double)
            _DFactr1204 = value
        End Set
    End Property

    Public Property DPer1204() As Double
        Get
            Return _DPer1204
        End Get
        Set(value As Double)
            _DPer1204 = value
        End Set
    End Property

    Public Property DCkPay1204() As String
        Get
            Return _DCkPay1204
        End Get
        Set(value As String)
            _DCkPay1204 = value
        End Set
    End Property

    Public Property DAddrs1204() As String
        Get
            Return _DAddrs1204
        End Get
        Set(value As String)
            _DAddrs1204 = value
        End Set
    End Property

    ''' <summary>
    ''' Returns False when never assigned, the same as an explicit False.
    ''' </summary>
    Public Property DSlrCg1204() As Boolean
        Get
            ' Under XmlSerializer a Boolean is always written, as "true" or "false". An unset
            ' value is therefore saved as false and reads back as an explicit False.
            Return _DSlrCg1204
        End Get
        Set(value As Boolean)
            _DSlrCg1204 = value
        End Set
    End Property

    Public Property DExemp1204() As Double
        Get
            Return _DExemp1204
        End Get
        Set(value As Double)
            _DExemp1204 = value
        End Set
    End Property

    Public Property DUDs1204() As String
        Get
            Return _DUDs1204
        End Get
        Set(value As String)
            _DUDs1204 = value
        End Set
    End Property

    Public Property DUDc1204() As Double
        Get
            Return _DUDc1204
        End Get
        Set(value As Double)
            _DUDc1204 = value
        End Set
    End Property

    ''' <summary>
    ''' Group 1 header: Desc, Base and Assu apply to the six rows that follow, which share the
    ''' trailing digit 1.
    ''' </summary>
    Public Property Desc1204_1() As String
        Get
            Return _Desc1204_1
        End Get
        Set(value As String)
            _Desc1204_1 = value
        End Set
    End Property

    ''' <summary>
    ''' Base1204_1 and Assu1204_1 are free text. Nothing checks them against DBased1204, DAssum1204
    ''' or the other groups' headers.
    ''' </summary>
    Public Property Base1204_1() As String
        Get
            Return _Base1204_1
        End Get
        Set(value As String)
            _Base1204_1 = value
        End Set
    End Property

    Public Property Assu1204_1() As String
        Get
            Return _Assu1204_1
        End Get
        Set(value As String)
            _Assu1204_1 = value
        End Set
    End Property

    ''' <summary>
    ''' Row 0 of group 1. Its bounds and rates are independent values; changing Frm here does
    ''' not move To here or Frm in row 1.
    ''' </summary>
    Public Property Frm1204_01() As Double
        Get
            Return _Frm1204_01
        End Get
        Set(value As Double)
            _Frm1204_01 = value
        End Set
    End Property

    ''' <summary>
    ''' To1204_01 may be set below Frm1204_01. A reader testing Frm &lt;= amount And amount &lt;= To
    ''' would then match no amount at all in that row, since the condition can't hold for any value.
    ''' </summary>
    Public Property To1204_01() As Double
        Get
            Return _To1204_01
        End Get
        Set(value As Double)
            _To1204_01 = value
        End Set
    End Property

    ''' <summary>
    ''' Rnd1204_01 defaults to 0, as does every row value. A reader that divides by a row's Rnd or
    ''' Ftr gets Infinity or NaN for an unset row rather than an exception, because Double division
    ''' by zero doesn't throw.
    ''' </summary>
    Public Property Rnd1204_01() As Double
        Get
            Return _Rnd1204_01
        End Get
        Set(value As Double)
            _Rnd1204_01 = value
        End Set
    End Property

    Public Property Ftr1204_01() As Double
        Get
            Return _Ftr1204_01
        End Get
        Set(value As Double)
            _Ftr1204_01 = value
        End Set
    End Property

    Public Property Per1204_01() As Double
        Get
            Return _Per1204_01
        End Get
        Set(value As Double)
            _Per1204_01 = value
        End Set
    End Property

    ''' <summary>
    ''' Row 1 of group 1. Its Frm isn't tied to row 0's To, so moving a shared boundary means
    ''' setting both properties to keep the rows adjoining.
    ''' </summary>
    Public Property Frm1204_11() As Double
        Get
            Return _Frm1204_11
        End Get
        Set(value As Double)
            _Frm1204_11 = value
        End Set
    End Property

    Public Property To1204_11() As Double
        Get
            Return _To1204_11
        End Get
        Set(value As Double)
            _To1204_11 = value
        End Set
    End Property

    Public Property Rnd1204_11() As Double
        Get
            Return _Rnd1204_11
        End Get
        Set(value As Double)
            _Rnd1204_11 = value
        End Set
    End Property

    Public Property Ftr1204_11() As Double
        Get
            Return _Ftr1204_11
        End Get
        Set(value As Double)
            _Ftr1204_11 = value
        End Set
    End Property

    Public Property Per1204_11() As Double
        Get
            Return _Per1204_11
        End Get
        Set(value As Double)
            _Per1204_11 = value
        End Set
    End Property

    Public Property Frm1204_21() As Double
        Get
            Return _Frm1204_21
        End Get
        Set(value As Double)
            _Frm1204_21 = value
        End Set
    End Property

    Public Property To1204_21() As Double
        Get
            Return _To1204_21
        End Get
        Set(value As Double)
            _To1204_21 = value
        End Set
    End Property

    Public Property Rnd1204_21() As Double
        Get
            Return _Rnd1204_21
        End Get
        Set(value As Double)
            _Rnd1204_21 = value
        End Set
    End Property

    Public Property Ftr1204_21() As Double
        Get
            Return _Ftr1204_21
        End Get
        Set(value As Double)
            _Ftr1204_21 = value
        End Set
    End Property

    Public Property Per1204_21() As Double
        Get
            Return _Per1204_21
        End Get
        Set(value As Double)
            _Per1204_21 = value
        End Set
    End Property

    Public Property Frm1204_31() As Double
        Get
            Return _Frm1204_31
        End Get
        Set(value As Double)
            _Frm1204_31 = value
        End Set
    End Property

    Public Property To1204_31() As Double
        Get
            Return _To1204_31
        End Get
        Set(value As Double)
            _To1204_31 = value
        End Set
    End Property

    Public Property Rnd1204_31() As Double
        Get
            Return _Rnd1204_31
        End Get
        Set(value As Double)
            _Rnd1204_31 = value
        End Set
    End Property

    Public Property Ftr1204_31() As Double
        Get
            Return _Ftr1204_31
        End Get
        Set(value As Double)
            _Ftr1204_31 = value
        End Set
    End Property

    Public Property Per1204_31() As Double
        Get
            Return _Per1204_31
        End Get
        Set(value As Double)
            _Per1204_31 = value
        End Set
    End Property

    Public Property Frm1204_41() As Double
        Get
            Return _Frm1204_41
        End Get
        Set(value As Double)
            _Frm1204_41 = value
        End Set
    End Property

    Public Property To1204_41() As Double
        Get
            Return _To1204_41
        End Get
        Set(value As Double)
            _To1204_41 = value
        End Set
    End Property

    Public Property Rnd1204_41() As Double
        Get
            Return _Rnd1204_41
        End Get
        Set(value As Double)
            _Rnd1204_41 = value
        End Set
    End Property

    Public Property Ftr1204_41() As Double
        Get
            Return _Ftr1204_41
        End Get
        Set(value As Double)
            _Ftr1204_41 = value
        End Set
    End Property

    Public Property Per1204_41() As Double
        Get
            Return _Per1204_41
        End Get
        Set(value As Double)
            _Per1204_41 = value
        End Set
    End Property

    ''' <summary>
    ''' Row 5 is the last row of group 1. There is no seventh row to hold a further range, so
    ''' amounts above To1204_51 match no row unless the reader handles them.
    ''' </summary>
    Public Property Frm1204_51() As Double
        Get
            Return _Frm1204_51
        End Get
        Set(value As Double)
            _Frm1204_51 = value
        End Set
    End Property

    Public Property To1204_51() As Double
        Get
            Return _To1204_51
        End Get
        Set(value As Double)
            _To1204_51 = value
        End Set
    End Property

    Public Property Rnd1204_51() As Double
        Get
            Return _Rnd1204_51
        End Get
        Set(value As Double)
            _Rnd1204_51 = value
        End Set
    End Property

    Public Property Ftr1204_51() As Double
        Get
            Return _Ftr1204_51
        End Get
        Set(value As Double)
            _Ftr1204_51 = value
        End Set
    End Property

    Public Property Per1204_51() As Double
        Get
            Return _Per1204_51
        End Get
        Set(value As Double)
            _Per1204_51 = value
        End Set
    End Property

    ''' <summary>
    ''' Group 2's header begins here. Its Desc, Base and Assu are separate strings from group 1's,
    ''' so an unfilled group 2 reads Nothing for all three even when group 1 is complete.
    ''' </summary>
    Public Property Desc1204_2() As String
        Get
            Return _Desc1204_2
        End Get
        Set(value As String)
            _Desc1204_2 = value
        End Set
    End Property

    Public Property Base1204_2() As String
        Get
            Return _Base1204_2
        End Get
        Set(value As String)
            _Base1204_2 = value
        End Set
    End Property

    Public Property Assu1204_2() As String
        Get
            Return _Assu1204_2
        End Get
        Set(value As String)
            _Assu1204_2 = value
        End Set
    End Property

    ''' <summary>
    ''' Row 0 of group 2 is named with the row digit 0 followed by the group digit 2. A member name
    ''' built at run time, for reflection or CallByName, must put the row digit before the group
    ''' digit; Frm1204_20 matches no member and the lookup fails.
    ''' </summary>
    Public Property Frm1204_02() As Double
        Get
            Return _Frm1204_02
        End Get
        Set(value As Double)
            _Frm1204_02 = value
        End Set
    End Property

    Public Property To1204_02() As Double
        Get
            Return _To1204_02
        End Get
        Set(value As Double)
            _To1204_02 = value
        End Set
    End Property

    Public Property Rnd1204_02() As Double
        Get
            Return _Rnd1204_02
        End Get
        Set(value As Double)
            _Rnd1204_02 = value
        End Set
    End Property

    Public Property Ftr1204_02() As Double
        Get
            Return _Ftr1204_02
        End Get
        Set(value As Double)
            _Ftr1204_02 = value
        End Set
    End Property

    Public Property Per1204_02() As Double
        Get
            Return _Per1204_02
        End Get
        Set(value As Double)
            _Per1204_02 = value
        End Set
    End Property

    Public Property Frm1204_12() As Double
        Get
            Return _Frm1204_12
        End Get
        Set(value As Double)
            _Frm1204_12 = value
        End Set
    End Property

    Public Property To1204_12() As Double
        Get
            Return _To1204_12
        End Get
        Set(value As Double)
            _To1204_12 = value
        End Set
    End Property

    Public Property Rnd1204_12() As Double
        Get
            Return _Rnd1204_12
        End Get
        Set(value As Double)
            _Rnd1204_12 = value
        End Set
    End Property

    Public Property Ftr1204_12() As Double
        Get
            Return _Ftr1204_12
        End Get
        Set(value As Double)
            _Ftr1204_12 = value
        End Set
    End Property

    Public Property Per1204_12() As Double
        Get
            Return _Per1204_12
        End Get
        Set(value As Double)
            _Per1204_12 = value
        End Set
    End Property

    Public Property Frm1204_22() As Double
        Get
            Return _Frm1204_22
        End Get
        Set(value As Double)
            _Frm1204_22 = value
        End Set
    End Property

    Public Property To1204_22() As Double
        Get
            Return _To1204_22
        End Get
        Set(value As Double)
            _To1204_22 = value
        End Set
    End Property

    Public Property Rnd1204_22() As Double
        Get
            Return _Rnd1204_22
        End Get
        Set(value As Double)
            _Rnd1204_22 = value
        End Set
    End Property

    Public Property Ftr1204_22() As Double
        Get
            Return _Ftr1204_22
        End Get
        Set(value As Double)
            _Ftr1204_22 = value
        End Set
    End Property

    Public Property Per1204_22() As Double
        Get
            Return _Per1204_22
        End Get
        Set(value As Double)
            _Per1204_22 = value
        End Set
    End Property

    Public Property Frm1204_32() As Double
        Get
            Return _Frm1204_32
        End Get
        Set(value As Double)
            _Frm1204_32 = value
        End Set
    End Property

    Public Property To1204_32() As Double
        Get
            Return _To1204_32
        End Get
        Set(value As Double)
            _To1204_32 = value
        End Set
    End Property

    Public Property Rnd1204_32() As Double
        Get
            Return _Rnd1204_32
        End Get
        Set(value As Double)
            _Rnd1204_32 = value
        End Set
    End Property

    Public Property Ftr1204_32() As Double
        Get
            Return _Ftr1204_32
        End Get
        Set(value As Double)
            _Ftr1204_32 = value
        End Set
    End Property

    Public Property Per1204_32() As Double
        Get
            Return _Per1204_32
        End Get
        Set(value As Double)
            _Per1204_32 = value
        End Set
    End Property

    Public Property Frm1204_42() As Double
        Get
            Return _Frm1204_42
        End Get
        Set(value As Double)
            _Frm1204_42 = value
        End Set
    End Property

    Public Property To1204_42() As Double
        Get
            Return _To1204_42
        End Get
        Set(value As Double)
            _To1204_42 = value
        End Set
    End Property

    Public Property Rnd1204_42() As Double
        Get
            Return _Rnd1204_42
        End Get
        Set(value As Double)
            _Rnd1204_42 = value
        End Set
    End Property

    Public Property Ftr1204_42() As Double
        Get
            Return _Ftr1204_42
        End Get
        Set(value As Double)
            _Ftr1204_42 = value
        End Set
    End Property

    Public Property Per1204_42() As Double
        Get
            Return _Per1204_42
        End Get
        Set(value As Double)
            _Per1204_42 = value
        End Set
    End Property

    Public Property Frm1204_52() As Double
        Get
            Return _Frm1204_52
        End Get
        Set(value As Double)
            _Frm1204_52 = value
        End Set
    End Property

    Public Property To1204_52() As Double
        Get
            Return _To1204_52
        End Get
        Set(value As Double)
            _To1204_52 = value
        End Set
    End Property

    Public Property Rnd1204_52() As Double
        Get
            Return _Rnd1204_52
        End Get
        Set(value As Double)
            _Rnd1204_52 = value
        End Set
    End Property

    Public Property Ftr1204_52() As Double
        Get
            Return _Ftr1204_52
        End Get
        Set(value As Double)
            _Ftr1204_52 = value
        End Set
    End Property

    Public Property Per1204_52() As Double
        Get
            Return _Per1204_52
        End Get
        Set(value As Double)
            _Per1204_52 = value
        End Set
    End Property

    ''' <summary>
    ''' Groups 3 and 4 take no values from groups 1 and 2. Each starts with Nothing headers and zero
    ''' rows until its own properties are set.
    ''' </summary>
    Public Property Desc1204_3() As String
        Get
            Return _Desc1204_3
        End Get
        Set(value As String)
            _Desc1204_3 = value
        End Set
    End Property

    Public Property Base1204_3() As String
        Get
            Return _Base1204_3
        End Get
        Set(value As String)
            _Base1204_3 = value
        End Set
    End Property

    Public Property Assu1204_3() As String
        Get
            Return _Assu1204_3
        End Get
        Set(value As String)
            _Assu1204_3 = value
        End Set
    End Property

    Public Property Frm1204_03() As Double
        Get
            Return _Frm1204_03
        End Get
        Set(value As Double)
            _Frm1204_03 = value
        End Set
    End Property

    Public Property To1204_03() As Double
        Get
            Return _To1204_03
        End Get
        Set(value As Double)
            _To1204_03 = value
        End Set
    End Property

    Public Property Rnd1204_03() As Double
        Get
            Return _Rnd1204_03
        End Get
        Set(value As Double)
            _Rnd1204_03 = value
        End Set
    End Property

    Public Property Ftr1204_03() As Double
        Get
            Return _Ftr1204_03
        End Get
        Set(value As Double)
            _Ftr1204_03 = value
        End Set
    End Property

    Public Property Per1204_03() As Double
        Get
            Return _Per1204_03
        End Get
        Set(value As Double)
            _Per1204_03 = value
        End Set
    End Property

    Public Property Frm1204_13() As Double
        Get
            Return _Frm1204_13
        End Get
        Set(value As Double)
            _Frm1204_13 = value
        End Set
    End Property

    Public Property To1204_13() As Double
        Get
            Return _To1204_13
        End Get
        Set(value As Double)
            _To1204_13 = value
        End Set
    End Property

    Public Property Rnd1204_13() As Double
        Get
            Return _Rnd1204_13
        End Get
        Set(value As Double)
            _Rnd1204_13 = value
        End Set
    End Property

    Public Property Ftr1204_13() As Double
        Get
            Return _Ftr1204_13
        End Get
        Set(value As Double)
            _Ftr1204_13 = value
        End Set
    End Property

    Public Property Per1204_13() As Double
        Get
            Return _Per1204_13
        End Get
        Set(value As Double)
            _Per1204_13 = value
        End Set
    End Property

    Public Property Frm1204_23() As Double
        Get
            Return _Frm1204_23
        End Get
        Set(value As Double)
            _Frm1204_23 = value
        End Set
    End Property

    Public Property To1204_23() As Double
        Get
            Return _To1204_23
        End Get
        Set(value As Double)
            _To1204_23 = value
        End Set
    End Property

    Public Property Rnd1204_23() As Double
        Get
            Return _Rnd1204_23
        End Get
        Set(value As Double)
            _Rnd1204_23 = value
        End Set
    End Property

    Public Property Ftr1204_23() As Double
        Get
            Return _Ftr1204_23
        End Get
        Set(value As Double)
            _Ftr1204_23 = value
        End Set
    End Property

    Public Property Per1204_23() As Double
        Get
            Return _Per1204_23
        End Get
        Set(value As Double)
            _Per1204_23 = value
        End Set
    End Property

    Public Property Frm1204_33() As Double
        Get
            Return _Frm1204_33
        End Get
        Set(value As Double)
            _Frm1204_33 = value
        End Set
    End Property

    Public Property To1204_33() As Double
        Get
            Return _To1204_33
        End Get
        Set(value As Double)
            _To1204_33 = value
        End Set
    End Property

    Public Property Rnd1204_33() As Double
        Get
            Return _Rnd1204_33
        End Get
        Set(value As Double)
            _Rnd1204_33 = value
        End Set
    End Property

    Public Property Ftr1204_33() As Double
        Get
            Return _Ftr1204_33
        End Get
        Set(value As Double)
            _Ftr1204_33 = value
        End Set
    End Property

    Public Property Per1204_33() As Double
        Get
            Return _Per1204_33
        End Get
        Set(value As Double)
            _Per1204_33 = value
        End Set
    End Property

    Public Property Frm1204_43() As Double
        Get
            Return _Frm1204_43
        End Get
        Set(value As Double)
            _Frm1204_43 = value
        End Set
    End Property

    Public Property To1204_43() As Double
        Get
            Return _To1204_43
        End Get
        Set(value As Double)
            _To1204_43 = value
        End Set
    End Property

    Public Property Rnd1204_43() As Double
        Get
            Return _Rnd1204_43
        End Get
        Set(value As Double)
            _Rnd1204_43 = value
        End Set
    End Property

    Public Property Ftr1204_43() As Double
        Get
            Return _Ftr1204_43
        End Get
        Set(value As Double)
            _Ftr1204_43 = value
        End Set
    End Property

    Public Property Per1204_43() As Double
        Get
            Return _Per1204_43
        End Get
        Set(value As Double)
            _Per1204_43 = value
        End Set
    End Property

    Public Property Frm1204_53() As Double
        Get
            Return _Frm1204_53
        End Get
        Set(value As Double)
            _Frm1204_53 = value
        End Set
    End Property

    Public Property To1204_53() As Double
        Get
            Return _To1204_53
        End Get
        Set(value As Double)
            _To1204_53 = value
        End Set
    End Property

    Public Property Rnd1204_53() As Double
        Get
            Return _Rnd1204_53
        End Get
        Set(value As Double)
            _Rnd1204_53 = value
        End Set
    End Property

    Public Property Ftr1204_53() As Double
        Get
            Return _Ftr1204_53
        End Get
        Set(value As Double)
            _Ftr1204_53 = value
        End Set
    End Property

    Public Property Per1204_53() As Double
        Get
            Return _Per1204_53
        End Get
        Set(value As Double)
            _Per1204_53 = value
        End Set
    End Property

    Public Property Desc1204_4() As String
        Get
            Return _Desc1204_4
        End Get
        Set(value As String)
            _Desc1204_4 = value
        End Set
    End Property

    Public Property Base1204_4() As String
        Get
            Return _Base1204_4
        End Get
        Set(value As String)
            _Base1204_4 = value
        End Set
    End Property

    Public Property Assu1204_4() As String
        Get
            Return _Assu1204_4
        End Get
        Set(value As String)
            _Assu1204_4 = value
        End Set
    End Property

    Public Property Frm1204_04() As Double
        Get
            Return _Frm1204_04
        End Get
        Set(value As Double)
            _Frm1204_04 = value
        End Set
    End Property

    Public Property To1204_04() As Double
        Get
            Return _To1204_04
        End Get
        Set(value As Double)
            _To1204_04 = value
        End Set
    End Property

    Public Property Rnd1204_04() As Double
        Get
            Return _Rnd1204_04
        End Get
        Set(value As Double)
            _Rnd1204_04 = value
        End Set
    End Property

    Public Property Ftr1204_04() As Double
        Get
            Return _Ftr1204_04
        End Get
        Set(value As Double)
            _Ftr1204_04 = value
        End Set
    End Property

    Public Property Per1204_04() As Double
        Get
            Return _Per1204_04
        End Get
        Set(value As Double)
            _Per1204_04 = value
        End Set
    End Property

    Public Property Frm1204_14() As Double
        Get
            Return _Frm1204_14
        End Get
        Set(value As Double)
            _Frm1204_14 = value
        End Set
    End Property

    Public Property To1204_14() As Double
        Get
            Return _To1204_14
        End Get
        Set(value As Double)
            _To1204_14 = value
        End Set
    End Property

    Public Property Rnd1204_14() As Double
        Get
            Return _Rnd1204_14
        End Get
        Set(value As Double)
            _Rnd1204_14 = value
        End Set
    End Property

    Public Property Ftr1204_14() As Double
        Get
            Return _Ftr1204_14
        End Get
        Set(value As Double)
            _Ftr1204_14 = value
        End Set
    End Property

    Public Property Per1204_14() As Double
        Get
            Return _Per1204_14
        End Get
        Set(value As Double)
            _Per1204_14 = value
        End Set
    End Property

    Public Property Frm1204_24() As Double
        Get
            Return _Frm1204_24
        End Get
        Set(value As Double)
            _Frm1204_24 = value
        End Set
    End Property

    Public Property To1204_24() As Double
        Get
            Return _To1204_24
        End Get
        Set(value As Double)
            _To1204_24 = value
        End Set
    End Property

    Public Property Rnd1204_24() As Double
        Get
            Return _Rnd1204_24
        End Get
        Set(value As Double)
            _Rnd1204_24 = value
        End Set
    End Property

    Public Property Ftr1204_24() As Double
        Get
            Return _Ftr1204_24
        End Get
        Set(value As Double)
            _Ftr1204_24 = value
        End Set
    End Property

    Public Property Per1204_24() As Double
        Get
            Return _Per1204_24
        End Get
        Set(value As Double)
            _Per1204_24 = value
        End Set
    End Property

    Public Property Frm1204_34() As Double
        Get
            Return _Frm1204_34
        End Get
        Set(value As Double)
            _Frm1204_34 = value
        End Set
    End Property

    Public Property To1204_34() As Double
        Get
            Return _To1204_34
        End Get
        Set(value As Double)
            _To1204_34 = value
        End Set
    End Property

    Public Property Rnd1204_34() As Double
        Get
            Return _Rnd1204_34
        End Get
        Set(value As Double)
            _Rnd1204_34 = value
        End Set
    End Property

    Public Property Ftr1204_34() As Double
        Get
            Return _Ftr1204_34
        End Get
        Set(value As Double)
            _Ftr1204_34 = value
        End Set
    End Property

    Public Property Per1204_34() As Double
        Get
            Return _Per1204_34
        End Get
        Set(value As Double)
            _Per1204_34 = value
        End Set
    End Property

    Public Property Frm1204_44() As Double
        Get
            Return _Frm1204_44
        End Get
        Set(value As Double)
            _Frm1204_44 = value
        End Set
    End Property

    Public Property To1204_44() As Double
        Get
            Return _To1204_44
        End Get
        Set(value As Double)
            _To1204_44 = value
        End Set
    End Property

    Public Property Rnd1204_44() As Double
        Get
            Return _Rnd1204_44
        End Get
        Set(value As Double)
            _Rnd1204_44 = value
        End Set
    End Property

    Public Property Ftr1204_44() As Double
        Get
            Return _Ftr1204_44
        End Get
        Set(value As Double)
            _Ftr1204_44 = value
        End Set
    End Property

    Public Property Per1204_44() As Double
        Get
            Return _Per1204_44
        End Get
        Set(value As Double)
            _Per1204_44 = value
        End Set
    End Property

    ''' <summary>
    ''' Row 5 of group 4 is the last row of the grid. Frm1204_54 through Per1204_54 complete the 132
    ''' grid fields.
    ''' </summary>
    Public Property Frm1204_54() As Double
        Get
            Return _Frm1204_54
        End Get
        Set(value As Double)
            _Frm1204_54 = value
        End Set
    End Property

    Public Property To1204_54() As Double
        Get
            Return _To1204_54
        End Get
        Set(value As Double)
            _To1204_54 = value
        End Set
    End Property

    Public Property Rnd1204_54() As Double
        Get
            Return _Rnd1204_54
        End Get
        Set(value As Double)
            _Rnd1204_54 = value
        End Set
    End Property

    Public Property Ftr1204_54() As Double
        Get
            Return _Ftr1204_54
        End Get
        Set(value As Double)
            _Ftr1204_54 = value
        End Set
    End Property

    Public Property Per1204_54() As Double
        Get
            Return _Per1204_54
        End Get
        Set(value As Double)
            _Per1204_54 = value
        End Set
    End Property

    ''' <summary>
    ''' D-only block, like 1204. SlrCg in this block is a String (see DSlrCg1205 below), not a
    ''' Boolean.
    ''' </summary>
    Public Property DDesc1205() As String
        Get
            Return _DDesc1205
        End Get
        Set(value As String)
            _DDesc1205 = value
        End Set
    End Property

    ''' <summary>
    ''' DBased1205 and DAssum1205 are distinct from their 1204 equivalents. Copying the 1204 D block
    ''' into 1205 means assigning each member, and DSlrCg1204 must be converted from Boolean to
    ''' String on the way; CStr(False), for example, gives "False".
    ''' </summary>
    Public Property DBased1205() As String
        Get
            Return _DBased1205
        End Get
        Set(value As String)
            _DBased1205 = value
        End Set
    End Property

    Public Property DAssum1205() As String
        Get
            Return _DAssum1205
        End Get
        Set(value As String)
            _DAssum1205 = value
        End Set
    End Property

    Public Property DRound1205() As Double
        Get
            Return _DRound1205
        End Get
        Set(value As Double)
            _DRound1205 = value
        End Set
    End Property

    Public Property DFactr1205() As Double
        Get
            Return _DFactr1205
        End Get
        Set(value As Double)
            _DFactr1205 = value
        End Set
    End Property

    Public Property DPer1205() As Double
        Get
            Return _DPer1205
        End Get
        Set(value As Double)
            _DPer1205 = value
        End Set
    End Property

    Public Property DCkPay1205() As String
        Get
            Return _DCkPay1205
        End Get
        Set(value As String)
            _DCkPay1205 = value
        End Set
    End Property

    Public Property DAddrs1205() As String
        Get
            Return _DAddrs1205
        End Get
        Set(value As String)
            _DAddrs1205 = value
        End Set
    End Property

    ''' <summary>
    ''' DSlrCg1205 stays Nothing until assigned, unlike the Boolean DSlrCg1204, which always reads
    ''' True or False. Code that passes it to CBool should first decide how to treat Nothing.
    ''' </summary>
    Public Property DSlrCg1205() As String
        Get
            Return _DSlrCg1205
        End Get
        Set(value As String)
            _DSlrCg1205 = value
        End Set
    End Property

    Public Property DExemp1205() As Double
        Get
            Return _DExemp1205
        End Get
        Set(value As Double)
            _DExemp1205 = value
        End Set
    End Property

    Public Property DUDs1205() As String
        Get
            Return _DUDs1205
        End Get
        Set(value As String)
            _DUDs1205 = value
        End Set
    End Property

    Public Property DUDc1205() As Double
        Get
            Return _DUDc1205
        End Get
        Set(value As Double)
            _DUDc1205 = value
        End Set
    End Property

    ''' <summary>
    ''' ClerkPayee is an Integer, not a String like DPayee1201, MPayee1201 and RPayee1201, so it
    ''' can't hold a payee name. Nothing here links its value to any of those payee strings.
    ''' </summary>
    Public Property ClerkPayee() As Integer
        Get
            Return _ClerkPayee
        End Get
        Set(value As Integer)
            _ClerkPayee = value
        End Set
    End Property

    ''' <summary>
    ''' This is the last member of the record. There is no Clone, Equals or ToString override, so
    ''' two instances with identical values are unequal under Object.Equals, and copying one means
    ''' assigning every property in turn.
    ''' </summary>
    Public Property USEINSTRMT() As Integer
        Get
            Return _USEINSTRMT
        End Get
        Set(value As Integer)
            _USEINSTRMT = value
        End Set
    End Property

End Class
