' Models the recording worksheet root element for XmlSerializer. It holds office details, basic
' and additional recording fee lists, notes, taxes, searches, a PIN, several text settings, a list
' of UCC officials and an optional Error. The three lists are Object arrays whose entries mix
' headings, fee or official records and errors in document order, so consumers test each entry's
' type before using it. Everything else is a plain field-backed property matched by name to a
' child element.
Imports System.Xml.Serialization

Namespace Model.Response
''' <remarks/>
<Serializable()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
<System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
Public Class RecordingWorksheet

    ''' <summary>
    ''' Office contact and payment details, held in a separate class; Nothing when the worksheet has
    ''' no Office element.
    ''' </summary>
    Private officeField As RecordingWorksheetOffice

    ''' <summary>
    ''' Entries are String for a Heading element, RecordingFee for a Fee element and Error for an
    ''' Error element. They are kept in the order they appear, so a heading stays next to the
    ''' entries that follow it in the XML.
    ''' </summary>
    Private basicRecordingFeesField() As Object

    ''' <summary>
    ''' Holds the same three kinds of entry as BasicRecordingFees, read and written under the same
    ''' rules.
    ''' </summary>
    Private additionalRecordingFeesField() As Object

    Private recordingFeeNotesField As RecordingWorksheetRecordingFeeNotes

    Private taxesField As RecordingWorksheetTaxes

    Private searchesField As RecordingWorksheetSearches

    Private recordingNotesField As RecordingWorksheetRecordingNotes

    Private lDDescriptionField As String

    Private pINField As RecordingWorksheetPIN

    Private onlineSearchingField As String

    Private conformedCopiesField As String

    Private sASEField As String

    ''' <summary>
    ''' Same mixed-entry pattern as the fee lists, with RecordingWorksheetOfficial entries in place
    ''' of fees.
    ''' </summary>
    Private uCCOfficialsField() As Object

    ''' <summary>
    ''' Worksheet-level error. The lists can also carry their own Error entries, so an error can
    ''' appear in either place.
    ''' </summary>
    Private errorField As [Error]

    Public Property Office() As RecordingWorksheetOffice
        Get
            Return Me.officeField
        End Get
        Set(value As RecordingWorksheetOffice)
            Me.officeField = value
        End Set
    End Property

    ''' <summary>
    ''' Each XmlArrayItem ties a child element to a type: Error reads as Error, Fee as RecordingFee
    ''' and Heading as String. When writing, each entry's type picks its element name, so an entry
    ''' of any other type cannot be written.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute(GetType([Error]), IsNullable:=False), _
     System.Xml.Serialization.XmlArrayItemAttribute("Fee", GetType(RecordingFee), IsNullable:=False), _
     System.Xml.Serialization.XmlArrayItemAttribute("Heading", GetType(String), IsNullable:=False)> _
    Public Property BasicRecordingFees() As Object()
        Get
            Return Me.basicRecordingFeesField
        End Get
        Set(value As Object())
            Me.basicRecordingFeesField = value
        End Set
    End Property

    ''' <summary>
    ''' Uses the same three item mappings as BasicRecordingFees, so code that walks one list can
    ''' walk the other.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute(GetType([Error]), IsNullable:=False), _
     System.Xml.Serialization.XmlArrayItemAttribute("Fee", GetType(RecordingFee), IsNullable:=False), _
     System.Xml.Serialization.XmlArrayItemAttribute("Heading", GetType(String), IsNullable:=False)> _
    Public Property AdditionalRecordingFees() As Object()
        Get
            Return Me.additionalRecordingFeesField
        End Get
        Set(value As Object())
            Me.additionalRecordingFeesField = value
        End Set
    End Property

    Public Property RecordingFeeNotes() As RecordingWorksheetRecordingFeeNotes
        Get
            Return Me.recordingFeeNotesField
        End Get
        Set(value As RecordingWorksheetRecordingFeeNotes)
            Me.recordingFeeNotesField = value
        End Set
    End Property

    Public Property Taxes() As RecordingWorksheetTaxes
        Get
            Return Me.taxesField
        End Get
        Set(value As RecordingWorksheetTaxes)
            Me.taxesField = value
        End Set
    End Property

    Public Property Searches() As RecordingWorksheetSearches
        Get
            Return Me.searchesField
        End Get
        Set(value As RecordingWorksheetSearches)
            Me.searchesField = value
        End Set
    End Property

    Public Property RecordingNotes() As RecordingWorksheetRecordingNotes
        Get
            Return Me.recordingNotesField
        End Get
        Set(value As RecordingWorksheetRecordingNotes)
            Me.recordingNotesField = value
        End Set
    End Property

    Public Property LDDescription() As String
        Get
            Return Me.lDDescriptionField
        End Get
        Set(value As String)
            Me.lDDescriptionField = value
        End Set
    End Property

    Public Property PIN() As RecordingWorksheetPIN
        Get
            Return Me.pINField
        End Get
        Set(value As RecordingWorksheetPIN)
            Me.pINField = value
        End Set
    End Property

    Public Property OnlineSearching() As String
        Get
            Return Me.onlineSearchingField
        End Get
        Set(value As String)
            Me.onlineSearchingField = value
        End Set
    End Property

    Public Property ConformedCopies() As String
        Get
            Return Me.conformedCopiesField
        End Get
        Set(value As String)
            Me.conformedCopiesField = value
        End Set
    End Property

    ''' <summary>
    ''' SASE is bracketed but is not a keyword; the brackets leave the name, and so the element
    ''' name, unchanged.
    ''' </summary>
    Public Property [SASE]() As String
        Get
            Return Me.sASEField
        End Get
        Set(value As String)
            Me.sASEField = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the fee lists, entries here are RecordingWorksheetOfficial records under Official
    ''' elements instead of RecordingFee.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute(GetType([Error]), IsNullable:=False), _
     System.Xml.Serialization.XmlArrayItemAttribute("Heading", GetType(String), IsNullable:=False), _
     System.Xml.Serialization.XmlArrayItemAttribute("Official", GetType(RecordingWorksheetOfficial), IsNullable:=False)> _
    Public Property UCCOfficials() As Object()
        Get
            Return Me.uCCOfficialsField
        End Get
        Set(value As Object())
            Me.uCCOfficialsField = value
        End Set
    End Property

    ''' <summary>
    ''' Bracketed because Error is a Visual Basic keyword; the element is still named Error.
    ''' </summary>
    Public Property [Error]() As [Error]
        Get
            Return Me.errorField
        End Get
        Set(value As [Error])
            Me.errorField = value
        End Set
    End Property

End Class

End Namespace
