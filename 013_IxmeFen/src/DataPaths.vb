' Works out the folder tree that holds a company's data, creates any folders that are missing, and
' exposes each folder as a string property. The constructor first settles the per-user application
' data folder, which a one-line file beside the running assembly can redirect. It then derives
' each company folder from companyPath. Subfolders are built by appending to their parent's
' property, so each parent must be assigned before its children. Every path ends with a backslash,
' so callers can append file names directly.
Imports System.Runtime.InteropServices
Imports System.Reflection

<ComVisible(True)>
Public Class DataPaths
    ''' <summary>
    ''' Each path starts empty. ApplicationPath, LocalTempPath and UpdatesPath are not assigned by
    ''' the constructor and keep that default, as does any path left unassigned when an exception
    ''' occurs there.
    ''' </summary>
    Public Property AppDataPath As String = String.Empty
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

    Public Sub New(companyPath As String)
        Dim errorMessage = String.Empty
        ' This default location under the user's local application data folder is used unless the
        ' file below names another root.
        AppDataPath = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\TelteNex\"

        Try
            ' A ccAzure.dat file next to the executing assembly redirects AppDataPath. When its
            ' first line is not blank, that line becomes the root and the current user name is
            ' added as a subfolder. An empty file makes First throw, and the Catch below handles
            ' it.
            Dim ccAzurePath = IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location) & "\ccAzure.dat"


            If IO.File.Exists(ccAzurePath) Then
                Dim ccAzureFile = IO.File.ReadLines(ccAzurePath).First.Trim
                If ccAzureFile <> String.Empty Then
                    ' The first line is read again untrimmed and used as written, so it must end
                    ' with a separator for the user name to form a subfolder.
                    AppDataPath = IO.File.ReadLines(ccAzurePath).First & Environment.UserName & "\"
                End If
            End If


            ' companyPath is joined by plain concatenation, so it must end with a backslash;
            ' 'C:\Co\' yields 'C:\Co\DATA\'.
            CompanyFolderPath = companyPath
            If Not IO.Directory.Exists(CompanyFolderPath) Then IO.Directory.CreateDirectory(CompanyFolderPath)


            DatabasesPath = companyPath & "DATA\"
            If Not IO.Directory.Exists(DatabasesPath) Then IO.Directory.CreateDirectory(DatabasesPath)

            ' The work-up, archive and log folders sit under DATA, not directly under the company
            ' folder.
            ChecksWorkUpPath = DatabasesPath & "CHECK WORKUP\"
            If Not IO.Directory.Exists(ChecksWorkUpPath) Then IO.Directory.CreateDirectory(ChecksWorkUpPath)

            Ten99WorkUpPath = DatabasesPath & "TEN99 WORKUP\"
            If Not IO.Directory.Exists(Ten99WorkUpPath) Then IO.Directory.CreateDirectory(Ten99WorkUpPath)

            ArchivedDocumentsPath = DatabasesPath & "ARCHIVE DOCUMENTS\"
            If Not IO.Directory.Exists(ArchivedDocumentsPath) Then IO.Directory.CreateDirectory(ArchivedDocumentsPath)

            CompanyLogsPath = DatabasesPath & "LOGS\"
            If Not IO.Directory.Exists(CompanyLogsPath) Then IO.Directory.CreateDirectory(CompanyLogsPath)


            ' PACKAGES nests under DOCUMENTS and the escrow REPORTS folder under ESCROW
            ' ACCOUNTING. The remaining folders sit directly under the company folder.
            DocumentsPath = CompanyFolderPath & "DOCUMENTS\"
            If Not IO.Directory.Exists(DocumentsPath) Then IO.Directory.CreateDirectory(DocumentsPath)

            PackagesPath = DocumentsPath & "PACKAGES\"
            If Not IO.Directory.Exists(PackagesPath) Then IO.Directory.CreateDirectory(PackagesPath)


            EscrowPath = CompanyFolderPath & "ESCROW ACCOUNTING\"
            If Not IO.Directory.Exists(EscrowPath) Then IO.Directory.CreateDirectory(EscrowPath)

            EscrowReportsPath = EscrowPath & "REPORTS\"
            If Not IO.Directory.Exists(EscrowReportsPath) Then IO.Directory.CreateDirectory(EscrowReportsPath)


            CalendarPath = CompanyFolderPath & "CALENDARS\"
            If Not IO.Directory.Exists(CalendarPath) Then IO.Directory.CreateDirectory(CalendarPath)

            ParagraphsPath = CompanyFolderPath & "PARAGRAPHS\"
            If Not IO.Directory.Exists(ParagraphsPath) Then IO.Directory.CreateDirectory(ParagraphsPath)

            PicturesPath = CompanyFolderPath & "PICTURES\"
            If Not IO.Directory.Exists(PicturesPath) Then IO.Directory.CreateDirectory(PicturesPath)

            ReportsPath = CompanyFolderPath & "REPORTS\"
            If Not IO.Directory.Exists(ReportsPath) Then IO.Directory.CreateDirectory(ReportsPath)

            StateCountyPath = CompanyFolderPath & "STATE_COUNTY\"
            If Not IO.Directory.Exists(StateCountyPath) Then IO.Directory.CreateDirectory(StateCountyPath)

            TemplatesPath = CompanyFolderPath & "TEMPLATES\"
            If Not IO.Directory.Exists(TemplatesPath) Then IO.Directory.CreateDirectory(TemplatesPath)

            UnderwriterPath = CompanyFolderPath & "UNDERWRITERS\"
            If Not IO.Directory.Exists(UnderwriterPath) Then IO.Directory.CreateDirectory(UnderwriterPath)

            VariablesPath = CompanyFolderPath & "VARIABLES\"
            If Not IO.Directory.Exists(VariablesPath) Then IO.Directory.CreateDirectory(VariablesPath)

            MailboxPath = CompanyFolderPath & "MAILBOXES\"
            If Not IO.Directory.Exists(MailboxPath) Then IO.Directory.CreateDirectory(MailboxPath)

        Catch ex As Exception
            ' Any failure stops the remaining assignments and shows a message box instead of
            ' throwing. The object is still created, with the later paths left empty.
            MessageBox.Show(ex.Message.ToString & vbCrLf & errorMessage)
        End Try
    End Sub

End Class
