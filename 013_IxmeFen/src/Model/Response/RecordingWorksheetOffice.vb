' Holds the recording office block of a worksheet for XmlSerializer. It covers county and
' jurisdiction, office name and department, courier and mailing addresses, phone, fax, payee and
' money order text, time zone, website, a header and an optional Error. Every property is a plain
' field-backed string matched by name to a child element, so nothing is formatted, validated or
' combined here. A full address comes from joining the two address lines and the city, state and
' ZIP line in order.
Imports System.Xml.Serialization

Namespace Model.Response
''' <remarks/>
<Serializable()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class RecordingWorksheetOffice

    ''' <summary>
    ''' County and Jurisdiction are separate fields; the class does not derive one from the other.
    ''' </summary>
    Private countyField As String

    ''' <summary>
    ''' The courier address is two lines plus a combined city, state and ZIP line, each held as one
    ''' string.
    ''' </summary>
    Private courierAddress1Field As String

    Private courierAddress2Field As String

    ''' <summary>
    ''' City, state and ZIP share one string and are not split apart, so code that needs only the
    ''' ZIP must parse this text itself.
    ''' </summary>
    Private courierCityStateZIPField As String

    Private departmentField As String

    Private faxField As String

    Private headerField As String

    Private jurisdictionField As String

    ''' <summary>
    ''' The mailing address is kept apart from the courier address, and either set can be present
    ''' without the other.
    ''' </summary>
    Private mailingAddress1Field As String

    Private mailingAddress2Field As String

    Private mailingCityStateZIPField As String

    ''' <summary>
    ''' MoneyOrder is text rather than a Boolean, so a value such as "Y" or "Yes" is kept as given
    ''' and callers decide how to read it.
    ''' </summary>
    Private moneyOrderField As String

    Private payeeField As String

    ''' <summary>
    ''' Phone and PhoneExt are separate strings, so a number with an extension needs both.
    ''' </summary>
    Private phoneField As String

    Private phoneExtField As String

    Private recordingOfficeField As String

    ''' <summary>
    ''' The time zone is plain text, not a TimeZoneInfo, so it is not checked against known zones.
    ''' </summary>
    Private timeZoneField As String

    ''' <summary>
    ''' Website stays a string and is not checked as a URI.
    ''' </summary>
    Private websiteField As String

    ''' <summary>
    ''' Nothing unless the Office element holds its own Error child, which is separate from the
    ''' worksheet's Error.
    ''' </summary>
    Private errorField As [Error]

    Public Property County() As String
        Get
            Return Me.countyField
        End Get
        Set(value As String)
            Me.countyField = value
        End Set
    End Property

    Public Property CourierAddress1() As String
        Get
            Return Me.courierAddress1Field
        End Get
        Set(value As String)
            Me.courierAddress1Field = value
        End Set
    End Property

    Public Property CourierAddress2() As String
        Get
            Return Me.courierAddress2Field
        End Get
        Set(value As String)
            Me.courierAddress2Field = value
        End Set
    End Property

    Public Property CourierCityStateZIP() As String
        Get
            Return Me.courierCityStateZIPField
        End Get
        Set(value As String)
            Me.courierCityStateZIPField = value
        End Set
    End Property

    Public Property Department() As String
        Get
            Return Me.departmentField
        End Get
        Set(value As String)
            Me.departmentField = value
        End Set
    End Property

    Public Property Fax() As String
        Get
            Return Me.faxField
        End Get
        Set(value As String)
            Me.faxField = value
        End Set
    End Property

    Public Property Header() As String
        Get
            Return Me.headerField
        End Get
        Set(value As String)
            Me.headerField = value
        End Set
    End Property

    Public Property Jurisdiction() As String
        Get
            Return Me.jurisdictionField
        End Get
        Set(value As String)
            Me.jurisdictionField = value
        End Set
    End Property

    Public Property MailingAddress1() As String
        Get
            Return Me.mailingAddress1Field
        End Get
        Set(value As String)
            Me.mailingAddress1Field = value
        End Set
    End Property

    Public Property MailingAddress2() As String
        Get
            Return Me.mailingAddress2Field
        End Get
        Set(value As String)
            Me.mailingAddress2Field = value
        End Set
    End Property

    Public Property MailingCityStateZIP() As String
        Get
            Return Me.mailingCityStateZIPField
        End Get
        Set(value As String)
            Me.mailingCityStateZIPField = value
        End Set
    End Property

    Public Property MoneyOrder() As String
        Get
            Return Me.moneyOrderField
        End Get
        Set(value As String)
            Me.moneyOrderField = value
        End Set
    End Property

    Public Property Payee() As String
        Get
            Return Me.payeeField
        End Get
        Set(value As String)
            Me.payeeField = value
        End Set
    End Property

    Public Property Phone() As String
        Get
            Return Me.phoneField
        End Get
        Set(value As String)
            Me.phoneField = value
        End Set
    End Property

    Public Property PhoneExt() As String
        Get
            Return Me.phoneExtField
        End Get
        Set(value As String)
            Me.phoneExtField = value
        End Set
    End Property

    Public Property RecordingOffice() As String
        Get
            Return Me.recordingOfficeField
        End Get
        Set(value As String)
            Me.recordingOfficeField = value
        End Set
    End Property

    Public Property TimeZone() As String
        Get
            Return Me.timeZoneField
        End Get
        Set(value As String)
            Me.timeZoneField = value
        End Set
    End Property

    Public Property Website() As String
        Get
            Return Me.websiteField
        End Get
        Set(value As String)
            Me.websiteField = value
        End Set
    End Property

    ''' <summary>
    ''' Bracketed because Error is a Visual Basic keyword; it still maps to an Error element.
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
