' Holds one company's email-sending settings and stores them as XML in that company's folder.
' GetSettings reads "<companyPath>OptionsEmail.xml" with XmlSerializer and returns Nothing when
' the file is missing or cannot be read, so callers must check for Nothing. SaveSettings writes
' the same file and passes any error to the caller. XmlSerializer ignores the DataContract and
' DataMember attributes and uses the public read/write properties and the parameterless
' constructor instead.
Imports System
Imports System.IO
Imports System.Runtime.Serialization
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Xml
Imports System.Xml.Serialization


<System.Runtime.Serialization.DataContractAttribute()> _
Public Class CompanyOptionsEmail

#Region "Constructor"
    ''' <summary>
    ''' XmlSerializer runs this constructor before it assigns values from the file, so any element
    ''' missing from the XML keeps these defaults. For example, a file without SMTPPort loads with
    ''' 25, the standard SMTP port.
    ''' </summary>
    Public Sub New()
        EmailAddress = String.Empty
        SMTPServer = String.Empty
        SMTPPort = 25
        TimeoutInterval = 60
        AuthenticationMode = 0
        AuthenticationLogin = String.Empty
        AuthenticationPassword = String.Empty
        EncryptionMode = 0
        IncludePropertyInSubject = String.Empty
        IncludeBuyerLastNameInSubject = String.Empty
        IncludeDateAndTimeStampInSubject = String.Empty
        SecureTriggerWord = String.Empty


    End Sub

#End Region

#Region "Base Properties"
    Private _EmailAddress As String
    Private _SMTPServer As String
    Private _SMTPPort As Integer
    Private _TimeoutInterval As Integer
    Private _AuthenticationMode As Integer
    Private _AuthenticationLogin As String
    Private _AuthenticationPassword As String
    Private _EncryptionMode As Integer

    ''' <summary>
    ''' These subject options are plain strings, and this class never interprets them. An unset
    ''' option is String.Empty, not Nothing.
    ''' </summary>
    Private _IncludePropertyInSubject As String
    Private _IncludeBuyerLastNameInSubject As String
    Private _IncludeDateAndTimeStampInSubject As String
    Private _SecureTriggerWord As String

#End Region

#Region "Public accesors/mutators of properties"

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EmailAddress() As String
        Get
            Return _EmailAddress
        End Get
        Set(ByVal value As String)
            _EmailAddress = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property SMTPServer() As String
        Get
            Return _SMTPServer
        End Get
        Set(ByVal value As String)
            _SMTPServer = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property SMTPPort() As Integer
        Get
            Return _SMTPPort
        End Get
        Set(ByVal value As Integer)
            _SMTPPort = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property TimeoutInterval() As Integer
        Get
            Return _TimeoutInterval
        End Get
        Set(ByVal value As Integer)
            _TimeoutInterval = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property AuthenticationMode() As Integer
        Get
            Return _AuthenticationMode
        End Get
        Set(ByVal value As Integer)
            _AuthenticationMode = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property AuthenticationLogin() As String
        Get
            Return _AuthenticationLogin
        End Get
        Set(ByVal value As String)
            _AuthenticationLogin = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property AuthenticationPassword() As String
        Get
            Return _AuthenticationPassword
        End Get
        Set(ByVal value As String)
            _AuthenticationPassword = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
   Public Property EncryptionMode() As Integer
        Get
            Return _EncryptionMode
        End Get
        Set(ByVal value As Integer)
            _EncryptionMode = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
   Public Property IncludePropertyInSubject() As String
        Get
            Return _IncludePropertyInSubject
        End Get
        Set(ByVal value As String)
            _IncludePropertyInSubject = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
   Public Property IncludeBuyerLastNameInSubject() As String
        Get
            Return _IncludeBuyerLastNameInSubject
        End Get
        Set(ByVal value As String)
            _IncludeBuyerLastNameInSubject = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
   Public Property IncludeDateAndTimeStampInSubject() As String
        Get
            Return _IncludeDateAndTimeStampInSubject
        End Get
        Set(ByVal value As String)
            _IncludeDateAndTimeStampInSubject = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
   Public Property SecureTriggerWord() As String
        Get
            Return _SecureTriggerWord
        End Get
        Set(ByVal value As String)
            _SecureTriggerWord = value
        End Set
    End Property

#End Region

#Region "Methods to GET/SET Settings"

    ''' <summary>
    ''' companyPath is joined to the file name with no separator added, so it must end with one. For
    ''' example, "C:\Co\" gives "C:\Co\OptionsEmail.xml" and "C:\Co" gives "C:\CoOptionsEmail.xml".
    ''' A missing file and a failed read both give Nothing.
    ''' </summary>
    Public Shared Function GetSettings(ByVal companyPath As String) As CompanyOptionsEmail

        Dim emailOptions As CompanyOptionsEmail = Nothing
        Try
            Dim xmlFileName As String = String.Format("{0}OptionsEmail.xml", companyPath)
            If File.Exists(xmlFileName) Then
                Dim serializer As New XmlSerializer(GetType(CompanyOptionsEmail))
                ' The file is opened read-only. The Using block closes it even when Deserialize
                ' throws, and that exception is then swallowed by the Catch below.
                Using reader = New FileStream(xmlFileName, FileMode.Open, FileAccess.Read)
                    emailOptions = DirectCast(serializer.Deserialize(reader), CompanyOptionsEmail)
                End Using
            End If
        Catch ex As Exception
        End Try
        Return emailOptions

    End Function

    ''' <summary>
    ''' Errors are handled differently from GetSettings. Any failure here reaches the caller instead
    ''' of being swallowed.
    ''' </summary>
    Public Shared Sub SaveSettings(emailOptions As CompanyOptionsEmail, companyPath As String)

        Try
            Dim xmlFileName As String = String.Format("{0}OptionsEmail.xml", companyPath)
            Dim serializer As New XmlSerializer(GetType(CompanyOptionsEmail))
            Using xmlMemoryStream = New MemoryStream
                ' The XML is built in memory first. If serialization fails, the existing file is
                ' never opened and stays as it was.
                serializer.Serialize(xmlMemoryStream, emailOptions)

                ' The stream must be rewound after writing. Otherwise Load starts at the end of
                ' the stream and fails because it finds no root element.
                xmlMemoryStream.Position = 0

                Dim xmlDoc As XmlDocument = New XmlDocument
                xmlDoc.Load(xmlMemoryStream)
                ' Overwrites the existing file, but the folder must already exist. Errors are
                ' passed on to the caller.
                xmlDoc.Save(xmlFileName)

            End Using
        Catch ex As Exception
            ' A bare Throw rethrows the exception with its original stack trace.
            Throw
        End Try

    End Sub

#End Region

End Class
