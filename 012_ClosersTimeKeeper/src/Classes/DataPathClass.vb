' Builds a fixed set of folder paths for one company folder and makes sure each folder exists on
' disk. The constructor blanks every path, stores the company folder and then calls
' SetFolderNames, which derives each path by appending a capitalised folder name and a trailing
' backslash to its parent path. Building a path and creating its folder happen together, so
' filling in an instance touches the disk. Two further paths, the local temp path and the queued
' documents path, are not derived; their setters create the folder whenever a value is assigned.
Imports System.IO
Namespace Classes
Public Class DataPathClass
    Public Property ApplicationPath As String
    Public Property CompanyFolderPath As String
    Public Property DatabasesPath As String
    Public Property CalendarPath As String
    Public Property DocumentsPath As String
    Public Property EscrowPath As String
    Public Property EscrowReportsPath As String
    Public Property ParagraphsPath As String
    Public Property ReportsPath As String
    Public Property StateCountyPath As String
    Public Property TemplatesPath As String
    Public Property UnderwriterPath As String
    Public Property VariablesPath As String
    Public Property ChecksWorkUpPath As String
    Public Property Ten99WorkUpPath As String
    Public Property ArchivedDocumentsPath As String
    Public Property PackagesPath As String
    Public Property MailboxPath As String
    Public Property CompanyLogsPath As String
    Public Property PicturesPath As String
    Public Property UpdatesPath As String

    ''' <summary>
    ''' Each assignment creates the folder if it is missing. The constructor writes the backing
    ''' field directly, so the system temp folder it stores is not checked.
    ''' </summary>
    Public Property LocalTempPath As String
        Get
            Return _localTempPath
        End Get
        Set(value As String)
            _localTempPath = value
            If Not Directory.Exists(_localTempPath) Then Directory.CreateDirectory(_localTempPath)
        End Set
    End Property

    ''' <summary>
    ''' Has no default path; it stays empty until a caller assigns it, and that assignment creates
    ''' the folder.
    ''' </summary>
    Public Property QueuedDocumentsPath As String
        Get
            Return _queuedDocumentsPath
        End Get
        Set(value As String)
            _queuedDocumentsPath = value
            If Not Directory.Exists(_queuedDocumentsPath) Then Directory.CreateDirectory(_queuedDocumentsPath)
        End Set
    End Property

    Private _localTempPath As String = String.Empty
    Private _queuedDocumentsPath As String = String.Empty

    Public Sub New(ByVal companyPath As String)

        ' Application.StartupPath has no trailing separator, so one is added to match the other
        ' paths, which all end in a backslash.
        ApplicationPath = Application.StartupPath & "\"
        ' These blank values are replaced by SetFolderNames below, except CompanyFolderPath, which
        ' is overwritten with companyPath.
        CompanyFolderPath = String.Empty
        DatabasesPath = String.Empty
        CalendarPath = String.Empty
        DocumentsPath = String.Empty
        EscrowPath = String.Empty
        EscrowReportsPath = String.Empty
        ParagraphsPath = String.Empty
        ReportsPath = String.Empty
        StateCountyPath = String.Empty
        TemplatesPath = String.Empty
        UnderwriterPath = String.Empty
        VariablesPath = String.Empty
        ChecksWorkUpPath = String.Empty
        Ten99WorkUpPath = String.Empty
        ArchivedDocumentsPath = String.Empty
        PackagesPath = String.Empty
        MailboxPath = String.Empty
        CompanyLogsPath = String.Empty
        PicturesPath = String.Empty
        UpdatesPath = String.Empty

        ' Paths are joined by plain concatenation, so companyPath needs a trailing backslash.
        ' "C:\CO\" gives "C:\CO\DATA\", but "C:\CO" would give "C:\CODATA\".
        _CompanyFolderPath = companyPath

        ' Creates any missing folders during construction, so constructing an instance can write
        ' to disk.
        SetFolderNames()

        _localTempPath = Path.GetTempPath()
    End Sub

    ''' <summary>
    ''' Public so it can be run again after CompanyFolderPath changes. It resets every derived path
    ''' and creates folders that are missing, but leaves the temp and queued paths alone.
    ''' </summary>
    Public Sub SetFolderNames()
        ' DATA is set first because the four paths below are built from _DatabasesPath and would
        ' otherwise start from an empty string.
        _DatabasesPath = _CompanyFolderPath & "DATA\"
        If Not Directory.Exists(_DatabasesPath) Then Directory.CreateDirectory(_DatabasesPath)

        _ChecksWorkUpPath = _DatabasesPath & "CHECK WORKUP\"
        If Not Directory.Exists(_ChecksWorkUpPath) Then Directory.CreateDirectory(_ChecksWorkUpPath)

        _Ten99WorkUpPath = _DatabasesPath & "TEN99 WORKUP\"
        If Not Directory.Exists(_Ten99WorkUpPath) Then Directory.CreateDirectory(_Ten99WorkUpPath)

        _ArchivedDocumentsPath = _DatabasesPath & "ARCHIVE DOCUMENTS\"
        If Not Directory.Exists(_ArchivedDocumentsPath) Then Directory.CreateDirectory(_ArchivedDocumentsPath)

        _CompanyLogsPath = _DatabasesPath & "LOGS\"
        If Not Directory.Exists(_CompanyLogsPath) Then Directory.CreateDirectory(_CompanyLogsPath)


        ' DOCUMENTS comes before PACKAGES for the same reason: the packages path is built from it.
        _DocumentsPath = _CompanyFolderPath & "DOCUMENTS\"
        If Not Directory.Exists(_DocumentsPath) Then Directory.CreateDirectory(_DocumentsPath)

        _PackagesPath = _DocumentsPath & "PACKAGES\"
        If Not Directory.Exists(_PackagesPath) Then Directory.CreateDirectory(_PackagesPath)

        _EscrowPath = _CompanyFolderPath & "ESCROW ACCOUNTING\"
        If Not Directory.Exists(_EscrowPath) Then Directory.CreateDirectory(_EscrowPath)

        ' This REPORTS folder sits inside ESCROW ACCOUNTING and is separate from the company-level
        ' REPORTS folder set further down.
        _EscrowReportsPath = _EscrowPath & "REPORTS\"
        If Not Directory.Exists(_EscrowReportsPath) Then Directory.CreateDirectory(_EscrowReportsPath)

        _CalendarPath = _CompanyFolderPath & "CALENDARS\"
        If Not Directory.Exists(_CalendarPath) Then Directory.CreateDirectory(_CalendarPath)

        _ParagraphsPath = _CompanyFolderPath & "PARAGRAPHS\"
        If Not Directory.Exists(_ParagraphsPath) Then Directory.CreateDirectory(_ParagraphsPath)

        _PicturesPath = _CompanyFolderPath & "PICTURES\"
        If Not Directory.Exists(_PicturesPath) Then Directory.CreateDirectory(_PicturesPath)

        _ReportsPath = _CompanyFolderPath & "REPORTS\"
        If Not Directory.Exists(_ReportsPath) Then Directory.CreateDirectory(_ReportsPath)

        _StateCountyPath = _CompanyFolderPath & "STATE_COUNTY\"
        If Not Directory.Exists(_StateCountyPath) Then Directory.CreateDirectory(_StateCountyPath)

        _TemplatesPath = _CompanyFolderPath & "TEMPLATES\"
        If Not Directory.Exists(_TemplatesPath) Then Directory.CreateDirectory(_TemplatesPath)

        _UnderwriterPath = _CompanyFolderPath & "UNDERWRITERS\"
        If Not Directory.Exists(_UnderwriterPath) Then Directory.CreateDirectory(_UnderwriterPath)

        _VariablesPath = _CompanyFolderPath & "VARIABLES\"
        If Not Directory.Exists(_VariablesPath) Then Directory.CreateDirectory(_VariablesPath)

        _MailboxPath = _CompanyFolderPath & "MAILBOXES\"
        If Not Directory.Exists(_MailboxPath) Then Directory.CreateDirectory(_MailboxPath)

    End Sub
End Class
End Namespace
