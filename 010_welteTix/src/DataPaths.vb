''' <summary>
''' Builds and creates the folder layout for one company under the given root. The constructor joins
''' fixed upper-case folder names to companyPath by plain string concatenation, so companyPath must
''' already end with a separator: "X:\Co\" gives "X:\Co\DATA\", while "X:\Co" gives "X:\CoDATA\".
''' DATA holds CHECK WORKUP, TEN99 WORKUP, ARCHIVE DOCUMENTS and LOGS; DOCUMENTS holds PACKAGES;
''' ESCROW ACCOUNTING holds REPORTS; the remaining folders sit directly in the company folder. Each
''' folder is created only when it does not exist, and Current records the path being handled so the
''' error message names the folder that failed. ApplicationPath, LocalTempPath and UpdatesPath are
''' not set here and stay empty.
''' </summary>
Public Class DataPaths
    Public Property ApplicationPath As String = String.Empty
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
    Public Property QueuedDocumentsPath As String = String.Empty
    Public Property LocalTempPath As String = String.Empty
    Public Property UpdatesPath As String = String.Empty

#Region "Constructors"
    Public Sub New(ByVal companyPath As String)
        Dim Current As String = String.Empty
        Try
            CompanyFolderPath = companyPath
            ' this goes into company folder, data folder
            DatabasesPath = companyPath & "DATA\"
            Current = DatabasesPath
            If Not IO.Directory.Exists(DatabasesPath) Then IO.Directory.CreateDirectory(DatabasesPath)
            ChecksWorkUpPath = DatabasesPath & "CHECK WORKUP\"
            Current = ChecksWorkUpPath
            If Not IO.Directory.Exists(ChecksWorkUpPath) Then IO.Directory.CreateDirectory(ChecksWorkUpPath)
            Ten99WorkUpPath = DatabasesPath & "TEN99 WORKUP\"
            Current = Ten99WorkUpPath
            If Not IO.Directory.Exists(Ten99WorkUpPath) Then IO.Directory.CreateDirectory(Ten99WorkUpPath)
            ArchivedDocumentsPath = DatabasesPath & "ARCHIVE DOCUMENTS\"
            Current = ArchivedDocumentsPath
            If Not IO.Directory.Exists(ArchivedDocumentsPath) Then IO.Directory.CreateDirectory(ArchivedDocumentsPath)
            CompanyLogsPath = DatabasesPath & "LOGS\"
            Current = CompanyLogsPath
            If Not IO.Directory.Exists(CompanyLogsPath) Then IO.Directory.CreateDirectory(CompanyLogsPath)

            ' this goes into company folder, documents folder
            DocumentsPath = CompanyFolderPath & "DOCUMENTS\"
            Current = DocumentsPath
            If Not IO.Directory.Exists(DocumentsPath) Then IO.Directory.CreateDirectory(DocumentsPath)
            PackagesPath = DocumentsPath & "PACKAGES\"
            Current = PackagesPath
            If Not IO.Directory.Exists(PackagesPath) Then IO.Directory.CreateDirectory(PackagesPath)
            ' this goes into company folder, Escrow Accounting folder
            EscrowPath = CompanyFolderPath & "ESCROW ACCOUNTING\"
            Current = EscrowPath
            If Not IO.Directory.Exists(EscrowPath) Then IO.Directory.CreateDirectory(EscrowPath)
            EscrowReportsPath = EscrowPath & "REPORTS\"
            Current = EscrowReportsPath
            If Not IO.Directory.Exists(EscrowReportsPath) Then IO.Directory.CreateDirectory(EscrowReportsPath)
            ' this goes into company folder
            CalendarPath = CompanyFolderPath & "CALENDARS\"
            Current = CalendarPath
            If Not IO.Directory.Exists(CalendarPath) Then IO.Directory.CreateDirectory(CalendarPath)
            ParagraphsPath = CompanyFolderPath & "PARAGRAPHS\"
            Current = ParagraphsPath
            If Not IO.Directory.Exists(ParagraphsPath) Then IO.Directory.CreateDirectory(ParagraphsPath)
            PicturesPath = CompanyFolderPath & "PICTURES\"
            Current = PicturesPath
            If Not IO.Directory.Exists(PicturesPath) Then IO.Directory.CreateDirectory(PicturesPath)
            ReportsPath = CompanyFolderPath & "REPORTS\"
            Current = ReportsPath
            If Not IO.Directory.Exists(ReportsPath) Then IO.Directory.CreateDirectory(ReportsPath)
            StateCountyPath = CompanyFolderPath & "STATECOUNTY\"
            Current = StateCountyPath
            If Not IO.Directory.Exists(StateCountyPath) Then IO.Directory.CreateDirectory(StateCountyPath)
            TemplatesPath = CompanyFolderPath & "TEMPLATES\"
            Current = TemplatesPath
            If Not IO.Directory.Exists(TemplatesPath) Then IO.Directory.CreateDirectory(TemplatesPath)
            UnderwriterPath = CompanyFolderPath & "UNDERWRITERS\"
            Current = UnderwriterPath
            If Not IO.Directory.Exists(UnderwriterPath) Then IO.Directory.CreateDirectory(UnderwriterPath)
            VariablesPath = CompanyFolderPath & "VARIABLES\"
            Current = VariablesPath
            If Not IO.Directory.Exists(VariablesPath) Then IO.Directory.CreateDirectory(VariablesPath)
            MailboxPath = CompanyFolderPath & "MAILBOXES\"
            Current = MailboxPath
            If Not IO.Directory.Exists(MailboxPath) Then IO.Directory.CreateDirectory(MailboxPath)
        Catch ex As Exception
            ' The first failure stops the sequence and shows a message. The exception is then
            ' passed on to the caller, so no object with partly empty paths is returned.
            MsgBox(ex.Message.ToString & vbNewLine & Current)
            Throw
        End Try
    End Sub
#End Region

End Class
