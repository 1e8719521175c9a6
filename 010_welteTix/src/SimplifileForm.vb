' Lets a user send a file's TIF, TIFF and PDF documents to Simplifile e-recording packages and
' manage those packages. Load reads the file's master, party, corporate and property records,
' derives the county FIPS code and splits the stored API key into service URI and organization ID.
' InitializeScreen then fetches the file's package SIDs and checks the credentials, the county and
' its instrument types, stopping at the first failure with everything disabled. Selecting a
' package loads its documents, which lock matching rows in the upload grid. Every call that needs
' the package SID reads it from the dropdown text after its four-character letter prefix.
Imports System.IO
Imports System.Net
Imports System.Web
Imports System.Xml
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Primitives
Imports welteTix.ccLink
Imports welteTix.Models.Simplifile
Imports welteTix.Models.Credentials

''' <summary>
''' Callers must set DataPath, FileNo, ClientNo, DocsInCloud, clientId, ccMasterId, creds and
''' credsCollab before the form loads. Load reads credsCollab.Credential and FileNo straight away,
''' and the later service calls send clientId, ccMasterId and creds.userName.
''' </summary>
Public Class SimplifileForm
    ''' <summary>
    ''' Root folder that is joined directly with "ARCHIVE DOCUMENTS\" and also passed to
    ''' DbRoutines.InitializeCodebase, so it must end with a path separator for the document paths
    ''' to resolve.
    ''' </summary>
    Public DataPath As String = String.Empty
    Public FileNo As String = String.Empty
    Public ClientNo As String = String.Empty
    ''' <summary>
    ''' Chooses where documents come from. False reads TIF/TIFF/PDF files straight from the file's
    ''' archive folder. True builds the list from Docs.dat and downloads each file into the
    ''' Downloads subfolder before it is uploaded.
    ''' </summary>
    Public DocsInCloud As Boolean = False

    ''' <summary>
    ''' County FIPS code taken from the first zip code record for the property's state and county
    ''' that has one. It is sent as County in VerifyFipsAllowed and as recipient_id in
    ''' CreatePackage, and an empty value stops InitializeScreen in GetCountyRequirements.
    ''' </summary>
    Private fipCode As String = String.Empty
    Private state As String = String.Empty
    Private county As String = String.Empty

    Private missingInfo As Boolean = False
    ''' <summary>
    ''' URL-encoded user name, set in InitializeScreen and used both in the VerifyFips XML and in
    ''' the URL recorded by AddDocument. passwordEncoded holds the password as stored and is
    ''' URL-encoded only when that URL is built.
    ''' </summary>
    Private userEncoded As String = String.Empty
    Private passwordEncoded As String = String.Empty
    Private entCcMaster As CCMASTER
    Private entBuyers As New List(Of BSINFO)
    Private entSellers As New List(Of BSINFO)
    Private entBuyersCorp As New List(Of BSCORP)
    Private entSellersCorp As New List(Of BSCORP)

    ''' <summary>
    ''' allDocs is the pool of uploadable documents found by LoadDocuments. myDocs holds the ones
    ''' picked through SimplifileDocument and is what uxDocsGridView is bound to. packageDocs holds
    ''' the documents already in the selected package, filled by GetPackageDetails.
    ''' </summary>
    Private allDocs As New List(Of Models.Simplifile.Documents)
    Private myDocs As New List(Of Models.Simplifile.Documents)
    Private packageDocs As New List(Of PackageDocuments)

    Public clientId As Integer = 0
    Public ccMasterId As Long = 0
    ''' <summary>
    ''' Dropdown entries of the form letter, space, hyphen, space, SID, e.g. "B - 12345"; every SID
    ''' consumer calls Substring(4) on the dropdown text to strip that four-character prefix.
    ''' </summary>
    Private sidList As New List(Of String)
    Public credsCollab As StoredCredentialResponse = Nothing
    Public creds As LinkCredentials = Nothing
    Dim simplifileCredentials As SimplifileCreds = Nothing
    ''' <summary>
    ''' Instrument type names from GetCountyRequirements; bound to the DocType combo column and
    ''' handed to the document selection dialog.
    ''' </summary>
    Private types As New List(Of String)
    ''' <summary>
    ''' Set when GetSimplifileSids throws, so that InitializeScreen does not treat a failed lookup
    ''' as "No Packages Found" and enable package creation.
    ''' </summary>
    Private sidLookupFailed As Boolean = False
    ''' <summary>
    ''' Created on first use in uxDocsGridView_RowFormatting and shared by every highlighted row;
    ''' disposed in FormClosed.
    ''' </summary>
    Private boldRowFont As Font = Nothing
    Dim dbEngine As DbRoutines


    Private Sub SimplifileForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Text = "Simplifile Upload - " & FileNo

        ' Hiding the fill element leaves only the image of these three icon buttons visible.
        Me.uxAddPackage.ButtonElement.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.uxDeletePackage.ButtonElement.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.uxViewPackage.ButtonElement.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed

        ToolTip1.SetToolTip(Me.btnCredentials, "View/Update Credentials")
        ToolTip1.SetToolTip(Me.uxAddPackage, "Create Package")
        ToolTip1.SetToolTip(Me.uxDeletePackage, "Delete Package")
        ToolTip1.SetToolTip(Me.uxViewPackage, "View Package Details")
        ToolTip1.SetToolTip(Me.PictureBox1, "Login to Simplifile")

        btnCredentials.Visible = True

        lblBranchesUpdated.Text = String.Empty


        'Get Simplifile Credentials
        simplifileCredentials = New SimplifileCreds
        ' The API key is expected to hold one tilde, with the service URI before it and the
        ' organization ID after it. With any other number of parts, both values stay as
        ' SimplifileCreds initialised them, and InitializeScreen reports missing information.
        Dim sCreds = credsCollab.Credential.APIKey.Split("~")
        simplifileCredentials.userName = credsCollab.Credential.CollabUserName
        simplifileCredentials.password = credsCollab.Credential.CollabPassword
        If sCreds IsNot Nothing AndAlso sCreds.Count = 2 Then
            simplifileCredentials.URI = sCreds(0)
            simplifileCredentials.organizationID = sCreds(1)
        End If

        dbEngine = New DbRoutines
        'Connect to the database.
        Dim blnDbStatus As Boolean = dbEngine.InitializeCodebase(DataPath)
        ' When the database cannot be initialised nothing is loaded. entCcMaster then stays
        ' Nothing, and InitializeScreen stops with "Could not find file number" unless credentials
        ' are already missing.
        If blnDbStatus Then
            'Get tblCCMaster value for the selected record.
            Dim ccmasterDal As New CcMasterDAL(DataPath, dbEngine)
            entCcMaster = ccmasterDal.GetRecord(FileNo)

            ' Buyers and sellers are loaded separately by the "B" and "S" role codes; AddDocument
            ' later decides which list becomes grantors and which becomes grantees.
            Dim bsInfoDal As New BsInfoDAL(DataPath, dbEngine)
            'Get tblBSInfo values for the selected record.
            entBuyers = bsInfoDal.GetRecord(FileNo, "B")
            entSellers = bsInfoDal.GetRecord(FileNo, "S")

            ' Corporate records are matched to party rows in AddDocument by CORPORDER equal to
            ' BSORDER.
            Dim bsCorpDal As New BsCorpDAL(DataPath, dbEngine)
            'Get tblBSCORP values for the selected record.
            entBuyersCorp = bsCorpDal.GetRecord(FileNo, "B")
            entSellersCorp = bsCorpDal.GetRecord(FileNo, "S")

            'Get the property data for the selected record.
            Dim propertyDal As New PropertyDAL(DataPath, dbEngine)
            ' Only property record 1 is read; without a property record, state, county and fipCode
            ' stay empty.
            Dim entPropInfo As [PROPERTY] = propertyDal.GetRecord(FileNo, 1)
            If entPropInfo IsNot Nothing Then
                state = entPropInfo.PROPSTATE
                county = entPropInfo.PROPCOUNTY
                Dim zipCodeDal As New ZipCodeDAL(DataPath, dbEngine)
                Dim zipCodes As List(Of ZIPCODE) = zipCodeDal.GetRecord(entPropInfo.PROPSTATE, entPropInfo.PROPCOUNTY)
                ' The loop stops at the first zip record with a non-empty STCNTYFIP, so when
                ' several zip codes share the county the first match wins.
                For Each zipRecord As ZIPCODE In zipCodes
                    If zipRecord.STCNTYFIP <> String.Empty Then
                        fipCode = zipRecord.STCNTYFIP
                        Exit For
                    End If
                Next
            End If
        End If

        InitializeScreen()
    End Sub

    ''' <summary>
    ''' Rebuilds the screen state from scratch; it is called from Load, after a package delete and
    ''' after credentials change. Checks run in a fixed order: package SIDs, credentials, file
    ''' record, county permission, then county instrument types. The first failure disables every
    ''' group and returns, so the checks after it make no service calls.
    ''' </summary>
    Private Sub InitializeScreen()
        missingInfo = False
        UpdateMessageLog(True, False, String.Empty)
        uxErrorListBox.Items.Clear()

        Me.uxOrganizationId.Text = "Organization ID:"
        Me.uxStatusLabel.Text = String.Empty
        Me.uxUserName.Text = "User Name:"
        Me.uxPasswordError.Text = String.Empty
        Me.uxDeletePackage.Enabled = False
        Me.uxPackageDocsGridView.DataSource = Nothing
        Me.uxPackageGroupBox.Text = "Package Name: " & FileNo.Trim

        ' A missing URI gets no label of its own but still counts as missing information.
        If simplifileCredentials.URI = String.Empty Then
            missingInfo = True
        End If
        If simplifileCredentials.organizationID = String.Empty Then
            Me.uxOrganizationId.Text = "Organization ID: " & "MISSING"
            missingInfo = True
        Else
            Me.uxOrganizationId.Text = "Organization ID: " & simplifileCredentials.organizationID
        End If
        If simplifileCredentials.userName = String.Empty Then
            Me.uxUserName.Text = "User Name: " & "MISSING"
            missingInfo = True
        Else
            Me.uxUserName.Text = "User Name: " & simplifileCredentials.userName
            ' The user name is URL-encoded once here; the password is kept as entered.
            userEncoded = HttpUtility.UrlEncode(simplifileCredentials.userName)
        End If
        If simplifileCredentials.password = String.Empty Then
            Me.uxPasswordError.Text = "Password: " & "MISSING"
            missingInfo = True
        Else
            passwordEncoded = simplifileCredentials.password
        End If


        ' Everything starts disabled. It is enabled either just below when the file has no
        ' packages, or by uxSidsDropDown_SelectedValueChanged once a package loads.
        Me.uxDocGroup.Enabled = False
        Me.uxUploadedGroup.Enabled = False
        Me.uxAddPackage.Enabled = False
        Me.uxDeletePackage.Enabled = False
        Me.uxViewPackage.Enabled = False

        ' GetSimplifileSids binds the dropdown, which can already run GetPackageDetails and enable
        ' the groups before the checks below run; a later failing check disables them again.
        GetSimplifileSids()
        If sidList.Count = 0 AndAlso Not sidLookupFailed Then
            Me.uxStatusLabel.Text = "No Packages Found"
            Me.uxDocGroup.Enabled = True
            Me.uxUploadedGroup.Enabled = True
            Me.uxAddPackage.Enabled = True
            Me.uxDeletePackage.Enabled = False
            Me.uxViewPackage.Enabled = False
        End If

        If missingInfo Then
            UpdateMessageLog(False, True, "Some login information is missing.")
            Me.uxDocGroup.Enabled = False
            Me.uxUploadedGroup.Enabled = False
            Me.uxAddPackage.Enabled = False
            Me.uxDeletePackage.Enabled = False
            Me.uxViewPackage.Enabled = False

            Exit Sub
        End If

        If entCcMaster Is Nothing Then
            UpdateMessageLog(False, True, "Could not find file number " & FileNo & ".")
            Me.uxDocGroup.Enabled = False
            Me.uxUploadedGroup.Enabled = False
            Me.uxAddPackage.Enabled = False
            Me.uxDeletePackage.Enabled = False
            Me.uxViewPackage.Enabled = False

            Exit Sub
        End If

        If Not VerifyFipsAllowed() Then
            Me.uxDocGroup.Enabled = False
            Me.uxUploadedGroup.Enabled = False
            Me.uxAddPackage.Enabled = False
            Me.uxDeletePackage.Enabled = False
            Me.uxViewPackage.Enabled = False

            Exit Sub
        End If

        If Not GetCountyRequirements() Then
            Me.uxDocGroup.Enabled = False
            Me.uxUploadedGroup.Enabled = False
            Me.uxAddPackage.Enabled = False
            Me.uxDeletePackage.Enabled = False
            Me.uxViewPackage.Enabled = False

            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' Asks the service whether the county in fipCode accepts postings. The request is a small XML
    ''' body with user name, password and county, wrapped as JSON together with clientId and
    ''' creds.userName. The method returns True at once if the reply's Success node reads "true".
    ''' Otherwise the Response code decides: 0 means not available, 1 means not configured and 2 is
    ''' accepted. Any other code returns False without a message.
    ''' </summary>
    Private Function VerifyFipsAllowed() As Boolean
        Dim isValid As Boolean = False
        Try
            Dim xmlDoc As New XmlDocument
            Dim root As XmlNode = xmlDoc.AppendChild(xmlDoc.CreateElement("Request"))
            root.AppendChild(xmlDoc.CreateElement("Username")).InnerText = userEncoded
            root.AppendChild(xmlDoc.CreateElement("Password")).InnerText = passwordEncoded
            root.AppendChild(xmlDoc.CreateElement("County")).InnerText = fipCode

            Dim sd = New With {.ClientID = clientId, .EmailID = creds.userName, .PostXML = xmlDoc.InnerXml}
            Dim strResult As String = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Simplifile/VerifyFips",
                                            Newtonsoft.Json.JsonConvert.SerializeObject(sd))
            ' The JSON wrapper carries the raw service reply as an XML string in
            ' simplifileResponse; every service call in the form unwraps it this way before
            ' CheckForError.
            Dim response As String = Newtonsoft.Json.JsonConvert.DeserializeObject(Of SimplifileResponse)(strResult).simplifileResponse

            If CheckForError(response) Then
                Return False
            Else

                Dim xml As New XmlDocument
                xml.LoadXml(response)

                Dim success As XmlNode = xml.SelectSingleNode("xml/ServiceResponse/Success")
                If success IsNot Nothing Then
                    If success.InnerText = "true" Then
                        Return True
                    End If
                End If

                Dim resp As XmlNode = xml.SelectSingleNode("xml/ServiceResponse/Response")
                If resp IsNot Nothing Then
                    ' InnerText is a string compared with numeric cases, so VB converts it to a
                    ' number. A non-numeric code makes that conversion throw, and the Catch logs
                    ' the message and returns False.
                    Select Case resp.InnerText
                        Case 0
                            UpdateMessageLog(False, True, state & ", " & county & " is not available for posting.")
                            isValid = False
                        Case 1
                            UpdateMessageLog(False, True, state & ", " & county & " is not properly configured with Simplifile.")
                            isValid = False
                        Case 2
                            UpdateMessageLog(False, False, state & ", " & county & " was successfully retrieved.")
                            isValid = True
                        Case Else

                    End Select
                Else
                    ' Without a Response node, the whole reply text is logged as the error.
                    UpdateMessageLog(False, True, xml.InnerText)
                    isValid = False
                End If
            End If
        Catch ex As Exception
            UpdateMessageLog(False, True, ex.Message.ToString)
            isValid = False
        End Try
        Return isValid
    End Function

    ''' <summary>
    ''' Loads the package whose SID follows the four-character prefix of the dropdown text. It
    ''' clears packageDocs first, then walks the children of xml/object. A status node sets the
    ''' status label and decides whether the package can still be edited, and each documents node
    ''' adds one PackageDocuments entry. It returns True only when the object node is present, and
    ''' in that case it also calls LoadDocuments to rebuild allDocs.
    ''' </summary>
    Private Function GetPackageDetails() As Boolean
        GetPackageDetails = False
        Try
            UpdateMessageLog(False, False, "Retrieving package details ...")
            ResetPackageDetails()

            ' For example, a dropdown text of "A - 12345" sends SidsID "12345". Text shorter than
            ' four characters makes Substring throw, which the Catch logs and turns into a False
            ' result.
            Dim sd = New With {.ClientID = clientId, .EmailID = creds.userName, .SidsID = Me.uxSidsDropDown.Text.Substring(4)}
            Dim strResult As String = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Simplifile/GetPackageDetails",
                                            Newtonsoft.Json.JsonConvert.SerializeObject(sd))
            Dim response As String = Newtonsoft.Json.JsonConvert.DeserializeObject(Of SimplifileResponse)(strResult).simplifileResponse
            If CheckForError(response) Then
                Return False
            Else
                Dim xmlDoc As New XmlDocument
                xmlDoc.LoadXml(response)
                Dim objectNode As XmlNode = xmlDoc.SelectSingleNode("xml/object")
                If objectNode IsNot Nothing Then
                    Me.uxPackageGroupBox.Text = "Package Name: " & FileNo

                    Dim xmlNodes As XmlNodeList = objectNode.ChildNodes
                    For Each innerNode As XmlNode In xmlNodes
                        Select Case innerNode.Name
                            Case "status"
                                Me.uxStatusLabel.Text = innerNode.InnerText
                                Me.uxDeletePackage.Enabled = True
                                Select Case innerNode.InnerText
                                    ' Only these four statuses leave the package editable. Any
                                    ' other status paints the label red, unbinds the local
                                    ' document grid and disables package deletion, while
                                    ' GetPackageDetails still returns True.
                                    Case "Prepare", "Draft", "Ready", "Rejected"
                                        Me.uxStatusLabel.ForeColor = Color.Black
                                    Case Else
                                        Me.uxStatusLabel.ForeColor = Color.Red
                                        Me.uxDocsGridView.DataSource = Nothing
                                        Me.uxDeletePackage.Enabled = False
                                        UpdateMessageLog(False, True, "Package cannot be edited because of it's status.")
                                End Select
                            Case "documents"
                                Dim docInfo As New PackageDocuments
                                ' Each field is read with SelectSingleNode(...).InnerText. A
                                ' documents node missing any of these children therefore throws,
                                ' and the Catch turns the whole call into a failure with
                                ' packageDocs only partly filled.
                                docInfo.name = innerNode.SelectSingleNode("data/name").InnerText
                                docInfo.id = innerNode.SelectSingleNode("id").InnerText
                                docInfo.instrumentType = innerNode.SelectSingleNode("instrument_type").InnerText
                                docInfo.uri = innerNode.SelectSingleNode("uri").InnerText
                                docInfo.pagesUri = innerNode.SelectSingleNode("pages_uri").InnerText
                                docInfo.status = innerNode.SelectSingleNode("status").InnerText
                                docInfo.sid = innerNode.SelectSingleNode("sid").InnerText
                                packageDocs.Add(docInfo)
                            Case Else

                        End Select
                    Next

                    GetPackageDetails = True
                    UpdateMessageLog(False, False, "Package successfully retrieved")
                    LoadDocuments()
                End If

                ' The grid is bound even when no object node came back; it then shows the list
                ' that ResetPackageDetails just emptied.
                Me.uxPackageDocsGridView.DataSource = packageDocs
                HelperFunctions.ResizeGridColumns(Me.uxPackageDocsGridView)
            End If

        Catch ex As Exception
            UpdateMessageLog(False, True, ex.Message.ToString)
            GetPackageDetails = False
        End Try
    End Function

    ''' <summary>
    ''' Fills sidList with the package SIDs recorded for this file and binds them to uxSidsDropDown.
    ''' The SIDs come first from the client service, looked up by ccMasterId and clientId. When the
    ''' service returns none, the method falls back to a Simplifile XML file in the file's archive
    ''' folder and registers the SID found there with the service. Any exception sets
    ''' sidLookupFailed, which InitializeScreen reads.
    ''' </summary>
    Private Sub GetSimplifileSids()
        Dim fileNotesSids As New List(Of String)
        sidLookupFailed = False

        Try
            sidList.Clear()

            Dim request As WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath("client/Simplifile/GetSIDsForAFile?ccmasterid=" & ccMasterId.ToString & "&clientid=" & clientId.ToString))
            request.Method = "GET"
            ' Both service requests in this method wait up to 60 seconds (60000 ms) for a
            ' response.
            request.Timeout = 60000
            request.ContentType = "application/json"

            Dim serializer As New Script.Serialization.JavaScriptSerializer
            ' The limit is raised to Int32.MaxValue so that a long SID list is not rejected by the
            ' serializer's default maximum JSON length.
            serializer.MaxJsonLength = Int32.MaxValue

            Using reader As New StreamReader(request.GetResponse().GetResponseStream())
                Dim rawresp As String = reader.ReadToEnd()
                fileNotesSids = serializer.Deserialize(Of List(Of String))(rawresp)
            End Using

            If fileNotesSids.Count = 0 Then 'Try Simplifile Folder Name Changes
                Dim docFolderName As String = HelperFunctions.ValidFileName(Me.FileNo)

                ' The fallback file is named just "Simplifile", with no extension, and is loaded
                ' as XML; only its xml/object/sid node is used.
                If System.IO.File.Exists(DataPath & "ARCHIVE DOCUMENTS\" & docFolderName & "\Simplifile") Then
                    Dim xmlDoc As New XmlDocument
                    xmlDoc.Load(DataPath & "ARCHIVE DOCUMENTS\" & docFolderName & "\Simplifile")

                    Dim sid As XmlNode = xmlDoc.SelectSingleNode("xml/object/sid")
                    If sid IsNot Nothing Then
                        fileNotesSids.Add(sid.InnerText)
                    End If
                End If

                ' Only the first SID is registered, so later loads find it through the service and
                ' skip this fallback.
                If fileNotesSids.Count > 0 Then
                    request = WebRequest.Create(APIFunctions.MakeRequestPath("client/Simplifile/insertSimplifileSIDsForAFile?ccmasterid=" & ccMasterId.ToString & "&clientid=" & clientId.ToString & "&sid=" & fileNotesSids(0)))
                    request.Method = "GET"
                    request.Timeout = 60000
                    request.ContentType = "application/json"

                    Using reader As New StreamReader(request.GetResponse().GetResponseStream())
                        reader.ReadToEnd()
                    End Using
                End If

            End If

            If fileNotesSids.Count > 0 Then
                ' Entries are lettered from 'A'. num starts at 64 and is incremented before use,
                ' so the first SID gets 65 ('A') and the third gets 67 ('C'), e.g. "C - 98765".
                Dim num As Integer = 64 'A
                For Each sid As String In fileNotesSids
                    num += 1
                    sidList.Add(Convert.ToChar(num).ToString & " - " & sid)
                Next
            End If

            ' With several SIDs, the change handler is detached while binding, so the binding
            ' itself does not run it. It is reattached before SelectedIndex picks the last SID,
            ' which then loads that package once. With a single SID the handler stays attached
            ' during binding. With none, the dropdown is left as it was.
            Select Case sidList.Count
                Case 1
                    Me.uxSidsDropDown.DataSource = sidList
                Case Is > 1
                    RemoveHandler Me.uxSidsDropDown.SelectedValueChanged, AddressOf uxSidsDropDown_SelectedValueChanged
                    Me.uxSidsDropDown.DataSource = sidList
                    AddHandler Me.uxSidsDropDown.SelectedValueChanged, AddressOf uxSidsDropDown_SelectedValueChanged
                    Me.uxSidsDropDown.SelectedIndex = sidList.Count - 1
            End Select

        Catch ex As Exception
            sidLookupFailed = True
            UpdateMessageLog(False, True, ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Called at the start of GetPackageDetails, so a failed load does not leave the previous
    ''' package's documents or status on screen.
    ''' </summary>
    Private Sub ResetPackageDetails()
        packageDocs.Clear()
        Me.uxStatusLabel.Text = "Does Not Exist"
        Me.uxPackageDocsGridView.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Rebuilds allDocs, the pool of uploadable documents, for the file's archive folder. Only
    ''' names ending in .TIF, .TIFF or .PDF are kept, in any case, since the extension is
    ''' upper-cased. Local files are listed straight from the folder with their full path. Cloud
    ''' files are listed from Docs.dat after ccData.GetUploadDocumentsList runs, and their paths
    ''' point into the Downloads subfolder.
    ''' </summary>
    Public Sub LoadDocuments()
        Try
            allDocs.Clear()
            Dim docFolderName As String = HelperFunctions.ValidFileName(Me.FileNo)

            If Not DocsInCloud Then

                Dim folderPath As String = DataPath & "ARCHIVE DOCUMENTS\" & docFolderName
                If Directory.Exists(folderPath) Then

                    Dim fileArray As FileInfo() = New DirectoryInfo(folderPath).GetFiles("*.*")

                    If fileArray.Count <> 0 Then
                        For Each fi As FileInfo In fileArray

                            Dim extension As String = Path.GetExtension(fi.FullName).ToUpper

                            If extension = ".TIF" Or extension = ".TIFF" Or extension = ".PDF" Then
                                Dim doc As New Models.Simplifile.Documents
                                doc.Name = fi.Name
                                doc.FullName = folderPath & "\" & doc.Name
                                doc.CreateDate = fi.LastWriteTime
                                doc.Selected = False
                                doc.Type = String.Empty
                                ' Local documents get Id 0. Only cloud documents carry an Id,
                                ' which the upload step passes to DownloadDocumentFromCloud.
                                doc.Id = 0

                                allDocs.Add(doc)
                            End If
                        Next
                    End If
                End If
            Else
                Dim cloudData As New ccData
                cloudData.GetUploadDocumentsList(Me.ClientNo, Me.FileNo, Me.DataPath)

                If System.IO.File.Exists(DataPath & "ARCHIVE DOCUMENTS\" & docFolderName & "\" & "Docs.dat") Then
                    Using MyFile As New Microsoft.VisualBasic.FileIO.TextFieldParser(DataPath & "ARCHIVE DOCUMENTS\" & docFolderName & "\" & "Docs.dat")
                        MyFile.TextFieldType = Microsoft.VisualBasic.FileIO.FieldType.Delimited
                        MyFile.SetDelimiters(",")
                        ' Docs.dat is comma separated, with the name, cloud id and creation date
                        ' in the first three fields. Further fields are ignored, and a shorter row
                        ' leaves the missing properties unset; for example, the row "deed.pdf,42"
                        ' gives Name deed.pdf and Id 42 with no date.
                        While Not MyFile.EndOfData
                            Try
                                Dim currentRow As String() = MyFile.ReadFields()
                                Dim currentField As String
                                Dim doc As New Models.Simplifile.Documents
                                Dim index As Integer = 0
                                For Each currentField In currentRow
                                    Select Case index
                                        Case 0
                                            doc.Name = currentField
                                        Case 1
                                            doc.Id = currentField
                                        Case 2
                                            doc.CreateDate = currentField
                                        Case Else

                                    End Select
                                    index += 1
                                Next
                                doc.Selected = False
                                doc.Type = String.Empty
                                doc.FullName = DataPath & "ARCHIVE DOCUMENTS\" & docFolderName & "\Downloads\" & doc.Name

                                Dim extension As String = Path.GetExtension(doc.Name).ToUpper

                                If extension = ".TIF" Or extension = ".TIFF" Or extension = ".PDF" Then
                                    allDocs.Add(doc)
                                End If
                            Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                                ' A malformed line only shows a message box; reading continues
                                ' with the next line.
                                MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                            End Try
                        End While
                    End Using

                End If

                ' Only the cloud list is sorted by name; the local list keeps the order GetFiles
                ' returned.
                allDocs = (From d In allDocs).OrderBy(Function(d) d.Name).ToList

            End If

            ' Column 1 holds the document name; it gets a minimum width of 90 before the columns
            ' are sized to their content.
            Me.uxDocsGridView.MasterTemplate.Columns.Item(1).MinWidth = 90
            HelperFunctions.ResizeGridColumns(Me.uxDocsGridView)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' Runs even after an error, so the grid redraws with whatever state is current.
        Me.uxDocsGridView.TableElement.Update(Telerik.WinControls.UI.GridUINotifyAction.StateChanged)
    End Sub

    ''' <summary>
    ''' Loads the instrument types the county accepts and makes them the choices of the DocType
    ''' combo column. An empty fipCode is rejected before any service call, with a warning box and a
    ''' log entry. Each child of xml/ServiceResponse/List contributes its name node, and children
    ''' without one are skipped. The method returns True whenever the List node exists, even if no
    ''' names were found.
    ''' </summary>
    Private Function GetCountyRequirements() As Boolean
        Dim isValid As Boolean = False
        Try
            If fipCode = String.Empty Then
                MessageBox.Show(Me, "County Fip Code Not Found.", "Fip Code", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                UpdateMessageLog(False, True, "County Fip Code Not Found.")
                Return False
            End If
            Dim cr = New With {.ClientID = clientId, .EmailID = creds.userName, .FipsCode = fipCode}
            Dim strResult As String = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Simplifile/GetCountyRequirements",
                                            Newtonsoft.Json.JsonConvert.SerializeObject(cr))
            Dim response As String = Newtonsoft.Json.JsonConvert.DeserializeObject(Of SimplifileResponse)(strResult).simplifileResponse
            If CheckForError(response) Then
                Return False
            Else

                Dim xml As New XmlDocument
                xml.LoadXml(response)
                Dim listNode As XmlNode = xml.SelectSingleNode("xml/ServiceResponse/List")

                If listNode IsNot Nothing Then
                    ' A fresh list is made on each call, so repeated InitializeScreen runs do not
                    ' pile up duplicate types.
                    types = New List(Of String)
                    For Each item As XmlNode In listNode.ChildNodes
                        Dim sname As XmlNode = item.SelectSingleNode("name")
                        If sname IsNot Nothing Then
                            types.Add(sname.InnerText)
                        End If
                    Next

                    CType(Me.uxDocsGridView.Columns.Item("DocType"), GridViewComboBoxColumn).DataSource = types

                    UpdateMessageLog(False, False, "Document/Instrument types were successfully loaded.")
                    isValid = True
                Else
                    UpdateMessageLog(False, True, "No document/instrument types found.")
                    isValid = False
                End If
            End If
        Catch ex As Exception
            UpdateMessageLog(False, True, ex.Message.ToString)
            isValid = False
        End Try
        Return isValid
    End Function

    ''' <summary>
    ''' Appends one line to the message list, red for errors and black otherwise, and scrolls to it;
    ''' bClear empties the list first. Callers that only want to clear pass an empty message, which
    ''' still adds a blank line.
    ''' </summary>
    Private Sub UpdateMessageLog(bClear As Boolean, bError As Boolean, sMessage As String)
        If bClear Then
            Me.uxErrorListBox.Items.Clear()
        End If

        Dim item As New Telerik.WinControls.UI.RadListDataItem
        item.Text = sMessage
        If bError Then
            item.ForeColor = Color.Red
        Else
            item.ForeColor = Color.Black
        End If
        Me.uxErrorListBox.Items.Add(item)
        Me.uxErrorListBox.ScrollToItem(item)

    End Sub

    ''' <summary>
    ''' Committing the edit as soon as a checkbox changes raises CellEndEdit at once and makes the
    ''' new Select value visible to the Upload cell's formatting, rather than waiting for the user
    ''' to leave the cell.
    ''' </summary>
    Private Sub uxDocsGridView_ValueChanged(sender As Object, e As EventArgs) Handles uxDocsGridView.ValueChanged
        Try
            If TypeOf Me.uxDocsGridView.ActiveEditor Is RadCheckBoxEditor Then
                Me.uxDocsGridView.EndEdit()
            End If

        Catch ex As Exception
            UpdateMessageLog(False, True, ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Editors are reused between cells, so the popup handler is removed before being added, which
    ''' keeps at most one subscription per editor element.
    ''' </summary>
    Private Sub uxDocsGridView_CellEditorInitialized(sender As Object, e As GridViewCellEventArgs) Handles uxDocsGridView.CellEditorInitialized

        If e.Column.Name = "DocType" Then
            Dim editorElement As RadDropDownListEditorElement = CType(CType(Me.uxDocsGridView.ActiveEditor, RadDropDownListEditor).EditorElement, RadDropDownListEditorElement)
            RemoveHandler editorElement.PopupOpening, AddressOf AdjustWidth_PopupOpened
            AddHandler editorElement.PopupOpening, AddressOf AdjustWidth_PopupOpened
        End If
    End Sub

    ''' <summary>
    ''' Widens the DocType popup to the widest item text plus 20 pixels, so a widest text of 180
    ''' gives a minimum width of 200. It measures the visual items in the list element's first child
    ''' container. Any failure leaves the popup at its default size, because the Catch is empty.
    ''' </summary>
    Private Sub AdjustWidth_PopupOpened(sender As Object, e As EventArgs)
        Try
            Dim editoreElement As RadDropDownListEditorElement = CType(sender, RadDropDownListEditorElement)
            Dim maxWidth As Integer = 0

            Dim p As DefaultListControlStackContainer = CType(editoreElement.ListElement.Children(0), DefaultListControlStackContainer)
            For Each visitem As RadListVisualItem In p.Children
                Dim textDimensions As TextParams = New TextParams
                textDimensions.text = visitem.Text
                If visitem.GetTextSize(textDimensions).Width > maxWidth Then
                    maxWidth = visitem.GetTextSize(textDimensions).ToSize.Width
                End If
            Next

            CType(editoreElement.Popup, Telerik.WinControls.RadControl).MinimumSize = New Size(maxWidth + 20, 20)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Creates a package named after FileNo for the county in fipCode and makes it the selected
    ''' package. Once the service accepts it, a required item "e-Recording - Simplifile" is added
    ''' with a critical date two days ahead. The new SID from xml/object/sid is then stored with the
    ''' client service and appended to sidList with the next letter. The method returns True once
    ''' the package is created, unless a later step throws.
    ''' </summary>
    Private Function CreatePackage() As Boolean
        Dim bSuccess As Boolean = False 'Assume failure
        UpdateMessageLog(False, False, "Creating Package " & FileNo & " ...")
        Try

            Dim cp As XmlDocument = New XmlDocument
            Dim pi As XmlProcessingInstruction = cp.CreateProcessingInstruction("xml", "version=""1.0"" encoding=""UTF-8""")
            cp.AppendChild(pi)

            Dim dataNode As XmlElement = cp.CreateElement("xml")
            cp.AppendChild(dataNode)
            dataNode = dataNode.AppendChild(cp.CreateElement("object"))
            dataNode = dataNode.AppendChild(cp.CreateElement("data"))

            ' A fresh upper-case GUID is sent as the external package id on every call.
            dataNode.AppendChild(cp.CreateElement("external_package_id")).InnerText = Guid.NewGuid.ToString.ToUpper
            dataNode.AppendChild(cp.CreateElement("recipient_id")).InnerText = fipCode
            dataNode.AppendChild(cp.CreateElement("township_id")).InnerText = String.Empty
            dataNode.AppendChild(cp.CreateElement("package_name")).InnerText = FileNo

            Dim sd = New With {.ClientID = clientId, .EmailID = creds.userName, .PostXML = cp.InnerXml}
            Dim strResult As String = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Simplifile/CreatePackage",
                                            Newtonsoft.Json.JsonConvert.SerializeObject(sd))
            Dim response As String = Newtonsoft.Json.JsonConvert.DeserializeObject(Of SimplifileResponse)(strResult).simplifileResponse

            If CheckForError(response) Then
                Return bSuccess
            Else

                UpdateMessageLog(False, False, "Package " & FileNo & " created successfully.")
                bSuccess = True

                Dim critDal As New CritItemsDAL(DataPath, dbEngine)

                Dim entCritItem As ccLink.CRITITEM = critDal.Initialize_Field_Values()

                entCritItem.TYPE = "e-Recording - Simplifile"
                entCritItem.NAMEADDRX = "Simplifile"
                ' ORDERDATE is today's local date as MM/dd/yyyy text, while CRITDATE is two days
                ' after GlobalVariables.EastCoastLocalTime().
                entCritItem.ORDERDATE = Format(Now, "MM/dd/yyyy")
                entCritItem.CRITDATE = GlobalVariables.EastCoastLocalTime().AddDays(2)

                entCritItem.NOTES = "Package created"

                entCritItem.OrderID = ccMasterId

                Dim iRC As Integer = critDal.AddRecord(entCritItem, FileNo.Trim)
                ' AddRecord returns a code in which any non-zero value counts as an error; the
                ' code is shown to the user but does not change the return value.
                If iRC Then
                    MessageBox.Show("Error: " & iRC.ToString & " adding record to required items.")
                End If

                Dim xmlDoc As New XmlDocument
                xmlDoc.LoadXml(response)
                Dim xmlNode2 As XmlNode = xmlDoc.SelectSingleNode("xml/object/sid")
                If xmlNode2 IsNot Nothing Then
                    Dim request As WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath("client/Simplifile/insertSimplifileSIDsForAFile?ccmasterid=" & ccMasterId.ToString & "&clientid=" & clientId.ToString & "&sid=" & xmlNode2.InnerText))
                    request.Method = "GET"
                    request.Timeout = 60000
                    request.ContentType = "application/json"

                    Using reader As New StreamReader(request.GetResponse().GetResponseStream())
                        reader.ReadToEnd()
                    End Using

                    ' The letter comes from the current count. With two entries already present, 2
                    ' + 65 gives 'C', which matches the lettering in GetSimplifileSids.
                    sidList.Add(Convert.ToChar(sidList.Count + 65).ToString & " - " & xmlNode2.InnerText)

                    ' The dropdown is unbound first, so binding the same list object again picks
                    ' up the new entry. With more than one entry, the change handler is detached
                    ' during binding, and the new last entry is then selected, which loads that
                    ' package once.
                    Select Case sidList.Count
                        Case 1
                            Me.uxSidsDropDown.DataSource = Nothing
                            Me.uxSidsDropDown.DataSource = sidList
                        Case Is > 1
                            RemoveHandler Me.uxSidsDropDown.SelectedValueChanged, AddressOf uxSidsDropDown_SelectedValueChanged
                            Me.uxSidsDropDown.DataSource = Nothing
                            Me.uxSidsDropDown.DataSource = sidList
                            AddHandler Me.uxSidsDropDown.SelectedValueChanged, AddressOf uxSidsDropDown_SelectedValueChanged
                            Me.uxSidsDropDown.SelectedIndex = sidList.Count - 1
                    End Select
                End If
            End If
        Catch ex As Exception
            UpdateMessageLog(False, True, ex.Message.ToString)
            bSuccess = False
        End Try
        Return bSuccess
    End Function

    ''' <summary>
    ''' Uploads one file to the selected package and records a recording order for it. The XML body
    ''' holds the identifiers, instrument type, consideration amounts, grantor and grantee parties,
    ''' and the whole file base64-encoded. It is posted through the service, and on success an "In
    ''' Process" recording order is saved through TelteNexClient. The return value is the result of
    ''' that save, so a document the service accepted still counts as failed when the order cannot
    ''' be saved.
    ''' </summary>
    Private Function AddDocument(sDocShortName As String, sDocLongName As String, sDocType As String) As Boolean
        Dim bSuccess As Boolean = False 'Assume failure

        Try
            Dim doc As XmlDocument = New XmlDocument
            Dim pi As XmlProcessingInstruction = doc.CreateProcessingInstruction("xml", "version=""1.0"" encoding=""UTF-8""")
            doc.AppendChild(pi)

            Dim dataNode As XmlElement = doc.CreateElement("xml")
            doc.AppendChild(dataNode)
            dataNode = dataNode.AppendChild(doc.CreateElement("object"))
            dataNode = dataNode.AppendChild(doc.CreateElement("data"))

            Dim xmlNode2 As XmlNode
            xmlNode2 = dataNode.AppendChild(doc.CreateElement("external_document_id"))
            ' external_document_id joins the package SID and the short name, e.g.
            ' "12345-deed.pdf"; the short name may carry a "(n)" suffix chosen in
            ' uxDocsGridView_CommandCellClick.
            Dim id = Me.uxSidsDropDown.Text.Substring(4) & "-" & sDocShortName
            xmlNode2.InnerText = id
            xmlNode2 = Nothing
            xmlNode2 = dataNode.AppendChild(doc.CreateElement("instrument_type"))
            xmlNode2.InnerText = sDocType
            xmlNode2 = Nothing
            xmlNode2 = dataNode.AppendChild(doc.CreateElement("document_name"))
            xmlNode2.InnerText = sDocShortName
            xmlNode2 = Nothing
            xmlNode2 = dataNode.AppendChild(doc.CreateElement("electronically_signed"))
            xmlNode2.InnerText = "false"
            xmlNode2 = Nothing

            xmlNode2 = dataNode.AppendChild(doc.CreateElement("consideration"))
            ' Both consideration elements are written for every document; without a sales price or
            ' loan amount they stay empty.
            If Me.entCcMaster.SALESPRICE.HasValue Then
                xmlNode2.InnerText = Me.entCcMaster.SALESPRICE.Value
            End If
            xmlNode2 = Nothing

            xmlNode2 = dataNode.AppendChild(doc.CreateElement("mortgage_consideration"))
            If Me.entCcMaster.LOANAMOUNT.HasValue Then
                xmlNode2.InnerText = Me.entCcMaster.LOANAMOUNT.Value
            End If
            xmlNode2 = Nothing

            Dim enumPartyType As Integer = 0
            ' MORTGAGE is tested first, so a type containing both words, such as "MORTGAGE DEED",
            ' is treated as a mortgage. Mortgages list the buyers as grantors and the lender as
            ' the only grantee. Deeds list the sellers as grantors and the buyers as grantees. Any
            ' other type sends no parties.
            If sDocType.ToUpper.Contains("MORTGAGE") Then
                enumPartyType = 0
            ElseIf sDocType.ToUpper.Contains("DEED") Then
                enumPartyType = 1
            Else
                enumPartyType = 2
            End If

            Select Case enumPartyType
                Case 0
                    ' Each party gets its own grantors element. A party of type "C" uses the name
                    ' of the corporate record whose CORPORDER equals its BSORDER, flagged as an
                    ' organization. Without such a record, it falls back to its own BSNAME as a
                    ' person.
                    For Each entBsInfo As BSINFO In entBuyers
                        Dim xmlNode5 As XmlNode = dataNode.AppendChild(doc.CreateElement("grantors"))
                        If entBsInfo.BSTYPE <> "C" Then
                            xmlNode2 = Nothing
                            xmlNode2 = xmlNode5.AppendChild(doc.CreateElement("unparsed_name"))
                            xmlNode2.InnerText = entBsInfo.BSNAME
                            xmlNode2 = Nothing
                            xmlNode2 = xmlNode5.AppendChild(doc.CreateElement("organization"))
                            xmlNode2.InnerText = "false"
                        Else
                            Dim entBsCorp As BSCORP = entBuyersCorp.Where(Function(i) i.CORPORDER = entBsInfo.BSORDER).FirstOrDefault()
                            If entBsCorp IsNot Nothing Then
                                xmlNode2 = Nothing
                                xmlNode2 = xmlNode5.AppendChild(doc.CreateElement("unparsed_name"))
                                xmlNode2.InnerText = entBsCorp.CORPNAME
                                xmlNode2 = Nothing
                                xmlNode2 = xmlNode5.AppendChild(doc.CreateElement("organization"))
                                xmlNode2.InnerText = "true"
                            Else
                                xmlNode2 = Nothing
                                xmlNode2 = xmlNode5.AppendChild(doc.CreateElement("unparsed_name"))
                                xmlNode2.InnerText = entBsInfo.BSNAME
                                xmlNode2 = Nothing
                                xmlNode2 = xmlNode5.AppendChild(doc.CreateElement("organization"))
                                xmlNode2.InnerText = "false"
                            End If
                        End If
                    Next

                    ' The lender from the master record is sent as a single organization grantee,
                    ' whatever LENDNAME holds.
                    Dim xmlNode6 As XmlNode = dataNode.AppendChild(doc.CreateElement("grantees"))
                    xmlNode2 = Nothing
                    xmlNode2 = xmlNode6.AppendChild(doc.CreateElement("unparsed_name"))
                    xmlNode2.InnerText = Me.entCcMaster.LENDNAME
                    xmlNode2 = Nothing
                    xmlNode2 = xmlNode6.AppendChild(doc.CreateElement("organization"))
                    xmlNode2.InnerText = "true"

                Case 1
                    ' Same corporate lookup as for mortgages, here against the seller corporate
                    ' records.
                    For Each entBsInfo As BSINFO In entSellers
                        Dim xmlNode5 As XmlNode = dataNode.AppendChild(doc.CreateElement("grantors"))
                        If entBsInfo.BSTYPE <> "C" Then
                            xmlNode2 = Nothing
                            xmlNode2 = xmlNode5.AppendChild(doc.CreateElement("unparsed_name"))
                            xmlNode2.InnerText = entBsInfo.BSNAME
                            xmlNode2 = Nothing
                            xmlNode2 = xmlNode5.AppendChild(doc.CreateElement("organization"))
                            xmlNode2.InnerText = "false"
                        Else
                            Dim entBsCorp As BSCORP = entSellersCorp.Where(Function(i) i.CORPORDER = entBsInfo.BSORDER).FirstOrDefault()
                            If entBsCorp IsNot Nothing Then
                                xmlNode2 = Nothing
                                xmlNode2 = xmlNode5.AppendChild(doc.CreateElement("unparsed_name"))
                                xmlNode2.InnerText = entBsCorp.CORPNAME
                                xmlNode2 = Nothing
                                xmlNode2 = xmlNode5.AppendChild(doc.CreateElement("organization"))
                                xmlNode2.InnerText = "true"
                            Else
                                xmlNode2 = Nothing
                                xmlNode2 = xmlNode5.AppendChild(doc.CreateElement("unparsed_name"))
                                xmlNode2.InnerText = entBsInfo.BSNAME
                                xmlNode2 = Nothing
                                xmlNode2 = xmlNode5.AppendChild(doc.CreateElement("organization"))
                                xmlNode2.InnerText = "false"
                            End If
                        End If
                    Next

                    ' Buyers become the grantees of a deed, using the buyer corporate records for
                    ' entries of type "C".
                    For Each entBsInfo As BSINFO In entBuyers
                        Dim xmlNode7 As XmlNode = dataNode.AppendChild(doc.CreateElement("grantees"))
                        If entBsInfo.BSTYPE <> "C" Then
                            xmlNode2 = Nothing
                            xmlNode2 = xmlNode7.AppendChild(doc.CreateElement("unparsed_name"))
                            xmlNode2.InnerText = entBsInfo.BSNAME
                            xmlNode2 = Nothing
                            xmlNode2 = xmlNode7.AppendChild(doc.CreateElement("organization"))
                            xmlNode2.InnerText = "false"
                        Else
                            Dim entBsCorp As BSCORP = entBuyersCorp.Where(Function(i) i.CORPORDER = entBsInfo.BSORDER).FirstOrDefault()
                            If entBsCorp IsNot Nothing Then
                                xmlNode2 = Nothing
                                xmlNode2 = xmlNode7.AppendChild(doc.CreateElement("unparsed_name"))
                                xmlNode2.InnerText = entBsCorp.CORPNAME
                                xmlNode2 = Nothing
                                xmlNode2 = xmlNode7.AppendChild(doc.CreateElement("organization"))
                                xmlNode2.InnerText = "true"
                            Else
                                xmlNode2 = Nothing
                                xmlNode2 = xmlNode7.AppendChild(doc.CreateElement("unparsed_name"))
                                xmlNode2.InnerText = entBsInfo.BSNAME
                                xmlNode2 = Nothing
                                xmlNode2 = xmlNode7.AppendChild(doc.CreateElement("organization"))
                                xmlNode2.InnerText = "false"
                            End If
                        End If
                    Next
            End Select

            Dim xmlNode3 As XmlNode = dataNode.AppendChild(doc.CreateElement("pages"))

            Dim img As Byte()
            ' The whole file is read into memory and base64-encoded into one pages node. This
            ' makes the request about a third larger than the file, so a 3 MB scan becomes about 4
            ' MB of text.
            img = System.IO.File.ReadAllBytes(sDocLongName)
            xmlNode3.InnerText = Convert.ToBase64String(img)

            'Upload Document
            Dim ad = New With {.ClientID = clientId, .EmailID = creds.userName, .SidsCode = Me.uxSidsDropDown.Text.Substring(4), .PostXML = doc.InnerXml}
            Dim strResult As String = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Simplifile/AddDocument",
                                            Newtonsoft.Json.JsonConvert.SerializeObject(ad))
            Dim response As String = Newtonsoft.Json.JsonConvert.DeserializeObject(Of SimplifileResponse)(strResult).simplifileResponse

            If CheckForError(response) Then
                Return bSuccess
            Else

                ' The URL stored with the recording order is assembled from the stored URI, the
                ' package SID, the encoded user name and the password; it is only saved here, not
                ' requested.
                Dim url As String = simplifileCredentials.URI & "packages/" & Me.uxSidsDropDown.Text.Substring(4) & "/documents" & "?key=" & "YOUR_API_KEY" & "&error_200=true&api_login_username=" & userEncoded &
                            "&api_login_password=" & HttpUtility.UrlEncode(passwordEncoded) & "&Accept=text/xml&content-type=text/xml" & "&action=PUT"

                Dim xmlDoc As New XmlDocument
                xmlDoc.LoadXml(response)

                UpdateMessageLog(False, False, sDocShortName & " successfully uploaded.")
                Using ccDalClient As New TelteNexClient
                    ' The recording order stores the file number, package SID, document name and
                    ' type, the reply's text content, that URL and the full request XML.
                    bSuccess = ccDalClient.SaveRecordingOrderForACCMasterID(Me.FileNo, clientId, ccMasterId, Me.uxSidsDropDown.Text.Substring(4), "In Process", creds.userName, sDocShortName, "Simplifile", sDocType, String.Empty, String.Empty, xmlDoc.InnerText, url, doc.InnerXml)
                End Using

                If Not bSuccess Then
                    UpdateMessageLog(False, True, sDocShortName & " recording order could not be saved.")
                End If

            End If

        Catch ex As Exception
            UpdateMessageLog(False, True, ex.Message.ToString)
            bSuccess = False
        End Try
        Me.uxDocsGridView.TableElement.Update(Telerik.WinControls.UI.GridUINotifyAction.StateChanged)

        Return bSuccess
    End Function

    ''' <summary>
    ''' Removes one document from the selected package by its sid. It then reloads the package with
    ''' GetPackageDetails whether or not the delete worked, so packageDocs is refreshed before the
    ''' caller compares names against it again. The message log is cleared first.
    ''' </summary>
    Private Function DeleteDocument(doc As PackageDocuments) As Boolean
        Dim bSuccess As Boolean = False 'Assume failure
        UpdateMessageLog(True, False, "Deleting " & doc.name)
        Try

            Dim dd = New With {.ClientID = clientId, .EmailID = creds.userName, .SidsCode = Me.uxSidsDropDown.Text.Substring(4), .DocSidID = doc.sid}
            Dim strResult As String = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Simplifile/DeleteDocument",
                                            Newtonsoft.Json.JsonConvert.SerializeObject(dd))
            Dim response As String = Newtonsoft.Json.JsonConvert.DeserializeObject(Of SimplifileResponse)(strResult).simplifileResponse

            If CheckForError(response) Then
                Return False
            Else
                UpdateMessageLog(False, False, doc.name & " successfully deleted.")
                bSuccess = True
            End If

        Catch ex As Exception
            UpdateMessageLog(False, True, ex.Message.ToString)
            bSuccess = False
        End Try

        GetPackageDetails()

        Return bSuccess
    End Function

    ''' <summary>
    ''' Opens the Simplifile web site in the default browser, signed in with a token from
    ''' GetAuthenticationToken. The site root is the API URI with "api/" removed. With bPackageInfo
    ''' and a selected package it opens that package; otherwise it opens the main menu. Nothing
    ''' opens when no token comes back.
    ''' </summary>
    Private Sub LoginToSimplifile(bPackageInfo As Boolean)
        Try
            UpdateMessageLog(True, False, String.Empty)
            Dim authToken As String = String.Empty
            authToken = GetAuthenticationToken()
            If authToken <> String.Empty Then
                Dim url As String = String.Empty
                If bPackageInfo Then
                    If Me.uxSidsDropDown.Text = String.Empty Then
                        url = Me.simplifileCredentials.URI.Replace("api/", String.Empty) & "Authenticate.action?e=" & authToken & "&r=MAIN_MENU"
                    Else
                        url = Me.simplifileCredentials.URI.Replace("api/", String.Empty) & "Authenticate.action?e=" & authToken & "&r=PACKAGE&id=" & Me.uxSidsDropDown.Text.Substring(4)
                    End If
                Else
                    url = Me.simplifileCredentials.URI.Replace("api/", String.Empty) & "Authenticate.action?e=" & authToken & "&r=MAIN_MENU"
                End If
                UpdateMessageLog(False, False, "Attempting login ...")
                System.Diagnostics.Process.Start(url)
            End If
        Catch ex As Exception
            UpdateMessageLog(False, True, ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the text of xml/AuthenticationResponse/Token. On an error reply, a missing token or
    ''' an exception it returns an empty string, which LoginToSimplifile treats as failure.
    ''' </summary>
    Private Function GetAuthenticationToken() As String
        Dim token As String = String.Empty
        Try
            Dim gt = New With {.ClientID = clientId, .EmailID = creds.userName}
            Dim strResult As String = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Simplifile/GetAuthenticationToken",
                                            Newtonsoft.Json.JsonConvert.SerializeObject(gt))
            Dim response As String = Newtonsoft.Json.JsonConvert.DeserializeObject(Of SimplifileResponse)(strResult).simplifileResponse

            If CheckForError(response) Then
                Return String.Empty
            Else
                Dim xml As New XmlDocument
                xml.LoadXml(response)
                Dim xmlResponse As XmlNode = xml.SelectSingleNode("xml/AuthenticationResponse/Token")
                If xmlResponse IsNot Nothing Then
                    UpdateMessageLog(False, False, "Authentication Token Successfully Received.")
                    token = xmlResponse.InnerText
                Else
                    UpdateMessageLog(False, True, "Failed to receive Authentication Token.")
                    Return String.Empty
                End If
            End If
        Catch ex As Exception
            UpdateMessageLog(False, True, ex.Message.ToString)
            token = String.Empty
        End Try
        Return token
    End Function

    ''' <summary>
    ''' The View and Delete buttons act on the PackageDocuments bound to the clicked row; Delete
    ''' runs without asking for confirmation.
    ''' </summary>
    Private Sub uxPackageDocsGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxPackageDocsGridView.CommandCellClick
        Try
            Select Case e.Column.Name
                Case "View"
                    Dim doc As PackageDocuments = e.Row.DataBoundItem
                    RetrieveDocument(doc)
                Case "Delete"
                    Dim doc As PackageDocuments = e.Row.DataBoundItem
                    DeleteDocument(doc)
            End Select
        Catch ex As Exception
            UpdateMessageLog(False, True, ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Downloads one package document from the service and opens it with the program associated
    ''' with its extension. The reply is base64 text, which is decoded into the file bytes. Cloud
    ''' files are saved into the Downloads subfolder and local ones directly into the file's archive
    ''' folder, and the folder is created when absent. The method returns True only when the file
    ''' was written and opened.
    ''' </summary>
    Private Function RetrieveDocument(doc As PackageDocuments) As Boolean
        Dim bRC As Boolean = False
        Try

            Dim fName As String = System.IO.Path.GetFileNameWithoutExtension(doc.name) & ".tif"

            ' The document name keeps its own extension, and every character not allowed in file
            ' names becomes "-", so "a/b.tif" is saved as "a-b.tif".
            fName = doc.name 'Use the full name to handle multi-page documents
            fName = String.Join("-", fName.Split(System.IO.Path.GetInvalidFileNameChars()))

            UpdateMessageLog(True, False, "Retrieving " & fName)

            Dim rd = New With {.ClientID = clientId, .EmailID = creds.userName, .DocSidID = doc.sid}
            Dim strResult As String = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Simplifile/RetrieveDocument",
                                            Newtonsoft.Json.JsonConvert.SerializeObject(rd))
            Dim fileBytes As Byte() = Convert.FromBase64String(Newtonsoft.Json.JsonConvert.DeserializeObject(Of SimplifileResponse)(strResult).simplifileResponse)

            Dim docFolderName As String = HelperFunctions.ValidFileName(FileNo)

            If DocsInCloud Then
                ' After creating the folder the code checks for it again; if it still does not
                ' exist, an error is logged instead of writing the file.
                If Not System.IO.Directory.Exists(DataPath & "ARCHIVE DOCUMENTS\" & docFolderName & "\Downloads") Then
                    System.IO.Directory.CreateDirectory(DataPath & "ARCHIVE DOCUMENTS\" & docFolderName & "\Downloads")
                    If Not System.IO.Directory.Exists(DataPath & "ARCHIVE DOCUMENTS\" & docFolderName & "\Downloads") Then
                        UpdateMessageLog(False, True, "Could not create download folder. (" & DataPath & "ARCHIVE DOCUMENTS\" & docFolderName & "\Downloads" & ")")
                    Else
                        System.IO.File.WriteAllBytes(DataPath & "ARCHIVE DOCUMENTS\" & docFolderName & "\Downloads\" & fName, fileBytes)
                        UpdateMessageLog(False, False, fName & " successfully retrieved.")

                        System.Diagnostics.Process.Start(DataPath & "ARCHIVE DOCUMENTS\" & docFolderName & "\Downloads\" & fName)
                        bRC = True 'Set success.
                    End If
                Else
                    System.IO.File.WriteAllBytes(DataPath & "ARCHIVE DOCUMENTS\" & docFolderName & "\Downloads\" & fName, fileBytes)
                    UpdateMessageLog(False, False, fName & " successfully retrieved.")

                    System.Diagnostics.Process.Start(DataPath & "ARCHIVE DOCUMENTS\" & docFolderName & "\Downloads\" & fName)
                    bRC = True 'Set success.
                End If
            Else
                If Not System.IO.Directory.Exists(DataPath & "ARCHIVE DOCUMENTS\" & docFolderName) Then
                    System.IO.Directory.CreateDirectory(DataPath & "ARCHIVE DOCUMENTS\" & docFolderName)
                    If Not System.IO.Directory.Exists(DataPath & "ARCHIVE DOCUMENTS\" & docFolderName) Then
                        UpdateMessageLog(False, True, "Could not create folder. (" & DataPath & "ARCHIVE DOCUMENTS\" & docFolderName & ")")
                    Else
                        System.IO.File.WriteAllBytes(DataPath & "ARCHIVE DOCUMENTS\" & docFolderName & "\" & fName, fileBytes)
                        UpdateMessageLog(False, False, fName & " successfully retrieved.")

                        System.Diagnostics.Process.Start(DataPath & "ARCHIVE DOCUMENTS\" & docFolderName & "\" & fName)
                        bRC = True 'Set success.
                    End If
                Else
                    System.IO.File.WriteAllBytes(DataPath & "ARCHIVE DOCUMENTS\" & docFolderName & "\" & fName, fileBytes)
                    UpdateMessageLog(False, False, fName & " successfully retrieved.")

                    System.Diagnostics.Process.Start(DataPath & "ARCHIVE DOCUMENTS\" & docFolderName & "\" & fName)
                    bRC = True 'Set success.
                End If
            End If

        Catch ex As Exception
            UpdateMessageLog(False, True, ex.Message.ToString)
        End Try
        Return bRC
    End Function

    ''' <summary>
    ''' Enables the row's buttons according to document status and gives the name column a file-type
    ''' icon. View is disabled only for removed documents. Delete is enabled only for prepare,
    ''' draft, ready and rejected, the same statuses GetPackageDetails treats as editable for the
    ''' whole package.
    ''' </summary>
    Private Sub uxPackageDocsGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxPackageDocsGridView.CellFormatting
        Try

            Select Case e.Column.Name.ToLower
                Case "view"
                    Dim docStatus As String = e.Row.Cells.Item("docStatus").Value.ToString.ToLower
                    If docStatus = "removed" Then
                        e.CellElement.Enabled = False
                    Else
                        e.CellElement.Enabled = True
                    End If
                Case "delete"
                    Dim docStatus As String = e.Row.Cells.Item("docStatus").Value.ToString.ToLower
                    Select Case docStatus
                        Case "prepare", "draft", "ready", "rejected"
                            e.CellElement.Enabled = True
                        Case Else
                            e.CellElement.Enabled = False
                    End Select
            End Select


            ' Icons are cached in ImageList1 by extension, so each type is looked up only once. A
            ' name with no extension gives "" from GetExtension and is keyed as ".". Cell elements
            ' are reused for other columns, so those columns reset the image settings this branch
            ' sets locally.
            If e.Column.Name.ToLower = "docname" Then
                Dim extension As String = IO.Path.GetExtension(e.CellElement.Text)
                If extension.IndexOf(".") = -1 Then
                    extension = "." & extension
                End If
                If Not ImageList1.Images.ContainsKey(extension) Then
                    ImageList1.Images.Add(extension, IconClass.GetSmallIconFromExtension(extension).ToBitmap)
                End If
                CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).Image = Me.ImageList1.Images.Item(extension)
                CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).ImageAlignment = ContentAlignment.MiddleLeft
                CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).TextImageRelation = Windows.Forms.TextImageRelation.ImageBeforeText
            Else
                CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).ResetValue(LightVisualElement.ImageProperty, Telerik.WinControls.ValueResetFlags.Local)
                CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).ResetValue(LightVisualElement.ImageAlignmentProperty, Telerik.WinControls.ValueResetFlags.Local)
                CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).ResetValue(LightVisualElement.TextImageRelationProperty, Telerik.WinControls.ValueResetFlags.Local)
            End If

            If e.CellElement.GetType Is GetType(GridCommandCellElement) Then
                Dim castedEl As GridCommandCellElement = TryCast(e.CellElement, GridCommandCellElement)
                If castedEl IsNot Nothing Then
                    'Hide the button chrome when an image is shown
                    If CType(e.CellElement.Children(0), RadButtonElement).Image IsNot Nothing Then
                        castedEl.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                        castedEl.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    End If
                End If
            End If

        Catch ex As Exception
            UpdateMessageLog(False, True, ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Locks rows for documents already in the package. Opened, set in RowFormatting, makes every
    ''' cell of such a row read-only and disables its Select checkbox and Upload button. For other
    ''' rows, Upload is enabled only while Select is checked.
    ''' </summary>
    Private Sub uxDocsGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxDocsGridView.CellFormatting
        Try
            Dim doc As Models.Simplifile.Documents = TryCast(e.Row.DataBoundItem, Models.Simplifile.Documents)
            Me.uxDocsGridView.Rows(e.RowIndex).Cells(e.ColumnIndex).ReadOnly = doc.Opened

            Select Case e.Column.Name.ToLower
                Case "select"
                    e.CellElement.Enabled = Not doc.Opened
                Case "docname"
                    Dim extension As String = IO.Path.GetExtension(e.CellElement.Text)
                    If extension.IndexOf(".") = -1 Then
                        extension = "." & extension
                    End If
                    If Not ImageList1.Images.ContainsKey(extension) Then
                        ImageList1.Images.Add(extension, IconClass.GetSmallIconFromExtension(extension).ToBitmap)
                    End If
                    CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).Image = Me.ImageList1.Images.Item(extension)
                    CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).ImageAlignment = ContentAlignment.MiddleLeft
                    CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).TextImageRelation = Windows.Forms.TextImageRelation.ImageBeforeText
                Case "upload"
                    e.CellElement.Enabled = Me.uxDocsGridView.Rows(e.RowIndex).Cells.Item("Select").Value
                    If doc.Opened Then
                        e.CellElement.Enabled = False
                    End If
            End Select

            If e.CellElement.GetType Is GetType(GridCommandCellElement) Then
                Dim castedEl As GridCommandCellElement = TryCast(e.CellElement, GridCommandCellElement)
                If castedEl IsNot Nothing Then
                    'Hide the button chrome when an image is shown
                    If CType(e.CellElement.Children(0), RadButtonElement).Image IsNot Nothing Then
                        castedEl.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                        castedEl.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    End If
                End If
            End If
        Catch ex As Exception
            UpdateMessageLog(False, True, ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Marks local documents whose name matches a package document, ignoring case, as already
    ''' uploaded: blue bold text, the package's instrument type in column 2, Select checked and
    ''' Opened set. Unmatched rows get Opened cleared and their colour and font reset, since row
    ''' elements are reused. With an empty packageDocs nothing changes, and rows keep whatever
    ''' Opened value they had.
    ''' </summary>
    Private Sub uxDocsGridView_RowFormatting(sender As Object, e As RowFormattingEventArgs) Handles uxDocsGridView.RowFormatting
        If packageDocs.Count > 0 Then
            'Get the selected document
            Dim docs As IEnumerable(Of PackageDocuments) = (From d In packageDocs Where d.name.ToLower = e.RowElement.RowInfo.Cells(1).Value.ToString.ToLower).Select(Function(d) d)

            If docs IsNot Nothing Then
                ' SingleOrDefault expects at most one package document per name and returns
                ' Nothing when there is none.
                Dim doc As PackageDocuments = docs.SingleOrDefault

                If doc IsNot Nothing Then
                    e.RowElement.ForeColor = Color.Blue
                    If boldRowFont Is Nothing Then
                        boldRowFont = New Font(Me.uxDocsGridView.Font, FontStyle.Bold)
                    End If
                    Dim currentCellStyleInfo As Font = boldRowFont
                    e.RowElement.Font = currentCellStyleInfo
                    e.RowElement.Data.Cells(2).Value = doc.instrumentType
                    TryCast(e.RowElement.RowInfo.DataBoundItem, Models.Simplifile.Documents).Opened = True
                    e.RowElement.RowInfo.Cells(0).Value = True
                Else
                    TryCast(e.RowElement.RowInfo.DataBoundItem, Models.Simplifile.Documents).Opened = False
                    e.RowElement.ResetValue(LightVisualElement.ForeColorProperty, Telerik.WinControls.ValueResetFlags.Local)
                    e.RowElement.ResetValue(LightVisualElement.FontProperty, Telerik.WinControls.ValueResetFlags.Local)
                End If
            End If
        End If
    End Sub

    Private Sub SimplifileForm_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Me.Cursor = Cursors.Default
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The shared bold font belongs to the form and is disposed only here.
    ''' </summary>
    Private Sub SimplifileForm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If boldRowFont IsNot Nothing Then
            boldRowFont.Dispose()
            boldRowFont = Nothing
        End If
    End Sub

    Private Sub uxDeletePackage_Click(sender As Object, e As EventArgs) Handles uxDeletePackage.Click
        Dim result = MessageBox.Show("Delete Package?", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = DialogResult.Yes Then
            DeletePackage()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected package on the service and, on success, the local Simplifile fallback
    ''' file, so GetSimplifileSids cannot bring that SID back from it. The dropdown is then unbound,
    ''' and InitializeScreen reloads the SIDs and reruns every check, whether or not the delete
    ''' succeeded.
    ''' </summary>
    Private Function DeletePackage() As Boolean
        Dim bSuccess As Boolean = False 'Assume failure
        UpdateMessageLog(True, False, "Deleting Package " & Me.uxSidsDropDown.Text.Substring(4))
        Try

            Dim d = New With {.ClientID = clientId, .EmailID = creds.userName, .SidsCode = Me.uxSidsDropDown.Text.Substring(4)}
            Dim strResult As String = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Simplifile/DeletePackage",
                                            Newtonsoft.Json.JsonConvert.SerializeObject(d))
            Dim response As String = Newtonsoft.Json.JsonConvert.DeserializeObject(Of SimplifileResponse)(strResult).simplifileResponse

            If CheckForError(response) Then
                Return False
            Else
                UpdateMessageLog(False, False, "Package successfully deleted.")
                bSuccess = True

                'Delete Simplifile file
                Dim docFolderName As String = HelperFunctions.ValidFileName(FileNo)

                If System.IO.File.Exists(DataPath & "ARCHIVE DOCUMENTS\" & docFolderName & "\Simplifile") Then
                    System.IO.File.Delete(DataPath & "ARCHIVE DOCUMENTS\" & docFolderName & "\Simplifile")
                End If
            End If

        Catch ex As Exception
            UpdateMessageLog(False, True, ex.Message.ToString)
            bSuccess = False
        End Try

        Me.uxSidsDropDown.DataSource = Nothing
        InitializeScreen()

        Return bSuccess
    End Function

    ''' <summary>
    ''' When packages exist, loading one here is the only path that enables the document groups; a
    ''' failed load or an empty selection disables them all. Delete is not enabled here, because
    ''' GetPackageDetails enables it only for an editable status.
    ''' </summary>
    Private Sub uxSidsDropDown_SelectedValueChanged(sender As Object, e As EventArgs) Handles uxSidsDropDown.SelectedValueChanged
        Me.uxErrorListBox.Items.Clear()
        If Me.uxSidsDropDown.SelectedItem IsNot Nothing Then
            If GetPackageDetails() Then
                Me.uxDocGroup.Enabled = True
                Me.uxUploadedGroup.Enabled = True
                Me.uxAddPackage.Enabled = True
                Me.uxViewPackage.Enabled = True
            Else
                Me.uxDocGroup.Enabled = False
                Me.uxUploadedGroup.Enabled = False
                Me.uxAddPackage.Enabled = False
                Me.uxDeletePackage.Enabled = False
                Me.uxViewPackage.Enabled = False
            End If
        Else
            Me.uxDocGroup.Enabled = False
            Me.uxUploadedGroup.Enabled = False
            Me.uxAddPackage.Enabled = False
            Me.uxDeletePackage.Enabled = False
            Me.uxViewPackage.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Checking a row's Select box (column 0) opens the DocType editor (column 2) and its popup
    ''' straight away, so that a type is chosen for each picked document; rows already in the
    ''' package are skipped.
    ''' </summary>
    Private Sub uxDocsGridView_CellEndEdit(sender As Object, e As GridViewCellEventArgs) Handles uxDocsGridView.CellEndEdit
        If e.ColumnIndex = 0 AndAlso e.Row.Cells(0).Value = True Then
            Dim doc As Models.Simplifile.Documents = TryCast(e.Row.DataBoundItem, Models.Simplifile.Documents)
            If doc.Opened Then
                Exit Sub
            End If
            e.Row.Cells(2).BeginEdit()
            CType(CType(Me.uxDocsGridView.ActiveEditor, RadDropDownListEditor).EditorElement, RadDropDownListEditorElement).ShowPopup()
        End If

    End Sub

    ''' <summary>
    ''' Uploads every checked, editable row of uxDocsGridView to the selected package. It first
    ''' refuses the whole batch if any checked row lacks a type, and it creates a package when none
    ''' is selected. Each row then goes through name-clash handling, a cloud download when needed,
    ''' and AddDocument. Afterwards it reports counts, reloads the package, and clears the grid and
    ''' myDocs so the next batch starts empty.
    ''' </summary>
    Private Sub uxDocsGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxDocsGridView.CommandCellClick
        Me.UpdateMessageLog(True, False, String.Empty)

        Try
            'First verify that we have a document type for all selected.
            For index = 0 To Me.uxDocsGridView.Rows.Count - 1
                ' A type cell that was never set holds Nothing, which VB compares as equal to an
                ' empty string, so such a row also fails this check.
                If Me.uxDocsGridView.Rows(index).Cells(0).Value = True AndAlso Me.uxDocsGridView.Rows(index).Cells(2).Value = String.Empty Then
                    Me.UpdateMessageLog(False, True, "All documents must have a type selected.")
                    MessageBox.Show("All documents must have a type selected.", "Instrument Type Missing", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            Next

            ' If CreatePackage fails, or leaves no entry selected, the upload stops here with
            ' nothing attempted.
            If Me.uxSidsDropDown.SelectedItem Is Nothing Then
                CreatePackage()
                If Me.uxSidsDropDown.SelectedItem Is Nothing Then
                    Return
                End If
            End If

            Dim docCounter As Integer = 0

            Dim attemptedCount As Integer = 0
            Dim uploadedCount As Integer = 0
            For index = 0 To Me.uxDocsGridView.Rows.Count - 1
                docCounter = 0
                ' Rows whose Select cell is read-only are the ones RowFormatting found already in
                ' the package, so they are not uploaded again from here.
                If Me.uxDocsGridView.Rows(index).Cells(0).Value = True AndAlso Me.uxDocsGridView.Rows(index).Cells(0).ReadOnly = False Then
                    'Check to see if a document with the same name has already been uploaded.

                    Dim sDocShortName As String = CStr(Me.uxDocsGridView.Rows(index).Cells(1).Value)

                    Dim packages As IEnumerable(Of PackageDocuments) = (From d In packageDocs Where d.name = sDocShortName).Select(Function(d) d)
                    Dim packageDoc As PackageDocuments = packages.SingleOrDefault
                    If packageDoc IsNot Nothing Then
                        ' Yes deletes the existing copy first and skips the row if that delete
                        ' fails. No keeps the existing copy and numbers the new name until it is
                        ' free, so with deed.pdf and deed(1).pdf present the upload is named
                        ' deed(2).pdf. Cancel skips the row. DeleteDocument reloads packageDocs,
                        ' so later rows are compared against the refreshed list.
                        Select Case MessageBox.Show("A document with the same name has already been uploaded. Do you want to replace the document?", Me.Text, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                            Case DialogResult.Yes
                                'Try to delete the document.
                                If DeleteDocument(packageDoc) Then
                                Else
                                    Continue For
                                End If
                            Case DialogResult.No
                                Do
                                    docCounter = docCounter + 1
                                    sDocShortName = System.IO.Path.GetFileNameWithoutExtension(CStr(Me.uxDocsGridView.Rows(index).Cells(1).Value)) & "(" & docCounter.ToString & ")" & System.IO.Path.GetExtension(CStr(Me.uxDocsGridView.Rows(index).Cells(1).Value))
                                    packages = (From d In packageDocs Where d.name = sDocShortName).Select(Function(d) d)
                                    packageDoc = packages.SingleOrDefault
                                Loop Until packageDoc Is Nothing
                            Case Else
                                Continue For

                        End Select
                    End If
                    Me.UpdateMessageLog(False, False, "Uploading " & sDocShortName)
                    Dim docFolderName As String = HelperFunctions.ValidFileName(FileNo)

                    If DocsInCloud Then
                        Dim ddata As New ccData
                        If ddata IsNot Nothing Then
                            Dim doc As Models.Simplifile.Documents = TryCast(Me.uxDocsGridView.Rows(index).DataBoundItem, Models.Simplifile.Documents)
                            If doc IsNot Nothing Then
                                ' The cloud copy is downloaded by its cloud Id into the Downloads
                                ' subfolder, from which AddDocument reads it below.
                                ddata.DownloadDocumentFromCloud(Me.ClientNo, Me.FileNo, doc.Id, DataPath & "ARCHIVE DOCUMENTS\" & docFolderName & "\Downloads\", DataPath)
                            Else
                                Me.UpdateMessageLog(False, True, "Could not download " & doc.Name)
                            End If
                        End If
                    End If
                    attemptedCount += 1
                    If DocsInCloud Then
                        ' Column 2 supplies the instrument type, which also decides which parties
                        ' AddDocument sends.
                        If AddDocument(sDocShortName, DataPath & "ARCHIVE DOCUMENTS\" & docFolderName & "\Downloads\" & sDocShortName, Me.uxDocsGridView.Rows(index).Cells(2).Value) Then
                            uploadedCount += 1
                        End If
                    Else
                        If AddDocument(sDocShortName, DataPath & "ARCHIVE DOCUMENTS\" & docFolderName & "\" & sDocShortName, Me.uxDocsGridView.Rows(index).Cells(2).Value) Then
                            uploadedCount += 1
                        End If
                    End If

                End If
            Next

            ' Case 0 is tested before attemptedCount, so when nothing was attempted the log reads
            ' "0 document(s) failed to upload."; any other outcome reports how many of the
            ' attempted files succeeded.
            Select Case uploadedCount
                Case 0 'All failed to upload.
                    Me.UpdateMessageLog(False, True, attemptedCount.ToString & " document(s) failed to upload.")
                    Me.UpdateMessageLog(False, True, "Reloading package details ...")
                Case attemptedCount 'All uploaded successfully.
                    Me.UpdateMessageLog(False, False, attemptedCount.ToString & " document(s) successfully uploaded.")
                    Me.UpdateMessageLog(False, False, "Reloading package details ...")
                Case Else
                    Me.UpdateMessageLog(False, True, "Some documents failed to upload.")
                    Me.UpdateMessageLog(False, True, uploadedCount.ToString & " of " & attemptedCount.ToString & " documents were successfully uploaded.")
                    Me.UpdateMessageLog(False, True, "Reloading package details ...")
            End Select

            GetPackageDetails()
            Me.uxDocsGridView.DataSource = Nothing
            Me.myDocs = New List(Of Models.Simplifile.Documents)

        Catch ex As Exception
            UpdateMessageLog(False, True, ex.Message.ToString)
        End Try
        Me.uxDocsGridView.TableElement.Update(Telerik.WinControls.UI.GridUINotifyAction.StateChanged)
    End Sub

    ''' <summary>
    ''' Returns True when the reply holds an error, logging each message it finds. An error is any
    ''' child of the root xml element whose name contains "error" and that has a message child; such
    ''' a child without a message is not counted. A reply that is not XML, or whose root is not
    ''' named xml, throws inside the Try and is reported as an error with the exception text.
    ''' </summary>
    Private Function CheckForError(response As String) As Boolean
        Dim errorMsg As String = String.Empty
        Try
            Dim xmlDoc As New XmlDocument
            xmlDoc.LoadXml(response)

            Dim childNodes As XmlNodeList = xmlDoc.SelectSingleNode("xml").ChildNodes
            If childNodes IsNot Nothing Then
                For Each innerNode As XmlNode In childNodes
                    If innerNode.Name.Contains("error") Then
                        Dim node As XmlNode = innerNode.SelectSingleNode("message")
                        If node IsNot Nothing Then
                            UpdateMessageLog(False, True, node.InnerText)
                            errorMsg = errorMsg & node.InnerText
                        End If
                    End If
                Next
            Else
                UpdateMessageLog(False, True, "Invalid Response Received")
                errorMsg = errorMsg & "Invalid Response Received"
            End If
        Catch ex As Exception
            UpdateMessageLog(False, True, ex.Message)
            errorMsg = errorMsg & ex.Message
        End Try
        If errorMsg = String.Empty Then
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub uxViewPackage_Click(sender As Object, e As EventArgs) Handles uxViewPackage.Click
        LoginToSimplifile(True)
    End Sub

    ''' <summary>
    ''' Creating a package from this button follows the same path as an upload started with no
    ''' package selected.
    ''' </summary>
    Private Sub uxAddPackage_Click(sender As Object, e As EventArgs) Handles uxAddPackage.Click
        CreatePackage()
    End Sub

    ''' <summary>
    ''' Every dropdown item is drawn in the dropdown's own font.
    ''' </summary>
    Private Sub uxSidsDropDown_VisualListItemFormatting(sender As Object, args As VisualItemFormattingEventArgs) Handles uxSidsDropDown.VisualListItemFormatting
        args.VisualItem.Font = Me.uxSidsDropDown.Font
    End Sub

    ''' <summary>
    ''' Lets the user edit the stored credentials in SimplifileConfigurationForm, then splits the
    ''' API key again, rebuilds the screen and restores the previously selected position. The
    ''' position is restored by index, so the same package comes back only if the reloaded SID list
    ''' keeps its order.
    ''' </summary>
    Private Sub btnCredentials_Click(sender As Object, e As EventArgs) Handles btnCredentials.Click
        Dim selIndex As Integer = Me.uxSidsDropDown.SelectedIndex

        Using frmsc = New SimplifileConfigurationForm
            frmsc.clientId = clientId
            frmsc.creds = creds
            frmsc.credsCollab = Me.credsCollab
            frmsc.ShowDialog()
            Me.credsCollab = frmsc.credsCollab
        End Using
        Me.passwordEncoded = simplifileCredentials.password

        'Get Simplifile Credentials
        Dim sCreds = credsCollab.Credential.APIKey.Split("~")
        simplifileCredentials.userName = credsCollab.Credential.CollabUserName
        simplifileCredentials.password = credsCollab.Credential.CollabPassword
        If sCreds IsNot Nothing AndAlso sCreds.Count = 2 Then
            simplifileCredentials.URI = sCreds(0)
            simplifileCredentials.organizationID = sCreds(1)
        End If

        Me.uxSidsDropDown.DataSource = Nothing
        InitializeScreen()

        If selIndex <> -1 Then
            Me.uxSidsDropDown.SelectedIndex = selIndex
        End If
    End Sub

    Private Sub uxPackageGroupBox_Click(sender As Object, e As EventArgs) Handles uxPackageGroupBox.Click

    End Sub

    ''' <summary>
    ''' The logo always opens the Simplifile main menu, whatever package is selected.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        LoginToSimplifile(False)
    End Sub

    Private Sub PictureBox1_MouseEnter(sender As Object, e As EventArgs) Handles PictureBox1.MouseEnter
        Me.PictureBox1.Cursor = Cursors.Hand
    End Sub

    ''' <summary>
    ''' Left empty; package loading is driven by SelectedValueChanged instead.
    ''' </summary>
    Private Sub uxSidsDropDown_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxSidsDropDown.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Moves the selected document one place up by swapping it with its neighbour in the bound list
    ''' and rebinding. Rebinding rebuilds the rows, so the moved row's Select and DocType values are
    ''' read first and written back at its new position; the neighbour's values are not carried
    ''' over. Nothing happens when no row or the first row is selected, and errors are swallowed.
    ''' </summary>
    Private Sub cmdUp_Click(sender As Object, e As EventArgs) Handles cmdUp.Click
        'Check for existence of a selected document
        If Me.uxDocsGridView.SelectedRows.Count = 0 Then
            Exit Sub
        End If

        If Me.uxDocsGridView.SelectedRows(0).Index = 0 Then
            Exit Sub
        End If

        Dim sel As Boolean = Me.uxDocsGridView.SelectedRows(0).Cells(0).Value
        Dim docType As String = Me.uxDocsGridView.SelectedRows(0).Cells("DocType").Value

        ' After uxSelectDocs_Click the grid's DataSource is myDocs, so the swap reorders myDocs
        ' itself and with it the upload order.
        Dim d As List(Of Models.Simplifile.Documents) = CType(Me.uxDocsGridView.DataSource, List(Of Models.Simplifile.Documents))
        Try
            Dim index As Integer = Me.uxDocsGridView.SelectedRows(0).Index
            Dim docToMoveDown As Models.Simplifile.Documents = d(index)
            Dim docToMoveUp As Models.Simplifile.Documents = d(index - 1)
            d(index) = docToMoveUp
            d(index - 1) = docToMoveDown
            Me.uxDocsGridView.DataSource = Nothing
            Me.uxDocsGridView.DataSource = d
            Me.uxDocsGridView.CurrentRow = Nothing

            Me.uxDocsGridView.Rows(index - 1).IsSelected = True
            Me.uxDocsGridView.Rows(index - 1).Cells(0).Value = sel
            Me.uxDocsGridView.Rows(index - 1).Cells("DocType").Value = docType
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Mirror of cmdUp_Click: swaps the selected document with the next one, does nothing on the
    ''' last row, and restores only the moved row's Select and DocType values at index + 1.
    ''' </summary>
    Private Sub cmdDown_Click(sender As Object, e As EventArgs) Handles cmdDown.Click
        'Check for existence of a selected document
        If Me.uxDocsGridView.SelectedRows.Count = 0 Then
            Exit Sub
        End If

        If Me.uxDocsGridView.SelectedRows(0).Index = Me.uxDocsGridView.Rows.Count - 1 Then
            Exit Sub
        End If

        Dim sel As Boolean = Me.uxDocsGridView.SelectedRows(0).Cells(0).Value
        Dim docType As String = Me.uxDocsGridView.SelectedRows(0).Cells("DocType").Value

        Dim d As List(Of Models.Simplifile.Documents) = CType(Me.uxDocsGridView.DataSource, List(Of Models.Simplifile.Documents))
        Try
            Dim index As Integer = Me.uxDocsGridView.SelectedRows(0).Index
            Dim docToMoveDown As Models.Simplifile.Documents = d(index)
            Dim docToMoveUp As Models.Simplifile.Documents = d(index + 1)
            d(index) = docToMoveUp
            d(index + 1) = docToMoveDown
            Me.uxDocsGridView.DataSource = Nothing
            Me.uxDocsGridView.DataSource = d
            Me.uxDocsGridView.CurrentRow = Nothing

            Me.uxDocsGridView.Rows(index + 1).IsSelected = True
            Me.uxDocsGridView.Rows(index + 1).Cells(0).Value = sel
            Me.uxDocsGridView.Rows(index + 1).Cells("DocType").Value = docType
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The call's result is not checked or shown to the user.
    ''' </summary>
    Private Sub uxUpdateResponseStatus_Click(sender As Object, e As EventArgs) Handles uxUpdateResponseStatus.Click
        Using ccDalClient As New TelteNexClient
            ccDalClient.UpdateTblERecordingResponseStatusForAFile(Me.ccMasterId, Me.clientId, True)
        End Using
    End Sub

    ''' <summary>
    ''' Opens the document picker with all local documents, the package's documents, the instrument
    ''' types and the shared icon list. The picked documents are then appended to myDocs and the
    ''' grid is rebound. Picks accumulate across calls until an upload resets myDocs.
    ''' </summary>
    Private Sub uxSelectDocs_Click(sender As Object, e As EventArgs) Handles uxSelectDocs.Click
        Using docSelect As New SimplifileDocument
            With docSelect
                .types = Me.types
                .ImageList1 = ImageList1
                .myDocs = allDocs
                .packageDocs = packageDocs
                .ShowDialog()

                If .myDocs IsNot Nothing Then
                    Me.myDocs.AddRange(.selDocs)
                End If

                Me.uxDocsGridView.DataSource = Nothing
                Me.uxDocsGridView.DataSource = Me.myDocs
            End With
        End Using
    End Sub

    Private Sub uxDocsGridView_Click(sender As Object, e As EventArgs) Handles uxDocsGridView.Click

    End Sub
End Class
