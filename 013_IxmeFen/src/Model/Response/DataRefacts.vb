' Holds one recording office's data as it arrives in an XML response, as a flat set of strings
' plus one Error value. An XmlSerializer creates the object, calls the setter of each property
' whose name matches a child element, and leaves the other properties untouched; callers then read
' the getters. Each property reads and writes only its own private field, so no property affects
' another and the calls can come in any order. The attributes on the class, not its code, shape
' how the serializer, the debugger and the designer treat it.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace Model.Response


''' <summary>
''' One recording office's entry read from XML. Every value is kept as the raw string from the
''' response, fees and tax amounts included. Nothing here checks or converts them, so callers parse
''' the text and must handle Nothing, empty text and non-numeric values.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class DataRefacts
    Inherits Object
    
    ''' <summary>
    ''' The private field names play no part in the XML element names. SerializableAttribute's
    ''' runtime serialization does record them, so renaming a field breaks instances serialized
    ''' before the rename.
    ''' </summary>
    Private sTABBRField As String
    
    ''' <summary>
    ''' The class declares no constructor and no field initializers, so every backing field starts
    ''' as Nothing. A newly created instance therefore reports Nothing for every string, not an
    ''' empty string, until a setter runs.
    ''' </summary>
    Private rOFFICEField As String
    
    Private cOUNTYField As String
    
    Private pAGEField As String
    
    Private pAGEKEY2Field As String
    
    Private pHONEField As String
    
    Private eXTField As String
    
    Private fAXField As String
    
    Private tIMEZONEField As String
    
    Private aTTNField As String
    
    Private dEPTField As String
    
    Private pAYEEField As String
    
    Private fEEPAYField As String
    
    Private mADDR1Field As String
    
    Private mADDR2Field As String
    
    Private mCITYSTField As String
    
    Private mCITYField As String
    
    Private mZIPField As String
    
    Private cADDR1Field As String
    
    Private cADDR2Field As String
    
    Private cCITYSTField As String
    
    Private cCITYField As String
    
    Private cZIPField As String
    
    Private hOURSField As String
    
    Private tITLEField As String
    
    Private tATField As String
    
    Private tATNUMField As String
    
    Private dEEDField As String
    
    Private mORTGAGEField As String
    
    Private cOUNTYFIPSField As String
    
    Private lASTUPDField As String
    
    Private dEEDDESCField As String
    
    ''' <summary>
    ''' The fields have no locking. Assigning a String reference is atomic, so a reader on another
    ''' thread sees either the old or the new value of one field. It may still see a fee already
    ''' updated while its CD still holds the previous value.
    ''' </summary>
    Private dEEDFEEField As String
    
    Private dEEDCDField As String
    
    Private mORTDESCField As String
    
    Private mORTFEEField As String
    
    Private mORTCDField As String
    
    Private aMFEEField As String
    
    Private aMCDField As String
    
    Private aSSNDESCField As String
    
    Private aSSNFEEField As String
    
    Private aSSNCDField As String
    
    Private sATDESCField As String
    
    Private sATFEEField As String
    
    Private sATCDField As String
    
    Private aDDPGFEEField As String
    
    Private aDDPGCDField As String
    
    Private nONSTDFEEField As String
    
    Private nSCDField As String
    
    Private sMPRNTFEEField As String
    
    Private sMPRCDField As String
    
    Private lEGALFEEField As String
    
    Private lEGALCDField As String
    
    Private aDDTYPE1Field As String
    
    Private aDDFEE1Field As String
    
    Private aDDCD1Field As String
    
    Private aDDTYPE2Field As String
    
    Private aDDFEE2Field As String
    
    Private aDDCD2Field As String
    
    Private aDDTYPE3Field As String
    
    Private aDDFEE3Field As String
    
    Private aDDCD3Field As String
    
    Private aDDTYPE4Field As String
    
    Private aDDFEE4Field As String
    
    Private aDDCD4Field As String
    
    Private aDDTYPE5Field As String
    
    Private aDDFEE5Field As String
    
    Private aDDCD5Field As String
    
    Private aDDTYPE6Field As String
    
    Private aDDFEE6Field As String
    
    Private aDDCD6Field As String
    
    ''' <summary>
    ''' The numbered DESC fields belong to the three tax slots. The DEED, MORT, ASSN, SAT and SUBORD
    ''' descriptions each have their own prefixed field instead.
    ''' </summary>
    Private dESC1Field As String
    
    Private tAX1Field As String
    
    Private tAX1CDField As String
    
    Private dESC2Field As String
    
    Private tAX2Field As String
    
    Private tAX2CDField As String
    
    Private dESC3Field As String
    
    Private tAX3Field As String
    
    Private tAX3CDField As String
    
    Private tAXNOTEField As String
    
    Private sEARCHField As String
    
    Private cOPYFEEField As String
    
    Private cOPYCD1Field As String
    
    Private cOPYFEE2Field As String
    
    Private cOPYCD2Field As String
    
    Private cERTFEEField As String
    
    Private cERTCDField As String
    
    Private dOCSYSTEMField As String
    
    Private dSEXAMPLEField As String
    
    Private fEENOTE1Field As String
    
    Private fEENOTE2Field As String
    
    Private fEENOTE3Field As String
    
    Private rECNOTE1Field As String
    
    Private rECNOTE2Field As String
    
    Private rECNOTE3Field As String
    
    Private bLASSNField As String
    
    Private bLRELField As String
    
    Private aRNUMField As String
    
    Private aRTYPEField As String
    
    Private dOCRETURNField As String
    
    Private sASEField As String
    
    Private sUBDOCSField As String
    
    Private lDINDField As String
    
    Private lDDESCField As String
    
    Private cAPFEEField As String
    
    Private cAPCDField As String
    
    Private c1Field As String
    
    Private pINField As String
    
    Private pINNAMEField As String
    
    Private pINONField As String
    
    Private pINFORMField As String
    
    Private pINNOTEField As String
    
    Private wEBADDRField As String
    
    Private fIPSBField As String
    
    Private uPDATEDField As String
    
    Private sUBORDDESCField As String
    
    Private sUBORDFEEField As String
    
    Private sUBORDCDField As String
    
    ''' <summary>
    ''' This is the only field not typed as String, so the notes on parsing text amounts do not
    ''' apply to it.
    ''' </summary>
    Private errorField As [Error]
    
    ''' <summary>
    ''' XmlSerializer writes elements in property declaration order, so moving a property changes
    ''' where its element appears in written XML. An element missing from a response leaves its
    ''' property Nothing. An element present but empty gives an empty string, so test for both.
    ''' </summary>
    Public Property STABBR() As String
        Get
            ' The getter returns the stored reference unchanged, with no trimming, case folding or
            ' defaulting, so the value read back is exactly what the setter received. The class
            ' carries DebuggerStepThroughAttribute, so stepping into this or any other accessor in
            ' the debugger passes straight over it.
            Return Me.sTABBRField
        End Get
        Set
            ' Setters accept any string, Nothing included, and overwrite the previous value
            ' without validation or notification. When writing, XmlSerializer omits the element
            ' for a property set to Nothing but writes an empty element for an empty string, so
            ' the two states survive a round trip.
            Me.sTABBRField = value
        End Set
    End Property
    
    ''' <summary>
    ''' No property carries an XmlElement attribute, so each element name is the property name
    ''' itself, matched case-sensitively. An element spelled rOffice would not bind here; the
    ''' serializer skips it and raises its UnknownElement event. Renaming a property therefore
    ''' silently drops that value on read.
    ''' </summary>
    Public Property ROFFICE() As String
        Get
            Return Me.rOFFICEField
        End Get
        Set
            Me.rOFFICEField = value
        End Set
    End Property
    
    ''' <summary>
    ''' COUNTY and COUNTYFIPS are stored independently, and nothing checks that the name and the
    ''' code describe the same place. Choose one of them as a lookup key rather than mixing the two.
    ''' </summary>
    Public Property COUNTY() As String
        Get
            Return Me.cOUNTYField
        End Get
        Set
            Me.cOUNTYField = value
        End Set
    End Property
    
    ''' <summary>
    ''' PAGE and PAGEKEY2 are unrelated strings as far as this class is concerned. Neither is parsed
    ''' as a number, so an ordinal text sort puts "10" before "9".
    ''' </summary>
    Public Property PAGE() As String
        Get
            Return Me.pAGEField
        End Get
        Set
            Me.pAGEField = value
        End Set
    End Property
    
    Public Property PAGEKEY2() As String
        Get
            Return Me.pAGEKEY2Field
        End Get
        Set
            Me.pAGEKEY2Field = value
        End Set
    End Property
    
    ''' <summary>
    ''' PHONE, EXT and FAX are kept apart with no formatting applied. Any joining of a number with
    ''' its extension is the caller's job, and that caller must cope with EXT being Nothing while
    ''' PHONE is set.
    ''' </summary>
    Public Property PHONE() As String
        Get
            Return Me.pHONEField
        End Get
        Set
            Me.pHONEField = value
        End Set
    End Property
    
    Public Property EXT() As String
        Get
            Return Me.eXTField
        End Get
        Set
            Me.eXTField = value
        End Set
    End Property
    
    Public Property FAX() As String
        Get
            Return Me.fAXField
        End Get
        Set
            Me.fAXField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The value is raw text with no conversion to a TimeZoneInfo. A caller that needs an offset
    ''' has to map the string itself and handle text it does not recognize.
    ''' </summary>
    Public Property TIMEZONE() As String
        Get
            Return Me.tIMEZONEField
        End Get
        Set
            Me.tIMEZONEField = value
        End Set
    End Property
    
    Public Property ATTN() As String
        Get
            Return Me.aTTNField
        End Get
        Set
            Me.aTTNField = value
        End Set
    End Property
    
    Public Property DEPT() As String
        Get
            Return Me.dEPTField
        End Get
        Set
            Me.dEPTField = value
        End Set
    End Property
    
    ''' <summary>
    ''' PAYEE and FEEPAY are separate strings, and nothing here requires one to be present when the
    ''' other is.
    ''' </summary>
    Public Property PAYEE() As String
        Get
            Return Me.pAYEEField
        End Get
        Set
            Me.pAYEEField = value
        End Set
    End Property
    
    Public Property FEEPAY() As String
        Get
            Return Me.fEEPAYField
        End Get
        Set
            Me.fEEPAYField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The M-prefixed address parts (MADDR1, MADDR2, MCITYST, MCITY, MZIP) and the C-prefixed ones
    ''' further down form two parallel sets of five strings. Nothing copies one set into the other
    ''' when one is empty, so a fallback from one address to the other has to be written by the
    ''' caller.
    ''' </summary>
    Public Property MADDR1() As String
        Get
            Return Me.mADDR1Field
        End Get
        Set
            Me.mADDR1Field = value
        End Set
    End Property
    
    Public Property MADDR2() As String
        Get
            Return Me.mADDR2Field
        End Get
        Set
            Me.mADDR2Field = value
        End Set
    End Property
    
    ''' <summary>
    ''' MCITYST and MCITY are separate strings. Nothing here keeps the combined value consistent
    ''' with the split one, so read the one you need rather than deriving one from the other.
    ''' </summary>
    Public Property MCITYST() As String
        Get
            Return Me.mCITYSTField
        End Get
        Set
            Me.mCITYSTField = value
        End Set
    End Property
    
    Public Property MCITY() As String
        Get
            Return Me.mCITYField
        End Get
        Set
            Me.mCITYField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The postal code is kept as text. A code such as "02134" converted with Integer.Parse becomes
    ''' 2134 and loses its leading zero, so compare and display it as a string.
    ''' </summary>
    Public Property MZIP() As String
        Get
            Return Me.mZIPField
        End Get
        Set
            Me.mZIPField = value
        End Set
    End Property
    
    Public Property CADDR1() As String
        Get
            Return Me.cADDR1Field
        End Get
        Set
            Me.cADDR1Field = value
        End Set
    End Property
    
    Public Property CADDR2() As String
        Get
            Return Me.cADDR2Field
        End Get
        Set
            Me.cADDR2Field = value
        End Set
    End Property
    
    ''' <summary>
    ''' CCITYST and CCITY follow the same rule as MCITYST and MCITY: two independent strings with
    ''' nothing keeping them in step.
    ''' </summary>
    Public Property CCITYST() As String
        Get
            Return Me.cCITYSTField
        End Get
        Set
            Me.cCITYSTField = value
        End Set
    End Property
    
    Public Property CCITY() As String
        Get
            Return Me.cCITYField
        End Get
        Set
            Me.cCITYField = value
        End Set
    End Property
    
    ''' <summary>
    ''' CZIP needs the same text-only handling as MZIP, for the same leading-zero reason.
    ''' </summary>
    Public Property CZIP() As String
        Get
            Return Me.cZIPField
        End Get
        Set
            Me.cZIPField = value
        End Set
    End Property
    
    ''' <summary>
    ''' HOURS is free text with no structure imposed, so it cannot be compared with a clock time
    ''' unless the caller parses it first.
    ''' </summary>
    Public Property HOURS() As String
        Get
            Return Me.hOURSField
        End Get
        Set
            Me.hOURSField = value
        End Set
    End Property
    
    Public Property TITLE() As String
        Get
            Return Me.tITLEField
        End Get
        Set
            Me.tITLEField = value
        End Set
    End Property
    
    ''' <summary>
    ''' TAT and TATNUM are separate, and TATNUM is not stored as a number either. Parse it with the
    ''' same care as the fee amounts, treating Nothing and empty text as no value.
    ''' </summary>
    Public Property TAT() As String
        Get
            Return Me.tATField
        End Get
        Set
            Me.tATField = value
        End Set
    End Property
    
    Public Property TATNUM() As String
        Get
            Return Me.tATNUMField
        End Get
        Set
            Me.tATNUMField = value
        End Set
    End Property
    
    ''' <summary>
    ''' DEED and MORTGAGE are independent of the DEEDDESC and MORTDESC groups below; none of these
    ''' members is derived from another.
    ''' </summary>
    Public Property DEED() As String
        Get
            Return Me.dEEDField
        End Get
        Set
            Me.dEEDField = value
        End Set
    End Property
    
    Public Property MORTGAGE() As String
        Get
            Return Me.mORTGAGEField
        End Get
        Set
            Me.mORTGAGEField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Codes are stored as text, so leading zeros survive. A value such as "01001" keeps all five
    ''' characters here, whereas Integer.Parse would return 1001.
    ''' </summary>
    Public Property COUNTYFIPS() As String
        Get
            Return Me.cOUNTYFIPSField
        End Get
        Set
            Me.cOUNTYFIPSField = value
        End Set
    End Property
    
    ''' <summary>
    ''' LASTUPD and UPDATED are both unparsed strings. Converting either to a date needs an explicit
    ''' format and culture, because DateTime.Parse under the current culture reads "03/04" as March
    ''' 4 on some machines and as 3 April on others.
    ''' </summary>
    Public Property LASTUPD() As String
        Get
            Return Me.lASTUPDField
        End Get
        Set
            Me.lASTUPDField = value
        End Set
    End Property
    
    ''' <summary>
    ''' DEEDDESC, DEEDFEE and DEEDCD form one set. The same DESC, FEE and CD pattern repeats for
    ''' MORT, ASSN, SAT and SUBORD, and several fees (AM, ADDPG, NS, SMPR, LEGAL, CAP, CERT) pair a
    ''' FEE with a CD without a DESC. Each part is independent, so a set can be partly filled.
    ''' </summary>
    Public Property DEEDDESC() As String
        Get
            Return Me.dEEDDESCField
        End Get
        Set
            Me.dEEDDESCField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The amount is text. If it uses a period as the decimal separator, parse it with the
    ''' invariant culture. Under a culture that uses the period for grouping, "25.00" parses as 2500
    ''' instead of 25.
    ''' </summary>
    Public Property DEEDFEE() As String
        Get
            Return Me.dEEDFEEField
        End Get
        Set
            Me.dEEDFEEField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Each CD sits beside its fee as a plain string. The class does not check that a CD is present
    ''' whenever its FEE is, so handle a fee with no CD and a CD with no fee.
    ''' </summary>
    Public Property DEEDCD() As String
        Get
            Return Me.dEEDCDField
        End Get
        Set
            Me.dEEDCDField = value
        End Set
    End Property
    
    Public Property MORTDESC() As String
        Get
            Return Me.mORTDESCField
        End Get
        Set
            Me.mORTDESCField = value
        End Set
    End Property
    
    ''' <summary>
    ''' To total the DEED, MORT, ASSN and SAT fees, each must be parsed first. Take DEEDFEE "25.00",
    ''' an empty MORTFEE and ASSNFEE as Nothing: a sum that counts empty text and Nothing as zero
    ''' gives 25. Decimal.Parse itself throws FormatException on the empty string and
    ''' ArgumentNullException on Nothing.
    ''' </summary>
    Public Property MORTFEE() As String
        Get
            Return Me.mORTFEEField
        End Get
        Set
            Me.mORTFEEField = value
        End Set
    End Property
    
    Public Property MORTCD() As String
        Get
            Return Me.mORTCDField
        End Get
        Set
            Me.mORTCDField = value
        End Set
    End Property
    
    ''' <summary>
    ''' AMFEE pairs with AMCD and has no DESC member, so a caller that lists fees with labels has to
    ''' supply its own label for this one.
    ''' </summary>
    Public Property AMFEE() As String
        Get
            Return Me.aMFEEField
        End Get
        Set
            Me.aMFEEField = value
        End Set
    End Property
    
    Public Property AMCD() As String
        Get
            Return Me.aMCDField
        End Get
        Set
            Me.aMCDField = value
        End Set
    End Property
    
    Public Property ASSNDESC() As String
        Get
            Return Me.aSSNDESCField
        End Get
        Set
            Me.aSSNDESCField = value
        End Set
    End Property
    
    Public Property ASSNFEE() As String
        Get
            Return Me.aSSNFEEField
        End Get
        Set
            Me.aSSNFEEField = value
        End Set
    End Property
    
    Public Property ASSNCD() As String
        Get
            Return Me.aSSNCDField
        End Get
        Set
            Me.aSSNCDField = value
        End Set
    End Property
    
    Public Property SATDESC() As String
        Get
            Return Me.sATDESCField
        End Get
        Set
            Me.sATDESCField = value
        End Set
    End Property
    
    Public Property SATFEE() As String
        Get
            Return Me.sATFEEField
        End Get
        Set
            Me.sATFEEField = value
        End Set
    End Property
    
    Public Property SATCD() As String
        Get
            Return Me.sATCDField
        End Get
        Set
            Me.sATCDField = value
        End Set
    End Property
    
    Public Property ADDPGFEE() As String
        Get
            Return Me.aDDPGFEEField
        End Get
        Set
            Me.aDDPGFEEField = value
        End Set
    End Property
    
    Public Property ADDPGCD() As String
        Get
            Return Me.aDDPGCDField
        End Get
        Set
            Me.aDDPGCDField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The code member for this fee is named NSCD, not NONSTDCD, and SMPRNTFEE likewise pairs with
    ''' SMPRCD. Property names are the element names, so these spellings must stay exactly as they
    ''' are for the values to load.
    ''' </summary>
    Public Property NONSTDFEE() As String
        Get
            Return Me.nONSTDFEEField
        End Get
        Set
            Me.nONSTDFEEField = value
        End Set
    End Property
    
    Public Property NSCD() As String
        Get
            Return Me.nSCDField
        End Get
        Set
            Me.nSCDField = value
        End Set
    End Property
    
    Public Property SMPRNTFEE() As String
        Get
            Return Me.sMPRNTFEEField
        End Get
        Set
            Me.sMPRNTFEEField = value
        End Set
    End Property
    
    Public Property SMPRCD() As String
        Get
            Return Me.sMPRCDField
        End Get
        Set
            Me.sMPRCDField = value
        End Set
    End Property
    
    Public Property LEGALFEE() As String
        Get
            Return Me.lEGALFEEField
        End Get
        Set
            Me.lEGALFEEField = value
        End Set
    End Property
    
    Public Property LEGALCD() As String
        Get
            Return Me.lEGALCDField
        End Get
        Set
            Me.lEGALCDField = value
        End Set
    End Property
    
    ''' <summary>
    ''' ADDTYPE, ADDFEE and ADDCD are six fixed numbered slots, not a list, and a seventh entry
    ''' would need new properties. Nothing here guarantees slots fill from 1 upward. Check all six
    ''' and skip empty ones instead of stopping at the first gap.
    ''' </summary>
    Public Property ADDTYPE1() As String
        Get
            Return Me.aDDTYPE1Field
        End Get
        Set
            Me.aDDTYPE1Field = value
        End Set
    End Property
    
    ''' <summary>
    ''' For example, with ADDFEE2 = "5", ADDFEE4 = "7.50" and the other four slots Nothing, a loop
    ''' over all six that skips Nothing and empty gives 12.50. A loop that stops at the empty
    ''' ADDFEE1 reports nothing at all.
    ''' </summary>
    Public Property ADDFEE1() As String
        Get
            Return Me.aDDFEE1Field
        End Get
        Set
            Me.aDDFEE1Field = value
        End Set
    End Property
    
    ''' <summary>
    ''' The slot number ties ADDTYPE1, ADDFEE1 and ADDCD1 together only by name. Nothing here stops
    ''' ADDFEE1 from holding a value while ADDTYPE1 is Nothing.
    ''' </summary>
    Public Property ADDCD1() As String
        Get
            Return Me.aDDCD1Field
        End Get
        Set
            Me.aDDCD1Field = value
        End Set
    End Property
    
    Public Property ADDTYPE2() As String
        Get
            Return Me.aDDTYPE2Field
        End Get
        Set
            Me.aDDTYPE2Field = value
        End Set
    End Property
    
    Public Property ADDFEE2() As String
        Get
            Return Me.aDDFEE2Field
        End Get
        Set
            Me.aDDFEE2Field = value
        End Set
    End Property
    
    Public Property ADDCD2() As String
        Get
            Return Me.aDDCD2Field
        End Get
        Set
            Me.aDDCD2Field = value
        End Set
    End Property
    
    Public Property ADDTYPE3() As String
        Get
            Return Me.aDDTYPE3Field
        End Get
        Set
            Me.aDDTYPE3Field = value
        End Set
    End Property
    
    Public Property ADDFEE3() As String
        Get
            Return Me.aDDFEE3Field
        End Get
        Set
            Me.aDDFEE3Field = value
        End Set
    End Property
    
    Public Property ADDCD3() As String
        Get
            Return Me.aDDCD3Field
        End Get
        Set
            Me.aDDCD3Field = value
        End Set
    End Property
    
    Public Property ADDTYPE4() As String
        Get
            Return Me.aDDTYPE4Field
        End Get
        Set
            Me.aDDTYPE4Field = value
        End Set
    End Property
    
    Public Property ADDFEE4() As String
        Get
            Return Me.aDDFEE4Field
        End Get
        Set
            Me.aDDFEE4Field = value
        End Set
    End Property
    
    Public Property ADDCD4() As String
        Get
            Return Me.aDDCD4Field
        End Get
        Set
            Me.aDDCD4Field = value
        End Set
    End Property
    
    Public Property ADDTYPE5() As String
        Get
            Return Me.aDDTYPE5Field
        End Get
        Set
            Me.aDDTYPE5Field = value
        End Set
    End Property
    
    Public Property ADDFEE5() As String
        Get
            Return Me.aDDFEE5Field
        End Get
        Set
            Me.aDDFEE5Field = value
        End Set
    End Property
    
    Public Property ADDCD5() As String
        Get
            Return Me.aDDCD5Field
        End Get
        Set
            Me.aDDCD5Field = value
        End Set
    End Property
    
    Public Property ADDTYPE6() As String
        Get
            Return Me.aDDTYPE6Field
        End Get
        Set
            Me.aDDTYPE6Field = value
        End Set
    End Property
    
    Public Property ADDFEE6() As String
        Get
            Return Me.aDDFEE6Field
        End Get
        Set
            Me.aDDFEE6Field = value
        End Set
    End Property
    
    Public Property ADDCD6() As String
        Get
            Return Me.aDDCD6Field
        End Get
        Set
            Me.aDDCD6Field = value
        End Set
    End Property
    
    ''' <summary>
    ''' DESC, TAX and TAXCD repeat in three fixed numbered slots. The same rules apply as for the
    ''' ADD slots: any slot may be Nothing regardless of the others, and the amounts are unparsed
    ''' text.
    ''' </summary>
    Public Property DESC1() As String
        Get
            Return Me.dESC1Field
        End Get
        Set
            Me.dESC1Field = value
        End Set
    End Property
    
    ''' <summary>
    ''' Tax amounts can be summed with the same skip-empty pattern as the ADD slots. With TAX1
    ''' "1.10", TAX2 Nothing and TAX3 "0.90", the total is 2.00 only if the Nothing slot is skipped
    ''' rather than parsed.
    ''' </summary>
    Public Property TAX1() As String
        Get
            Return Me.tAX1Field
        End Get
        Set
            Me.tAX1Field = value
        End Set
    End Property
    
    Public Property TAX1CD() As String
        Get
            Return Me.tAX1CDField
        End Get
        Set
            Me.tAX1CDField = value
        End Set
    End Property
    
    Public Property DESC2() As String
        Get
            Return Me.dESC2Field
        End Get
        Set
            Me.dESC2Field = value
        End Set
    End Property
    
    Public Property TAX2() As String
        Get
            Return Me.tAX2Field
        End Get
        Set
            Me.tAX2Field = value
        End Set
    End Property
    
    Public Property TAX2CD() As String
        Get
            Return Me.tAX2CDField
        End Get
        Set
            Me.tAX2CDField = value
        End Set
    End Property
    
    Public Property DESC3() As String
        Get
            Return Me.dESC3Field
        End Get
        Set
            Me.dESC3Field = value
        End Set
    End Property
    
    Public Property TAX3() As String
        Get
            Return Me.tAX3Field
        End Get
        Set
            Me.tAX3Field = value
        End Set
    End Property
    
    Public Property TAX3CD() As String
        Get
            Return Me.tAX3CDField
        End Get
        Set
            Me.tAX3CDField = value
        End Set
    End Property
    
    ''' <summary>
    ''' TAXNOTE is free text separate from the three TAX slots. Nothing links it to a particular
    ''' slot.
    ''' </summary>
    Public Property TAXNOTE() As String
        Get
            Return Me.tAXNOTEField
        End Get
        Set
            Me.tAXNOTEField = value
        End Set
    End Property
    
    ''' <summary>
    ''' SEARCH does not belong to any of the DESC, FEE and CD groups; it is read and written on its
    ''' own like the other single strings.
    ''' </summary>
    Public Property SEARCH() As String
        Get
            Return Me.sEARCHField
        End Get
        Set
            Me.sEARCHField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Only the second copy fee carries a number in its name; the first is COPYFEE, next to
    ''' COPYCD1. Renaming it to COPYFEE1 for symmetry would change the element name it binds to, and
    ''' it would then stay Nothing on read.
    ''' </summary>
    Public Property COPYFEE() As String
        Get
            Return Me.cOPYFEEField
        End Get
        Set
            Me.cOPYFEEField = value
        End Set
    End Property
    
    Public Property COPYCD1() As String
        Get
            Return Me.cOPYCD1Field
        End Get
        Set
            Me.cOPYCD1Field = value
        End Set
    End Property
    
    Public Property COPYFEE2() As String
        Get
            Return Me.cOPYFEE2Field
        End Get
        Set
            Me.cOPYFEE2Field = value
        End Set
    End Property
    
    Public Property COPYCD2() As String
        Get
            Return Me.cOPYCD2Field
        End Get
        Set
            Me.cOPYCD2Field = value
        End Set
    End Property
    
    ''' <summary>
    ''' Under the invariant culture, Decimal.Parse reads CERTFEE "1,000.00" as 1000, because its
    ''' default Number style allows thousands separators. Under a culture that swaps comma and
    ''' period, the same text fails to parse or yields a different amount.
    ''' </summary>
    Public Property CERTFEE() As String
        Get
            Return Me.cERTFEEField
        End Get
        Set
            Me.cERTFEEField = value
        End Set
    End Property
    
    Public Property CERTCD() As String
        Get
            Return Me.cERTCDField
        End Get
        Set
            Me.cERTCDField = value
        End Set
    End Property
    
    ''' <summary>
    ''' DOCSYSTEM and DSEXAMPLE are plain text, and nothing here relates one to the other.
    ''' </summary>
    Public Property DOCSYSTEM() As String
        Get
            Return Me.dOCSYSTEMField
        End Get
        Set
            Me.dOCSYSTEMField = value
        End Set
    End Property
    
    Public Property DSEXAMPLE() As String
        Get
            Return Me.dSEXAMPLEField
        End Get
        Set
            Me.dSEXAMPLEField = value
        End Set
    End Property
    
    ''' <summary>
    ''' FEENOTE1 to FEENOTE3 are three fixed note slots with no link to a specific fee. Any of them
    ''' may be missing independently.
    ''' </summary>
    Public Property FEENOTE1() As String
        Get
            Return Me.fEENOTE1Field
        End Get
        Set
            Me.fEENOTE1Field = value
        End Set
    End Property
    
    Public Property FEENOTE2() As String
        Get
            Return Me.fEENOTE2Field
        End Get
        Set
            Me.fEENOTE2Field = value
        End Set
    End Property
    
    Public Property FEENOTE3() As String
        Get
            Return Me.fEENOTE3Field
        End Get
        Set
            Me.fEENOTE3Field = value
        End Set
    End Property
    
    ''' <summary>
    ''' RECNOTE1 to RECNOTE3 follow the same fixed three-slot pattern as the fee notes.
    ''' </summary>
    Public Property RECNOTE1() As String
        Get
            Return Me.rECNOTE1Field
        End Get
        Set
            Me.rECNOTE1Field = value
        End Set
    End Property
    
    Public Property RECNOTE2() As String
        Get
            Return Me.rECNOTE2Field
        End Get
        Set
            Me.rECNOTE2Field = value
        End Set
    End Property
    
    Public Property RECNOTE3() As String
        Get
            Return Me.rECNOTE3Field
        End Get
        Set
            Me.rECNOTE3Field = value
        End Set
    End Property
    
    ''' <summary>
    ''' BLASSN, BLREL, ARNUM, ARTYPE, DOCRETURN, SASE and SUBDOCS are each a single string. Nothing
    ''' here converts any of them to Boolean or to a number, so a caller that treats one as a flag
    ''' decides which text counts as true, and must handle Nothing and empty.
    ''' </summary>
    Public Property BLASSN() As String
        Get
            Return Me.bLASSNField
        End Get
        Set
            Me.bLASSNField = value
        End Set
    End Property
    
    Public Property BLREL() As String
        Get
            Return Me.bLRELField
        End Get
        Set
            Me.bLRELField = value
        End Set
    End Property
    
    Public Property ARNUM() As String
        Get
            Return Me.aRNUMField
        End Get
        Set
            Me.aRNUMField = value
        End Set
    End Property
    
    Public Property ARTYPE() As String
        Get
            Return Me.aRTYPEField
        End Get
        Set
            Me.aRTYPEField = value
        End Set
    End Property
    
    Public Property DOCRETURN() As String
        Get
            Return Me.dOCRETURNField
        End Get
        Set
            Me.dOCRETURNField = value
        End Set
    End Property
    
    Public Property SASE() As String
        Get
            Return Me.sASEField
        End Get
        Set
            Me.sASEField = value
        End Set
    End Property
    
    Public Property SUBDOCS() As String
        Get
            Return Me.sUBDOCSField
        End Get
        Set
            Me.sUBDOCSField = value
        End Set
    End Property
    
    ''' <summary>
    ''' LDIND and LDDESC are separate strings; LDDESC may be filled whatever LDIND holds.
    ''' </summary>
    Public Property LDIND() As String
        Get
            Return Me.lDINDField
        End Get
        Set
            Me.lDINDField = value
        End Set
    End Property
    
    Public Property LDDESC() As String
        Get
            Return Me.lDDESCField
        End Get
        Set
            Me.lDDESCField = value
        End Set
    End Property
    
    ''' <summary>
    ''' CAPFEE and CAPCD follow the FEE and CD pattern, and like the other amounts only callers
    ''' parse them.
    ''' </summary>
    Public Property CAPFEE() As String
        Get
            Return Me.cAPFEEField
        End Get
        Set
            Me.cAPFEEField = value
        End Set
    End Property
    
    Public Property CAPCD() As String
        Get
            Return Me.cAPCDField
        End Get
        Set
            Me.cAPCDField = value
        End Set
    End Property
    
    Public Property C1() As String
        Get
            Return Me.c1Field
        End Get
        Set
            Me.c1Field = value
        End Set
    End Property
    
    ''' <summary>
    ''' PIN, PINNAME, PINON, PINFORM and PINNOTE are separate strings. Any of them can be present
    ''' without the others.
    ''' </summary>
    Public Property PIN() As String
        Get
            Return Me.pINField
        End Get
        Set
            Me.pINField = value
        End Set
    End Property
    
    Public Property PINNAME() As String
        Get
            Return Me.pINNAMEField
        End Get
        Set
            Me.pINNAMEField = value
        End Set
    End Property
    
    Public Property PINON() As String
        Get
            Return Me.pINONField
        End Get
        Set
            Me.pINONField = value
        End Set
    End Property
    
    Public Property PINFORM() As String
        Get
            Return Me.pINFORMField
        End Get
        Set
            Me.pINFORMField = value
        End Set
    End Property
    
    Public Property PINNOTE() As String
        Get
            Return Me.pINNOTEField
        End Get
        Set
            Me.pINNOTEField = value
        End Set
    End Property
    
    ''' <summary>
    ''' WEBADDR is not validated as a URI. New Uri throws UriFormatException for relative or
    ''' malformed text and ArgumentNullException for Nothing, so Uri.TryCreate is the way to read it
    ''' without exceptions.
    ''' </summary>
    Public Property WEBADDR() As String
        Get
            Return Me.wEBADDRField
        End Get
        Set
            Me.wEBADDRField = value
        End Set
    End Property
    
    ''' <summary>
    ''' FIPSB is a second code string beside COUNTYFIPS; nothing here makes the two agree, and it
    ''' keeps leading zeros the same way.
    ''' </summary>
    Public Property FIPSB() As String
        Get
            Return Me.fIPSBField
        End Get
        Set
            Me.fIPSBField = value
        End Set
    End Property
    
    ''' <summary>
    ''' UPDATED is a second update string separate from LASTUPD. The class never compares the two,
    ''' so a freshness check must decide which one it uses.
    ''' </summary>
    Public Property UPDATED() As String
        Get
            Return Me.uPDATEDField
        End Get
        Set
            Me.uPDATEDField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The SUBORD set is declared after the other fee sets. In written XML its three elements
    ''' therefore come near the end, just before Error, not next to DEED, MORT, ASSN and SAT.
    ''' </summary>
    Public Property SUBORDDESC() As String
        Get
            Return Me.sUBORDDESCField
        End Get
        Set
            Me.sUBORDDESCField = value
        End Set
    End Property
    
    Public Property SUBORDFEE() As String
        Get
            Return Me.sUBORDFEEField
        End Get
        Set
            Me.sUBORDFEEField = value
        End Set
    End Property
    
    Public Property SUBORDCD() As String
        Get
            Return Me.sUBORDCDField
        End Get
        Set
            Me.sUBORDCDField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The brackets are needed because Error is a Visual Basic keyword. They do not change the
    ''' element name, which stays "Error". Nothing here stops a response from carrying both data and
    ''' an Error, so check it alongside the other values.
    ''' </summary>
    Public Property [Error]() As [Error]
        Get
            ' Like the string getters, this returns the stored value as is. The setter replaces it
            ' whole and does not merge it with any earlier value.
            Return Me.errorField
        End Get
        Set
            Me.errorField = value
        End Set
    End Property
End Class

End Namespace
