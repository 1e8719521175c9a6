Imports Telerik.WinControls.UI
Imports Newtonsoft.Json
Imports System.IO
Imports File = System.IO.File
Imports welteTix.ccLink
Imports System.Xml
Imports System.Linq

Public Class JalsaLorBackTitle
    ''' <summary>
    ''' args(0) is passed to DocumentViewer, and args(1) is the file number used in the title,
    ''' request, folder name and parcel lookup. args(2) is a base path joined directly to "ARCHIVE
    ''' DOCUMENTS\", so it must end with a separator.
    ''' </summary>
    Public args() As String
    Public clientID As Integer
    Public ccmasterID As Long
    Public dbEngine As DbRoutines = Nothing
    Public MRUBranch As String = String.Empty
    Public errorDesc As String = "**ERROR**"
    Public partner As String = String.Empty

    Public creds As Models.Credentials.LinkCredentials = Nothing
    Public credsCollab As Models.Credentials.StoredCredentialResponse = Nothing
    ''' <summary>
    ''' When True, viewed files go to a "Downloads" subfolder, and saves skip the local copy in the
    ''' archive folder.
    ''' </summary>
    Public docsInCloud As Boolean = False

    Public uwcode As String = String.Empty
    Public officeID As String = String.Empty
    Public firmID As String = String.Empty
    ''' <summary>
    ''' PROPIDENT selects or creates the "LGL" parcel, so it must be set before a legal-description
    ''' import.
    ''' </summary>
    Public ccProps As ccLink.PROPERTY = Nothing

    Public response As BackTitleResponse

    ''' <summary>
    ''' Set to True after every successful save, including an "L" save where the user declines the
    ''' overwrite.
    ''' </summary>
    Public refreshOrders As Boolean = False

#Region "Properties"
    ''' <summary>
    ''' These fields keep the last values read from Options.xml, so a value missing from a later
    ''' file stays as it was.
    ''' </summary>
    Dim fontName As String = String.Empty
    Dim fontSize As String = String.Empty
    Dim tabs As String = String.Empty
    Dim tabStops As List(Of Integer) = New List(Of Integer)
#End Region

    Private Sub JalsaLorBackTitle_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Needs args with at least two entries and a non-null response before the form is shown.
        Me.Text = "Services Gateway - Back Title Search (JALROVIO) - " & args(1).Trim
        uxBackTitle.DataSource = response.backTitles
        uxtrd.DataSource = response.backTitleTRDs
        uxTab.SelectedPage = uxTabBackTitle
    End Sub

    ''' <summary>
    ''' Handles the back-title grid, whose rows are BackTitle objects. The request carries the row's
    ''' ID, date, loan and owner numbers with isTRD False. VIEW and SAVE differ only in the
    ''' saveBackTItle flag and in what is done with the returned bytes.
    ''' </summary>
    Private Sub uxBackTitle_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxBackTitle.CommandCellClick
        Dim req As New RetrieveBTRequest
        Dim bt As BackTitle = DirectCast(e.Row.DataBoundItem, BackTitle)

        req.officeID = officeID
        req.firmID = firmID
        req.uwCode = uwcode
        req.backTitleID = bt.ID
        req.ccmasterID = ccmasterID
        req.ClientID = clientID
        ' creds must be set or this line throws.
        req.emailID = creds.userName
        req.fileNo = args(1)
        req.Date = bt.Date
        req.isTRD = False
        req.LoanNumber = bt.LoanNumber
        req.OwnerNumber = bt.OwnerNumber
        req.saveBackTItle = False

        If e.Column.Name = "VIEW" Then
            Dim res As RetrieveBTResponse = JsonConvert.DeserializeObject(Of RetrieveBTResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Title/JALROVIO/RetrieveBackTitle", JsonConvert.SerializeObject(req)))
            If res.success Then
                ' id and displayText keep the full returned name, while name keeps only the last
                ' path segment, so "x/y/abc.pdf" gives "abc.pdf".
                Dim doc As Documents = New Documents With {
                        .createDate = Date.Now,
                        .displayText = res.fileName,
                        .fileSize = 0,
                        .id = res.fileName,
                        .name = Path.GetFileName(res.fileName)
                    }

                Dim downloadDir As String = String.Empty
                ' For example, with args(2) = "C:\Data\", cloud mode gives "C:\Data\ARCHIVE
                ' DOCUMENTS\<valid name>\Downloads". Otherwise the path ends at the file folder.
                If Me.docsInCloud Then
                    downloadDir = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim()) & "\Downloads"
                Else
                    downloadDir = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim())
                End If

                doc.fullName = downloadDir & "\" & doc.name

                ' The decoded bytes go straight to the viewer, and fullName only tells it where
                ' the file belongs. Using disposes the viewer after the modal dialog closes.
                Using viewer As New DocumentViewer(args(1).Trim(), docsInCloud, args(0), args(2), doc, MRUBranch, Convert.FromBase64String(res.base64File))
                    viewer.ShowDialog()
                End Using
            Else
                ' On failure nothing is written and refreshOrders is unchanged.
                MsgBox(res.ErrorMessage, MsgBoxStyle.Critical, "Back Title")
                Exit Sub
            End If
        ElseIf e.Column.Name = "SAVE" Then
            req.saveBackTItle = True
            Dim res As RetrieveBTResponse = JsonConvert.DeserializeObject(Of RetrieveBTResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Title/JALROVIO/RetrieveBackTitle", JsonConvert.SerializeObject(req)))
            If res.success Then
                Dim filePath As String = String.Empty
                ' In cloud mode no local file is written, and only the success message and refresh
                ' flag follow.
                If Not Me.docsInCloud Then
                    Dim saveDir As String = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim())
                    If Not Directory.Exists(saveDir) Then
                        ' CreateDirectory also creates any missing parent folders, such as
                        ' "ARCHIVE DOCUMENTS".
                        Directory.CreateDirectory(saveDir)
                    End If
                    filePath = saveDir & "\" & Path.GetFileName(res.fileName)
                    File.WriteAllBytes(filePath, Convert.FromBase64String(res.base64File))
                End If

                MsgBox("Back Title saved successfully", MsgBoxStyle.Information, Me.Text)
                refreshOrders = True
            Else
                MsgBox("Error saving Back Title : " & res.ErrorMessage, MsgBoxStyle.Critical, "Back Title")
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles the TRD grid, whose rows are BackTitleTRD objects. The request carries FastOrderNo
    ''' instead of date, loan and owner numbers, with isTRD True. Text results open in Notepad, and
    ''' type "L" rows feed the legal-description import.
    ''' </summary>
    Private Sub uxtrd_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxtrd.CommandCellClick
        Dim req As New RetrieveBTRequest
        Dim bt As BackTitleTRD = DirectCast(e.Row.DataBoundItem, BackTitleTRD)

        req.officeID = officeID
        req.firmID = firmID
        req.uwCode = uwcode
        req.backTitleID = bt.ID
        req.ccmasterID = ccmasterID
        req.ClientID = clientID
        req.emailID = creds.userName
        req.fileNo = args(1)
        req.isTRD = True
        req.FastOrderNo = bt.FastOrderNo
        req.saveBackTItle = False

        If e.Column.Name = "VIEW" Then
            Dim res As RetrieveBTResponse = JsonConvert.DeserializeObject(Of RetrieveBTResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Title/JALROVIO/RetrieveBackTitle", JsonConvert.SerializeObject(req)))
            If res.success Then
                Dim doc As Documents = New Documents With {
                        .createDate = Date.Now,
                        .displayText = res.fileName,
                        .fileSize = 0,
                        .id = res.fileName,
                        .name = Path.GetFileName(res.fileName)
                    }

                Dim downloadDir As String = String.Empty
                If Me.docsInCloud Then
                    downloadDir = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim()) & "\Downloads"
                Else
                    downloadDir = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim())
                End If
                doc.fullName = downloadDir & "\" & doc.name

                ' The check ignores case, so ".TXT" also matches. Text files are written to disk
                ' and opened in Notepad, while other types go to the viewer without being written.
                If res.fileName.ToLower.EndsWith(".txt") Then
                    If Not Directory.Exists(downloadDir) Then
                        Directory.CreateDirectory(downloadDir)
                    End If
                    File.WriteAllBytes(doc.fullName, Convert.FromBase64String(res.base64File))
                    Process.Start("notepad.exe", doc.fullName)
                Else
                    Using viewer As New DocumentViewer(args(1).Trim(), docsInCloud, args(0), args(2), doc, MRUBranch, Convert.FromBase64String(res.base64File))
                        viewer.ShowDialog()
                    End Using
                End If

            Else
                MsgBox(res.ErrorMessage, MsgBoxStyle.Critical, "Back Title")
                Exit Sub
            End If
        ElseIf e.Column.Name = "SAVE" Then
            req.saveBackTItle = True
            ' For "L" rows the request is sent with saveBackTItle False, the same as a view, and
            ' the file is stored locally below.
            If bt.Type = "L" Then
                req.saveBackTItle = False
            End If

            Dim res As RetrieveBTResponse = JsonConvert.DeserializeObject(Of RetrieveBTResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Title/JALROVIO/RetrieveBackTitle", JsonConvert.SerializeObject(req)))
            If res.success Then
                Dim filePath As String = String.Empty
                ' A non-cloud "L" row is written twice, and filePath is left pointing at the
                ' Downloads copy that the import later reads.
                If Not Me.docsInCloud Then
                    Dim saveDir As String = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim())
                    If Not Directory.Exists(saveDir) Then
                        Directory.CreateDirectory(saveDir)
                    End If
                    filePath = saveDir & "\" & Path.GetFileName(res.fileName)
                    File.WriteAllBytes(filePath, Convert.FromBase64String(res.base64File))
                End If

                If bt.Type = "L" Then
                    Dim saveDir As String = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim()) & "\Downloads\"
                    If Not Directory.Exists(saveDir) Then
                        Directory.CreateDirectory(saveDir)
                    End If
                    filePath = saveDir & "\" & Path.GetFileName(res.fileName)
                    File.WriteAllBytes(filePath, Convert.FromBase64String(res.base64File))

                End If

                ' The import runs only for "L" rows and only after the user answers Yes.
                If bt.Type = "L" Then
                    ' Pop a messagebox asking if they want to overwrite legal description?
                    Dim message As String = "This will overwrite the Legal Description in the file. Would you like to overwrite?"

                    If MsgBox(message, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                        Dim orderBackTitlesFolder1 As String = String.Empty
                        Dim backTitlesDueDateModified As String = String.Empty
                        Dim ccVerLevel As String = String.Empty
                        Dim currentNamingConvention As String = String.Empty

                        Dim xmlDoc As New XmlDocument
                        ' Drops the last six characters of the upper-cased args(2) to reach
                        ' Options.xml. For "C:\WT\DATA1\" the load path starts with "C:\WT\".
                        xmlDoc.Load(args(2).ToUpper().Substring(0, args(2).Length - 6) & "\Options.xml")

                        ' General Options
                        Dim node As XmlNode = xmlDoc.DocumentElement.SelectSingleNode("/CompanyOptions/FontsMargins")
                        ' Only the font name, font size and tab interval are kept for formatting.
                        For Each n As XmlNode In node.ChildNodes
                            Select Case n.Name
                                Case "TextFontName"
                                    fontName = n.InnerText
                                Case "TextFontSize"
                                    fontSize = n.InnerText
                                Case "TextTabStops"
                                    tabs = n.InnerText
                                Case "TextMarginLeft"
                                    Dim variance As String = n.InnerText
                                Case "TextMarginRight"
                                    Dim variance As String = n.InnerText
                                Case "TextMarginTop"
                                    Dim variance As String = n.InnerText
                                Case "TextMarginBottom"
                                    Dim variance As String = n.InnerText
                            End Select
                        Next

                        Dim tabWidths As Integer = 0
                        Dim tabPosition As Integer = 0
                        ' An empty tab setting defaults to half an inch.
                        If tabs = String.Empty Then
                            tabs = ".5"
                        End If
                        ' Converts inches to twips at 1440 per inch, so ".5" gives 720. A value
                        ' that is not numeric throws here.
                        tabWidths = CType(tabs, Double) * 1440
                        ' tabStops is a class field, so it is cleared before each import adds
                        ' its 14 positions to the list.
                        tabStops.Clear()
                        ' Builds 14 evenly spaced stops. With 720 they are 720, 1440 and so on up
                        ' to 10080.
                        For x = 1 To 14
                            tabPosition = tabPosition + tabWidths
                            tabStops.Add(tabPosition)
                        Next
                        Dim fileText As String = String.Empty
                        fileText = File.ReadAllText(filePath)

                        ' SingleOrDefault returns Nothing when no parcel matches and throws if
                        ' more than one "LGL" parcel has this property ID.
                        Dim parcels As List(Of PARCEL) = New ParcelDAL(args(2), dbEngine).GetParcels(args(1))
                        Dim legal As PARCEL = Nothing
                        If parcels IsNot Nothing AndAlso parcels.Count > 0 Then
                            legal = parcels.Where(Function(p) p.PROPID = ccProps.PROPIDENT AndAlso p.TYPECODE = "LGL").Select(Function(p) p).SingleOrDefault
                        End If
                        ' With no existing legal parcel, a new one is created for this property so
                        ' SaveParcel has something to store.
                        If legal Is Nothing Then
                            legal = New PARCEL With {
                                .TYPECODE = "LGL",
                                .PROPID = ccProps.PROPIDENT
                            }
                        End If

                        ' Load the textControl with the text file
                        _textControl.Text = fileText
                        ' Loads the plain text, then selects it all so that the font settings
                        ' apply to the whole document.
                        _textControl.Refresh()
                        _textControl.SelectAll()
                        _textControl.Selection.FontName = fontName
                        ' Points are converted to twips at 20 per point, so "11" gives 220. An
                        ' empty or non-numeric size throws.
                        _textControl.Selection.FontSize = CType(fontSize, Integer) * 20

                        ' Applies the 14 stops computed above.
                        _textControl.ParagraphFormat.TabPositions = tabStops.ToArray()

                        ' save the formatted text into the legal description
                        _textControl.Save(legal.TEXT, TXTextControl.StringStreamType.RichTextFormat)

                        ' PROPID.Value requires a property ID, which the new parcel takes from
                        ' ccProps when none is found.
                        If New ParcelDAL(args(2), dbEngine).SaveParcel(legal, args(1).Trim(), legal.PROPID.Value, legal.TYPECODE) Then
                            MsgBox("Legal Description saved successfully", MsgBoxStyle.Information, Me.Text)
                        Else
                            MsgBox("Error saving Legal Description", MsgBoxStyle.Critical, Me.Text)
                        End If

                    End If
                End If

                ' "L" rows show only the legal-description messages, or nothing if the user chose
                ' No.
                If bt.Type <> "L" Then
                    MsgBox("Starter Document saved successfully", MsgBoxStyle.Information, Me.Text)
                End If
                refreshOrders = True
            Else
                MsgBox("Error saving Back Title : " & res.ErrorMessage, MsgBoxStyle.Critical, "Back Title")
                Exit Sub
            End If
        End If
    End Sub
End Class
