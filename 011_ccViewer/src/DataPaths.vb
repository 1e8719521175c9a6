''' <summary>
''' Builds and ensures a company's folder tree on disk: the constructor derives each path by
''' appending a fixed uppercase folder name to the company path, or to the DATA, DOCUMENTS or ESCROW
''' ACCOUNTING path for nested folders, and creates any folder that is missing. Afterwards the
''' instance serves as a holder of these paths, each ending in a backslash. ApplicationPath,
''' QueuedDocumentsPath, LocalTempPath and UpdatesPath are not touched by the constructor and stay
''' empty until a caller assigns them.
''' </summary>
Public Class DataPaths
    'General statics from install first run

    Public Property ApplicationPath As String = String.Empty

    ''' <summary>
    ''' Holds the constructor argument unchanged. Every company path is plain string concatenation
    ''' on top of it, so it needs a trailing directory separator.
    ''' </summary>
    Public Property CompanyFolderPath As String = String.Empty
    Public Property DatabasesPath As String = String.Empty
    Public Property CalendarPath As String = String.Empty
    Public Property DocumentsPath As String = String.Empty
    Public Property EscrowPath As String = String.Empty
    Public Property EscrowReportsPath As String = String.Empty
    Public Property ParagraphsPath As String = String.Empty
    Public Property ReportsPath As String = String.Empty
    Public Property StateCountyPath As String = String.Empty
    Public Property TemplatesPath As String = String.Empty
    Public Property UnderwriterPath As String = String.Empty
    Public Property VariablesPath As String = String.Empty
    Public Property ChecksWorkUpPath As String = String.Empty
    Public Property Ten99WorkUpPath As String = String.Empty
    Public Property ArchivedDocumentsPath As String = String.Empty
    Public Property PackagesPath As String = String.Empty
    Public Property MailboxPath As String = String.Empty
    Public Property CompanyLogsPath As String = String.Empty
    Public Property PicturesPath As String = String.Empty

    'Multi-user tracking and placeholder information
    Public Property QueuedDocumentsPath As String = String.Empty
    ''' <summary>
    ''' Not set in the constructor and not created on disk here.
    ''' </summary>
    Public Property LocalTempPath As String = String.Empty

    'Custom Update Paths
    Public Property UpdatesPath As String = String.Empty

    ''' <summary>
    ''' Example: "C:\CO\" yields DatabasesPath "C:\CO\DATA\", but "C:\CO" would yield "C:\CODATA\".
    ''' A Nothing argument concatenates as an empty string, so folders such as "DATA\" are then made
    ''' relative to the process's current directory. Folders that already exist are left as they
    ''' are.
    ''' </summary>
    Public Sub New(ByVal companyPath As String)
        ' Records the path currently being built, so the error message can name the folder that
        ' failed.
        Dim stage As String = String.Empty
        Try
            CompanyFolderPath = companyPath

            ' DatabasesPath must be assigned before the four paths below, because they are built
            ' from its value.
            DatabasesPath = companyPath & "DATA\"
            stage = DatabasesPath
            If Not System.IO.Directory.Exists(DatabasesPath) Then System.IO.Directory.CreateDirectory(DatabasesPath)
            ' The check workup, 1099 workup, archive and log folders all sit inside DATA.
            ChecksWorkUpPath = DatabasesPath & "CHECK WORKUP\"
            stage = ChecksWorkUpPath
            If Not System.IO.Directory.Exists(ChecksWorkUpPath) Then System.IO.Directory.CreateDirectory(ChecksWorkUpPath)
            Ten99WorkUpPath = DatabasesPath & "TEN99 WORKUP\"
            stage = Ten99WorkUpPath
            If Not System.IO.Directory.Exists(Ten99WorkUpPath) Then System.IO.Directory.CreateDirectory(Ten99WorkUpPath)
            ArchivedDocumentsPath = DatabasesPath & "ARCHIVE DOCUMENTS\"
            stage = ArchivedDocumentsPath
            If Not System.IO.Directory.Exists(ArchivedDocumentsPath) Then System.IO.Directory.CreateDirectory(ArchivedDocumentsPath)
            CompanyLogsPath = DatabasesPath & "LOGS\"
            stage = CompanyLogsPath
            If Not System.IO.Directory.Exists(CompanyLogsPath) Then System.IO.Directory.CreateDirectory(CompanyLogsPath)

            ' Uses CompanyFolderPath, which holds the same value as companyPath. PackagesPath is
            ' then built from DocumentsPath, so this assignment must come first.
            DocumentsPath = CompanyFolderPath & "DOCUMENTS\"
            stage = DocumentsPath
            If Not System.IO.Directory.Exists(DocumentsPath) Then System.IO.Directory.CreateDirectory(DocumentsPath)
            PackagesPath = DocumentsPath & "PACKAGES\"
            stage = PackagesPath
            If Not System.IO.Directory.Exists(PackagesPath) Then System.IO.Directory.CreateDirectory(PackagesPath)
            EscrowPath = CompanyFolderPath & "ESCROW ACCOUNTING\"
            stage = EscrowPath
            If Not System.IO.Directory.Exists(EscrowPath) Then System.IO.Directory.CreateDirectory(EscrowPath)
            ' Built from EscrowPath, so EscrowPath is assigned above.
            EscrowReportsPath = EscrowPath & "REPORTS\"
            stage = EscrowReportsPath
            If Not System.IO.Directory.Exists(EscrowReportsPath) Then System.IO.Directory.CreateDirectory(EscrowReportsPath)
            CalendarPath = CompanyFolderPath & "CALENDARS\"
            stage = CalendarPath
            If Not System.IO.Directory.Exists(CalendarPath) Then System.IO.Directory.CreateDirectory(CalendarPath)
            ParagraphsPath = CompanyFolderPath & "PARAGRAPHS\"
            stage = ParagraphsPath
            If Not System.IO.Directory.Exists(ParagraphsPath) Then System.IO.Directory.CreateDirectory(ParagraphsPath)
            PicturesPath = CompanyFolderPath & "PICTURES\"
            stage = PicturesPath
            If Not System.IO.Directory.Exists(PicturesPath) Then System.IO.Directory.CreateDirectory(PicturesPath)
            ReportsPath = CompanyFolderPath & "REPORTS\"
            stage = ReportsPath
            If Not System.IO.Directory.Exists(ReportsPath) Then System.IO.Directory.CreateDirectory(ReportsPath)
            StateCountyPath = CompanyFolderPath & "STATECOUNTY\"
            stage = StateCountyPath
            If Not System.IO.Directory.Exists(StateCountyPath) Then System.IO.Directory.CreateDirectory(StateCountyPath)
            TemplatesPath = CompanyFolderPath & "TEMPLATES\"
            stage = TemplatesPath
            If Not System.IO.Directory.Exists(TemplatesPath) Then System.IO.Directory.CreateDirectory(TemplatesPath)
            UnderwriterPath = CompanyFolderPath & "UNDERWRITERS\"
            stage = UnderwriterPath
            If Not System.IO.Directory.Exists(UnderwriterPath) Then System.IO.Directory.CreateDirectory(UnderwriterPath)
            VariablesPath = CompanyFolderPath & "VARIABLES\"
            stage = VariablesPath
            If Not System.IO.Directory.Exists(VariablesPath) Then System.IO.Directory.CreateDirectory(VariablesPath)

            ' This is the last folder. If it is created, every path the constructor sets is filled
            ' and exists.
            MailboxPath = CompanyFolderPath & "MAILBOXES\"
            stage = MailboxPath
            If Not System.IO.Directory.Exists(MailboxPath) Then System.IO.Directory.CreateDirectory(MailboxPath)
        Catch ex As Exception
            ' The dialog shows the failing path, and the bare Throw then rethrows the original
            ' exception with its stack. Folders created before the failure stay on disk, and the
            ' caller never receives the instance.
            MsgBox(ex.Message & vbCrLf & stage)
            Throw
        End Try
    End Sub

End Class
