' Pushes one file's records to a remote service and shows the page the service returns in an
' embedded Chromium browser, beside a grid of that file's PDF documents. The constructor starts
' three background workers side by side. The first fetches the "@CCLinks" atom to learn a link id,
' then reads the local tables through the DAL classes, maps the rows into service types,
' serializes them to XML and sends them with "CCMasterPut". The second asks the service for the
' file's documents and binds the PDFs to the grid, and the third waits until the browser stops
' loading so the waiting bar can be hidden. Every service call goes through GetNewToken and
' TokenizeToken, and grid command buttons call WriteLetter to save or open one document.
Imports System.ComponentModel
Imports System.Configuration
Imports System.IO
Imports System.Text
Imports System.Xml
Imports System.Xml.Serialization
Imports CefSharp
Imports welteTix
Imports welteTix.WCFAtoms
Imports CefSharp.WinForms
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports TXTextControl

Public Class WebBrowserControl
    ''' <summary>
    ''' Digits-only copy of the client number passed to the constructor. It goes into every token as
    ''' CompanyId, into COMPANYID of each mapped record, and it selects how the result page is
    ''' opened.
    ''' </summary>
    Private _clientNo As String = String.Empty
    ''' <summary>
    ''' Base folder used to initialize the database engine and build each DAL. WriteLetter appends
    ''' "ARCHIVE DOCUMENTS\" to it by plain concatenation, so the value is expected to end with a
    ''' path separator.
    ''' </summary>
    Private _dataPath As String = String.Empty
    Private _docsInCloud As Boolean = False
    ''' <summary>
    ''' File number used as the lookup key for every DAL read, in the documents query arguments, in
    ''' most mapped records and as the name of the archive subfolder.
    ''' </summary>
    Private _fileNo As String = String.Empty
    Private _ccLinkId As String = "-1"
    ''' <summary>
    ''' Credentials whose user name and password fill each new token. GetNewToken reads them
    ''' directly, so they have to be set before any worker or button makes a service call.
    ''' </summary>
    Private _creds As Models.Credentials.LinkCredentials = Nothing
    Private _agencyName As String = String.Empty
    ''' <summary>
    ''' PDF atoms shown in the grid. LoadDocuments clears and refills this list on a worker thread,
    ''' and DocumentsLoading_RunWorkerCompleted binds it to the grid on the UI thread.
    ''' </summary>
    Private _docs As New List(Of WCFAtoms.Atom)
    Private _dataLoaded As Boolean = False
    Private _count As Integer = 0
    ''' <summary>
    ''' Embedded browser created in the constructor and docked into SplitPanel1. Its
    ''' LoadingStateChanged event ends the wait loop in WebPageLoading_DoWork.
    ''' </summary>
    Private WithEvents chromeBrowser As ChromiumWebBrowser = Nothing
    ''' <summary>
    ''' Becomes True once the browser reports it is no longer loading. WebPageLoading_DoWork polls
    ''' it, and nothing sets it back to False, so the waiting bar is hidden only once.
    ''' </summary>
    Private hideWaiting As Boolean = False
    ''' <summary>
    ''' One engine instance shared by every DAL that CallServices creates. CallServices initializes
    ''' it against _dataPath before any read.
    ''' </summary>
    Private dbEngine As New DbRoutines

    ''' <summary>
    ''' The three workers have no ordering between them. Each completion handler runs on the UI
    ''' thread that started the worker, which is where the grid, waiting bar and browser are
    ''' touched.
    ''' </summary>
    Private WithEvents WebPageLoading As BackgroundWorker
    Private WithEvents DocumentsLoading As BackgroundWorker
    Private WithEvents CallServicesThread As BackgroundWorker

    ''' <summary>
    ''' Stores the arguments, builds and docks the browser, starts all three workers and then shows
    ''' the waiting bar. An exception in any of these steps is shown in a message box, and the steps
    ''' after it do not run.
    ''' </summary>
    Public Sub New(clientNo As String, ByVal dataPath As String, ByVal docsInCloud As Boolean, ByVal fileNo As String, creds As Models.Credentials.LinkCredentials, ByVal agencyName As String)
        ' This call is required by the designer.
        InitializeComponent()
        Try
            _docsInCloud = docsInCloud
            ' Removes every character that is not a digit, so "AB-90 12" becomes "9012". An input
            ' with no digits leaves an empty string.
            _clientNo = System.Text.RegularExpressions.Regex.Replace(clientNo, "[^0-9]", "")
            _dataPath = dataPath
            _fileNo = fileNo
            _creds = creds
            _agencyName = agencyName

            ' The browser exists before any worker starts, so
            ' CallServicesThread_RunWorkerCompleted always has an instance to call Load on.
            chromeBrowser = New ChromiumWebBrowser()
            SplitPanel1.Controls.Add(chromeBrowser)
            chromeBrowser.BringToFront()
            chromeBrowser.Dock = DockStyle.Top
            ' Fill replaces the Top docking set just before, so the browser takes the whole panel.
            chromeBrowser.Dock = DockStyle.Fill
            Me.Show()
            ' Collapses the refresh button's background fill so only its content is drawn.
            uxRefreshDocuments.ButtonElement.ButtonFillElement.Visibility = ElementVisibility.Collapsed

            ' Starts the link-id lookup and record upload. Its completion handler decides which
            ' URL is opened and where.
            CallServicesThread = New BackgroundWorker()
            CallServicesThread.RunWorkerAsync()

            ' Fetches the document list while the upload is still running.
            DocumentsLoading = New BackgroundWorker()
            DocumentsLoading.RunWorkerAsync()

            ' Polls hideWaiting so the waiting bar can be taken down once the browser has finished
            ' loading.
            WebPageLoading = New BackgroundWorker()
            WebPageLoading.RunWorkerAsync()

            ' The bar is brought to the front over the browser. chromeBrowser_Resize keeps it
            ' centered.
            uxLoadingWaitingBar.Visible = True
            uxLoadingWaitingBar.StartWaiting()
            uxLoadingWaitingBar.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#Region "Call Services"
    ''' <summary>
    ''' Builds a fresh token carrying the user's credentials and the company number and name.
    ''' Callers then set Command and Args. Each call creates a new object, so concurrent workers
    ''' never share a token.
    ''' </summary>
    Private Function GetNewToken() As msToken
        Return New msToken With {.UserName = _creds.userName, .Password = _creds.userPassword,
                                 .CompanyId = _clientNo, .CompanyName = _agencyName}
    End Function

    ''' <summary>
    ''' Sends a prepared token through the WCF endpoint configured as "BasicHttpBinding_IWCFAtoms"
    ''' and returns the reply token from the service. On any exception the message is shown and
    ''' Nothing is returned, so every caller has to cope with a null reply.
    ''' </summary>
    Private Function TokenizeToken(aToken As msToken) As msToken
        Dim retVal As msToken = Nothing

        Try
            ' The client is created and disposed for this single call. No connection is kept
            ' between requests.
            Using client As New WCFAtomsClient("BasicHttpBinding_IWCFAtoms")
                retVal = client._Tokenize("SERVICE_USER", "SERVICE_PASSWORD", aToken)
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return retVal
    End Function

    ''' <summary>
    ''' Turns the XML carried in a token's Results into an msTokenAtoms object. Any exception,
    ''' including one from a null or malformed string, is swallowed and Nothing is returned, so
    ''' callers test for Nothing instead of catching.
    ''' </summary>
    Private Function DeserializeTokenResults(results As String) As msTokenAtoms
        Dim retVal As msTokenAtoms = Nothing
        Try
            ' A new serializer is built per call for the msTokenAtoms type. Both list replies
            ' (atoms) and single-atom replies (atom) come through this one shape.
            Dim xRoot As New XmlSerializer(GetType(msTokenAtoms))
            If xRoot IsNot Nothing Then
                Using textReader As New StringReader(results)
                    If textReader IsNot Nothing Then
                        retVal = CType(xRoot.Deserialize(textReader), msTokenAtoms)
                    Else
                        MessageBox.Show("An error has occurred." & vbNewLine & vbNewLine &
                                        "Could not create StringReader")
                    End If
                End Using
            End If
        Catch ex As Exception
        End Try

        Return retVal
    End Function

    ''' <summary>
    ''' Runs on the DocumentsLoading worker. It queries the service for this file's atoms and keeps
    ''' only the PDFs in _docs. The list is cleared before the call, so a failed or empty reply
    ''' leaves the grid with no rows rather than stale ones.
    ''' </summary>
    Private Sub LoadDocuments()
        Try
            _docs.Clear()

            ' Get New Token Object
            Dim aToken As msToken = GetNewToken()
            ' Joins the client number and a caret-separated key list. With client "9012" and file
            ' "F1" the result is "9012,F1^-4^False^False^", because String.Format writes Booleans
            ' as "False".
            aToken.Args = String.Format("{0},{1}^{2}^{3}^{4}^", _clientNo, _fileNo, -4, False, False)
            ' The command name tells the service which query the Args belong to.
            aToken.Command = "GetAtomsByKeyType"
            ' Get a new token from the master above
            aToken = TokenizeToken(aToken)
            ' A missing or -1 ResultsNumber means there is nothing to list, and _docs stays empty.
            ' CDbl needs ResultsNumber to be numeric text. If TokenizeToken returned Nothing, this
            ' access throws, and the catch below reports it.
            If aToken.ResultsNumber Is Nothing OrElse CDbl(aToken.ResultsNumber) = -1 Then
                Exit Sub
            End If
            ' Get the Results from the token
            Dim docList As msTokenAtoms = DeserializeTokenResults(aToken.Results)

            If docList IsNot Nothing Then
                For Each aDoc In docList.atoms
                    ' The extension test ignores case through ToUpper. "deed.pdf" and "DEED.PDF"
                    ' are kept, while "deed.docx" or a description with no extension is skipped.
                    If IO.Path.GetExtension(aDoc.Description).ToUpper = ".PDF" Then
                        _docs.Add(aDoc)
                    End If
                Next
            End If
        Catch ex As Exception
            MessageBox.Show("An error has occurred loading Documents." & vbNewLine & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on CallServicesThread after the link id is known. It reads each table for _fileNo, maps
    ''' the rows into the service's types, wraps them in one msTokenMaster, serializes that to
    ''' single-line XML and sends it as the Args of a "CCMasterPut" token. The reply token is
    ''' returned for the completion handler. When the database engine cannot be initialized, Nothing
    ''' is returned and no request is sent.
    ''' </summary>
    Private Function CallServices() As msToken
        Dim returnToken As msToken = Nothing
        ' Defining variables here in order make the code easier to follow.
        Dim ccMasterRecord As ccLink.CCMASTER = Nothing
        Dim ccMasterData As WCFAtoms.CCMASTER = Nothing
        Dim propRecords As List(Of ccLink.PROPERTY) = Nothing
        Dim properties As New List(Of WCFAtoms.PROPERTY)
        Dim propData As ccLink.PROPERTY
        Dim tiCommitRecord As ccLink.TICOMMIT
        Dim tiCommitsData As New List(Of WCFAtoms.TICOMMIT)
        Dim tiLenderRecord As ccLink.TILENDER
        Dim tiLendersData As New List(Of WCFAtoms.TILENDER)
        Dim tiOwnerRecord As ccLink.TIOWNER
        Dim tiOwnersData As New List(Of WCFAtoms.TIOWNER)
        Dim bsInfoRecords As List(Of ccLink.BSINFO) = Nothing
        Dim bsInfo As New List(Of WCFAtoms.BSINFO)
        Dim bsCorpRecords As List(Of ccLink.BSCORP) = Nothing
        Dim bsCorp As New List(Of WCFAtoms.BSCORP)
        Dim parcelRecords As List(Of ccLink.PARCEL) = Nothing
        Dim parcelData As New List(Of WCFAtoms.PARCEL)
        Dim setlChrgData As New List(Of WCFAtoms.SETLCHRG)

        ' Every DAL below shares this initialized engine, so initialization has to succeed before
        ' any read.
        If dbEngine.InitializeCodebase(_dataPath) Then
            ' The wait cursor is restored when the Using block ends, including when a read or the
            ' service call throws.
            Using CursorWait As New WaitCursor()
                ' The master, commit, lender and owner reads return one record each. The property,
                ' party, corporation and parcel reads return lists that are mapped row by row.
                ccMasterRecord = (New CcMasterDAL(_dataPath, dbEngine)).GetRecord(_fileNo)
                ccMasterData = MapCcMaster(ccMasterRecord)
                propRecords = (New PropertyDAL(_dataPath, dbEngine)).GetRecord(_fileNo)

                For Each propData In propRecords
                    properties.Add(MapProperty(propData))
                Next

                tiCommitRecord = (New TiCommitsDAL(_dataPath, dbEngine)).GetRecord(_fileNo)
                ' MapTiCommits, MapTiLenders and MapTiOwners each wrap their record in a
                ' one-element list. These three lists therefore always hold exactly one entry,
                ' which is blank when no record was found.
                tiCommitsData = MapTiCommits(tiCommitRecord)

                tiLenderRecord = (New TiLendersDAL(_dataPath, dbEngine)).GetRecord(_fileNo)
                tiLendersData = MapTiLenders(tiLenderRecord)

                tiOwnerRecord = (New TiOwnersDAL(_dataPath, dbEngine)).GetRecord(_fileNo)
                tiOwnersData = MapTiOwners(tiOwnerRecord)

                bsInfoRecords = (New BsInfoDAL(_dataPath, dbEngine)).GetRecord(_fileNo)
                For Each bsInf In bsInfoRecords
                    bsInfo.Add(MapBsInfo(bsInf))
                Next

                bsCorpRecords = (New BsCorpDAL(_dataPath, dbEngine)).GetRecord(_fileNo)
                For Each bsCp In bsCorpRecords
                    bsCorp.Add(MapBsCorp(bsCp))
                Next

                ' Parcels come from GetParcels rather than GetRecord. Each parcel's formatted text
                ' is flattened to plain text during mapping.
                parcelRecords = (New ParcelDAL(_dataPath, dbEngine)).GetParcels(_fileNo)
                For Each ent As ccLink.PARCEL In parcelRecords
                    parcelData.Add(MapParcel(ent))
                Next

                ' Build Master Object
                Dim newMaster As New msTokenMaster
                newMaster.master = ccMasterData
                newMaster.properties = properties.ToArray()
                newMaster.bsinfoes = bsInfo.ToArray()
                newMaster.parcels = parcelData.ToArray()
                newMaster.ticommits = tiCommitsData.ToArray()
                newMaster.tiowners = tiOwnersData.ToArray()
                newMaster.tilenders = tiLendersData.ToArray()
                newMaster.bscorps = bsCorp.ToArray()
                ' setlChrgData is never filled, so settlement charges are sent as an empty array.
                newMaster.setlchrgs = setlChrgData.ToArray()

                ' Get New Token Object
                Dim aToken As msToken = GetNewToken()
                ' FILENO is copied from _fileNo by MapCcMaster, but only when a master record was
                ' found.
                aToken.Token = ccMasterData.FILENO
                aToken.Command = "CCMasterPut"

                ' Serialize it
                Dim xmlPageData As New XmlSerializerNamespaces
                ' An empty prefix and namespace pair stops the serializer from adding the default
                ' xsi and xsd declarations to the root element.
                xmlPageData.Add("", "")
                Dim x As New System.Xml.Serialization.XmlSerializer(GetType(msTokenMaster))
                Dim sb As New StringBuilder
                ' With no declaration, indentation or line breaks, the whole master becomes one
                ' line of XML.
                Dim settings As New XmlWriterSettings() With {
                                                                .NewLineChars = String.Empty,
                                                                .Indent = False,
                                                                .Encoding = Encoding.UTF8,
                                                                .OmitXmlDeclaration = True}

                Dim xw As XmlWriter = XmlWriter.Create(sb, settings)
                x.Serialize(xw, newMaster, xmlPageData)

                ' The XML string itself travels as Args, so its size grows with the number of
                ' properties, parties and parcels.
                aToken.Args = sb.ToString()

                ' Get a new token from the master above
                aToken = TokenizeToken(aToken)
                ' The reply is returned whatever its ResultsNumber. The completion handler is
                ' where -1 is checked.
                returnToken = aToken
            End Using
        End If
        Return returnToken

    End Function

    ''' <summary>
    ''' Copies one master record into the service's CCMASTER shape with fixed conversions. Nullable
    ''' dates become "MM/dd/yyyy" text or an empty string, and nullable times become a Decimal or
    ''' -1. Other nullable numbers become a Decimal or 0, and nullable Booleans become "T" only when
    ''' True, "F" otherwise. COMPANYID and FILENO come from this control, not the record. A null
    ''' input returns a new object with none of these fields assigned.
    ''' </summary>
    Private Function MapCcMaster(entCCMaster As ccLink.CCMASTER) As WCFAtoms.CCMASTER
        Dim ccMasterDB As New WCFAtoms.CCMASTER

        If entCCMaster IsNot Nothing Then
            Dim ccm As ccLink.CCMASTER = entCCMaster

            ccMasterDB.COMPANYID = _clientNo
            ccMasterDB.FILENO = _fileNo
            ccMasterDB.TRACKNAME = ccm.TRACKNAME
            ccMasterDB.CBANKCODE = ccm.CBANKCODE
            ccMasterDB.SETLAGENT = ccm.SETLAGENT
            ccMasterDB.SETLSTREET = ccm.SETLSTREET
            ccMasterDB.SETLCITYST = ccm.SETLCITYST
            ccMasterDB.SETLPHONE = ccm.SETLPHONE
            ccMasterDB.SETLCOUNTY = ccm.SETLCOUNTY
            ccMasterDB.SETLSIGNER = ccm.SETLSIGNER
            ccMasterDB.BNAMES = ccm.BNAMES
            ccMasterDB.BNAMESAKA = ccm.BNAMESAKA
            ccMasterDB.BPROACKNOW = ccm.BPROACKNOW
            ccMasterDB.SNAMES = ccm.SNAMES
            ccMasterDB.SNAMESAKA = ccm.SNAMESAKA
            ccMasterDB.SPROACKNOW = ccm.SPROACKNOW
            ccMasterDB.ORDMADEDAT = String.Empty
            ' The pattern gives a two-digit month and day and a four-digit year. In .NET custom
            ' formats the slash is the current culture's date separator, so the culture decides
            ' the character written.
            If ccm.ORDMADEDAT IsNot Nothing Then ccMasterDB.ORDMADEDAT = ccm.ORDMADEDAT.Value.ToString("MM/dd/yyyy")
            ' -1 marks a missing time, so it stays distinct from a real time stored as 0.
            ccMasterDB.ORDMADETIM = New Decimal(-1)
            If ccm.ORDMADETIM IsNot Nothing Then ccMasterDB.ORDMADETIM = New Decimal(ccm.ORDMADETIM.Value)
            ccMasterDB.DUEBACKDAT = String.Empty
            If ccm.DUEBACKDAT IsNot Nothing Then ccMasterDB.DUEBACKDAT = ccm.DUEBACKDAT.Value.ToString("MM/dd/yyyy")
            ccMasterDB.DUEBACKTIM = New Decimal(-1)
            If ccm.DUEBACKTIM IsNot Nothing Then ccMasterDB.DUEBACKTIM = New Decimal(ccm.DUEBACKTIM.Value)
            ccMasterDB.FILESTATUS = ccm.FILESTATUS
            ' Missing codes and amounts default to 0, unlike times, which default to -1.
            ccMasterDB.CLOSETYPE = New Decimal(0)
            If ccm.CLOSETYPE IsNot Nothing Then ccMasterDB.CLOSETYPE = New Decimal(ccm.CLOSETYPE.Value)
            ccMasterDB.FHAVACASNO = ccm.FHAVACASNO
            ccMasterDB.REFINANCE = "F"
            ' A null flag and a False flag both produce "F". Only an explicit True gives "T".
            If ccm.REFINANCE IsNot Nothing Then If ccm.REFINANCE.GetValueOrDefault() Then ccMasterDB.REFINANCE = "T"
            ccMasterDB.INSURED = "F"
            If ccm.INSURED IsNot Nothing Then If ccm.INSURED.GetValueOrDefault() Then ccMasterDB.INSURED = "T"
            ccMasterDB.DAYSELLER = "F"
            If ccm.DAYSELLER IsNot Nothing Then If ccm.DAYSELLER.GetValueOrDefault() Then ccMasterDB.DAYSELLER = "T"
            ccMasterDB.TOINCLUSIV = "F"
            If ccm.TOINCLUSIV IsNot Nothing Then If ccm.TOINCLUSIV.GetValueOrDefault() Then ccMasterDB.TOINCLUSIV = "T"
            ccMasterDB.ORDTAKENBY = New Decimal(-1)
            If ccm.ORDTAKENBY IsNot Nothing Then ccMasterDB.ORDTAKENBY = New Decimal(ccm.ORDTAKENBY.Value)
            ccMasterDB.SORDTAKENB = ccm.SORDTAKENB
            ccMasterDB.ORDMKTREP = New Decimal(-1)
            If ccm.ORDMKTREP IsNot Nothing Then ccMasterDB.ORDMKTREP = New Decimal(ccm.ORDMKTREP.Value)
            ccMasterDB.SRDMKTRE = ccm.SRDMKTRE
            ccMasterDB.TITLEOPER = New Decimal(-1)
            If ccm.TITLEOPER IsNot Nothing Then ccMasterDB.TITLEOPER = New Decimal(ccm.TITLEOPER.Value)
            ccMasterDB.SITLEOPE = ccm.SITLEOPE
            ccMasterDB.CLOSEOFCR = ccm.CLOSEOFCR
            ccMasterDB.CLOSEPREP = ccm.CLOSEPREP
            ccMasterDB.CLOSEDATE = String.Empty
            If ccm.CLOSEDATE IsNot Nothing Then ccMasterDB.CLOSEDATE = ccm.CLOSEDATE.Value.ToString("MM/dd/yyyy")
            ccMasterDB.CLOSETIME = New Decimal(-1)
            If ccm.CLOSETIME IsNot Nothing Then ccMasterDB.CLOSETIME = New Decimal(ccm.CLOSETIME.Value)
            ccMasterDB.LOANAMOUNT = New Decimal(0)
            If ccm.LOANAMOUNT IsNot Nothing Then ccMasterDB.LOANAMOUNT = New Decimal(ccm.LOANAMOUNT.Value)
            ccMasterDB.SALESPRICE = New Decimal(0)
            ' Amounts assigned without New Decimal are copied straight from the nullable value.
            ' The IsNot Nothing guard means a value is present whenever that copy happens.
            If ccm.SALESPRICE IsNot Nothing Then ccMasterDB.SALESPRICE = ccm.SALESPRICE
            ccMasterDB.ASMPAMOUNT = New Decimal(0)
            If ccm.ASMPAMOUNT IsNot Nothing Then ccMasterDB.ASMPAMOUNT = ccm.ASMPAMOUNT
            ccMasterDB.EQTYAMOUNT = New Decimal(0)
            If ccm.EQTYAMOUNT IsNot Nothing Then ccMasterDB.EQTYAMOUNT = ccm.EQTYAMOUNT
            ccMasterDB.INTRATE = New Decimal(0)
            If ccm.INTRATE IsNot Nothing Then ccMasterDB.INTRATE = ccm.INTRATE
            ccMasterDB.LOANYEARS = New Decimal(0)
            If ccm.LOANYEARS IsNot Nothing Then ccMasterDB.LOANYEARS = New Decimal(ccm.LOANYEARS.Value)
            ccMasterDB.LOANMONTHS = New Decimal(0)
            If ccm.LOANMONTHS IsNot Nothing Then ccMasterDB.LOANMONTHS = New Decimal(ccm.LOANMONTHS.Value)
            ccMasterDB.PIINITIAL = New Decimal(0)
            If ccm.PIINITIAL IsNot Nothing Then ccMasterDB.PIINITIAL = ccm.PIINITIAL
            ccMasterDB.PIADJMENT = New Decimal(0)
            If ccm.PIADJMENT IsNot Nothing Then ccMasterDB.PIADJMENT = ccm.PIADJMENT
            ccMasterDB.FSTPAYDATE = String.Empty
            If ccm.FSTPAYDATE IsNot Nothing Then ccMasterDB.FSTPAYDATE = ccm.FSTPAYDATE.Value.ToString("MM/dd/yyyy")
            ccMasterDB.MATURDATE = String.Empty
            If ccm.MATURDATE IsNot Nothing Then ccMasterDB.MATURDATE = ccm.MATURDATE.Value.ToString("MM/dd/yyyy")
            ccMasterDB.RECSNDATE = String.Empty
            If ccm.RECSNDATE IsNot Nothing Then ccMasterDB.RECSNDATE = ccm.RECSNDATE.Value.ToString("MM/dd/yyyy")
            ccMasterDB.INTBEGDATE = String.Empty
            If ccm.INTBEGDATE IsNot Nothing Then ccMasterDB.INTBEGDATE = ccm.INTBEGDATE.Value.ToString("MM/dd/yyyy")
            ccMasterDB.PAYSCHEDUL = New Decimal(0)
            If ccm.PAYSCHEDUL IsNot Nothing Then ccMasterDB.PAYSCHEDUL = New Decimal(ccm.PAYSCHEDUL.Value)
            ccMasterDB.PMTADJMENT = New Decimal(0)
            If ccm.PMTADJMENT IsNot Nothing Then ccMasterDB.PMTADJMENT = ccm.PMTADJMENT
            ccMasterDB.INTERTYPE = New Decimal(0)
            If ccm.INTERTYPE IsNot Nothing Then ccMasterDB.INTERTYPE = New Decimal(ccm.INTERTYPE.Value)
            ccMasterDB.INTERDAYYR = New Decimal(0)
            If ccm.INTERDAYYR IsNot Nothing Then ccMasterDB.INTERDAYYR = New Decimal(ccm.INTERDAYYR.Value)
            ccMasterDB.INTERFMDAT = String.Empty
            If ccm.INTERFMDAT IsNot Nothing Then ccMasterDB.INTERFMDAT = ccm.INTERFMDAT.Value.ToString("MM/dd/yyyy")
            ccMasterDB.INTERTODAT = String.Empty
            If ccm.INTERTODAT IsNot Nothing Then ccMasterDB.INTERTODAT = ccm.INTERTODAT.Value.ToString("MM/dd/yyyy")
            ccMasterDB.INTERPERDY = New Decimal(0)
            If ccm.INTERPERDY IsNot Nothing Then ccMasterDB.INTERPERDY = ccm.INTERPERDY
            ccMasterDB.INTINTERST = New Decimal(0)
            If ccm.INTINTERST IsNot Nothing Then ccMasterDB.INTINTERST = ccm.INTINTERST
            ccMasterDB.TOTCOMBASE = New Decimal(0)
            If ccm.TOTCOMBASE IsNot Nothing Then ccMasterDB.TOTCOMBASE = ccm.TOTCOMBASE
            ccMasterDB.TOTCOMPCT = New Decimal(0)
            If ccm.TOTCOMPCT IsNot Nothing Then ccMasterDB.TOTCOMPCT = ccm.TOTCOMPCT
            ccMasterDB.TOTCOMAMT = New Decimal(0)
            If ccm.TOTCOMAMT IsNot Nothing Then ccMasterDB.TOTCOMAMT = ccm.TOTCOMAMT
            ccMasterDB.MLSFEE = "F"
            If ccm.MLSFEE IsNot Nothing Then If ccm.MLSFEE.GetValueOrDefault() Then ccMasterDB.MLSFEE = "T"
            ccMasterDB.MLSFEEAMT = New Decimal(0)
            If ccm.MLSFEEAMT IsNot Nothing Then ccMasterDB.MLSFEEAMT = ccm.MLSFEEAMT
            ccMasterDB.MLSFEEPER = New Decimal(0)
            If ccm.MLSFEEPER IsNot Nothing Then ccMasterDB.MLSFEEPER = ccm.MLSFEEPER
            ccMasterDB.MLSFEETOT = New Decimal(0)
            If ccm.MLSFEETOT IsNot Nothing Then ccMasterDB.MLSFEETOT = ccm.MLSFEETOT
            ccMasterDB.MLSFEERED = ccm.MLSFEERED
            ccMasterDB.CUSHIONAMT = New Decimal(0)
            If ccm.CUSHIONAMT IsNot Nothing Then ccMasterDB.CUSHIONAMT = ccm.CUSHIONAMT
            ccMasterDB.UWCODE = ccm.UWCODE
            ccMasterDB.UWSTUSE = ccm.UWSTUSE
            ccMasterDB.UWAREA = ccm.UWAREA
            ccMasterDB.BATCHID = ccm.BATCHID
            ccMasterDB.AGNTCODE = ccm.AGNTCODE
            ccMasterDB.LENDINSURE = ccm.LENDINSURE
            ccMasterDB.LENDATTMNT = ccm.LENDATTMNT
            ccMasterDB.TITLEVEST = ccm.TITLEVEST
            ccMasterDB.TYPEESTATE = New Decimal(0)
            If ccm.TYPEESTATE IsNot Nothing Then ccMasterDB.TYPEESTATE = New Decimal(ccm.TYPEESTATE.Value)
            ccMasterDB.LNDCEQLOAN = "F"
            If ccm.LNDCEQLOAN IsNot Nothing Then If ccm.LNDCEQLOAN.GetValueOrDefault() Then ccMasterDB.LNDCEQLOAN = "T"
            ccMasterDB.OWNCEQSALE = "F"
            If ccm.OWNCEQSALE IsNot Nothing Then If ccm.OWNCEQSALE.GetValueOrDefault() Then ccMasterDB.OWNCEQSALE = "T"
            ccMasterDB.BASEFILE = "F"
            If ccm.BASEFILE IsNot Nothing Then If ccm.BASEFILE.GetValueOrDefault() Then ccMasterDB.BASEFILE = "T"
            ccMasterDB.PREVFILENO = ccm.PREVFILENO
            ccMasterDB.BNAMESJOIN = ccm.BNAMESJOIN
            ccMasterDB.SNAMESJOIN = ccm.SNAMESJOIN
            ccMasterDB.FILELOCKED = "F"
            If ccm.FILELOCKED IsNot Nothing Then If ccm.FILELOCKED.GetValueOrDefault() Then ccMasterDB.FILELOCKED = "T"
            ccMasterDB.SETLCHRGS = "F"
            If ccm.SETLCHRGS IsNot Nothing Then If ccm.SETLCHRGS.GetValueOrDefault() Then ccMasterDB.SETLCHRGS = "T"
            ccMasterDB.LENDCODE = ccm.LENDCODE
            ccMasterDB.LOANNO = ccm.LOANNO
            ccMasterDB.LENDNAME = ccm.LENDNAME
            ccMasterDB.LENDSTRET1 = ccm.LENDSTRET1
            ccMasterDB.LENDSTRET2 = ccm.LENDSTRET2
            ccMasterDB.LENDCITY = ccm.LENDCITY
            ccMasterDB.LENDSTATE = ccm.LENDSTATE
            ccMasterDB.LENDZIP = ccm.LENDZIP
            ccMasterDB.LENDCOUNTY = ccm.LENDCOUNTY
            ccMasterDB.LENDPHONE1 = ccm.LENDPHONE1
            ccMasterDB.LENDPHEXT1 = ccm.LENDPHEXT1
            ccMasterDB.LENDPHONE2 = ccm.LENDPHONE2
            ccMasterDB.LENDPHEXT2 = ccm.LENDPHEXT2
            ccMasterDB.LENDFAX = ccm.LENDFAX
            ccMasterDB.LENDCONTCT = ccm.LENDCONTCT
            ccMasterDB.LENDEMAIL = ccm.LENDEMAIL
            ccMasterDB.LND2STRET1 = ccm.LND2STRET1
            ccMasterDB.LND2STRET2 = ccm.LND2STRET2
            ccMasterDB.LND2CITY = ccm.LND2CITY
            ccMasterDB.LND2STATE = ccm.LND2STATE
            ccMasterDB.LND2ZIP = ccm.LND2ZIP
            ccMasterDB.LND2COUNTY = ccm.LND2COUNTY
            ccMasterDB.LENDSHNAME = ccm.LENDSHNAME
            ccMasterDB.STATEOFINC = ccm.STATEOFINC
            ccMasterDB.LENDPAYAT = ccm.LENDPAYAT
            ccMasterDB.LENDLATPCT = New Decimal(0)
            If ccm.LENDLATPCT IsNot Nothing Then ccMasterDB.LENDLATPCT = ccm.LENDLATPCT
            ccMasterDB.LENDLATDAY = New Decimal(0)
            If ccm.LENDLATDAY IsNot Nothing Then ccMasterDB.LENDLATDAY = ccm.LENDLATDAY
            ccMasterDB.LENDDAYINS = New Decimal(0)
            If ccm.LENDDAYINS IsNot Nothing Then ccMasterDB.LENDDAYINS = ccm.LENDDAYINS
            ccMasterDB.LENDVACLS = "F"
            If ccm.LENDVACLS IsNot Nothing Then If ccm.LENDVACLS.GetValueOrDefault() Then ccMasterDB.LENDVACLS = "T"
            ccMasterDB.LENDATTACH = ccm.LENDATTACH
            ccMasterDB.LENDTRUSTE = ccm.LENDTRUSTE
            ccMasterDB.INVTRCODE = ccm.INVTRCODE
            ccMasterDB.INVTNAME = ccm.INVTNAME
            ccMasterDB.INVTSTRET1 = ccm.INVTSTRET1
            ccMasterDB.INVTSTRET2 = ccm.INVTSTRET2
            ccMasterDB.INVTCITY = ccm.INVTCITY
            ccMasterDB.INVTSTATE = ccm.INVTSTATE
            ccMasterDB.INVTZIP = ccm.INVTZIP
            ccMasterDB.INVTPHONE1 = ccm.INVTPHONE1
            ccMasterDB.INVTPHEXT1 = ccm.INVTPHEXT1
            ccMasterDB.INVTPHONE2 = ccm.INVTPHONE2
            ccMasterDB.INVTPHEXT2 = ccm.INVTPHEXT2
            ccMasterDB.INVTFAX = ccm.INVTFAX
            ccMasterDB.INVTCONTCT = ccm.INVTCONTCT
            ccMasterDB.INVTEMAIL = ccm.INVTEMAIL
            ccMasterDB.INT2STRET1 = ccm.INT2STRET1
            ccMasterDB.INT2STRET2 = ccm.INT2STRET2
            ccMasterDB.INT2CITY = ccm.INT2CITY
            ccMasterDB.INT2STATE = ccm.INT2STATE
            ccMasterDB.INT2ZIP = ccm.INT2ZIP
            ccMasterDB.SRCHCODE = ccm.SRCHCODE
            ccMasterDB.SRCHNAME = ccm.SRCHNAME
            ccMasterDB.SRCHSTRET1 = ccm.SRCHSTRET1
            ccMasterDB.SRCHSTRET2 = ccm.SRCHSTRET2
            ccMasterDB.SRCHCITY = ccm.SRCHCITY
            ccMasterDB.SRCHSTATE = ccm.SRCHSTATE
            ccMasterDB.SRCHZIP = ccm.SRCHZIP
            ccMasterDB.SRCHCOUNTY = ccm.SRCHCOUNTY
            ccMasterDB.SRCHPHONE1 = ccm.SRCHPHONE1
            ccMasterDB.SRCHPHEXT1 = ccm.SRCHPHEXT1
            ccMasterDB.SRCHPHONE2 = ccm.SRCHPHONE2
            ccMasterDB.SRCHPHEXT2 = ccm.SRCHPHEXT2
            ccMasterDB.SRCHFAX = ccm.SRCHFAX
            ccMasterDB.SRCHCONTCT = ccm.SRCHCONTCT
            ccMasterDB.SRCHEMAIL = ccm.SRCHEMAIL
            ccMasterDB.SRH2STRET1 = ccm.SRH2STRET1
            ccMasterDB.SRH2STRET2 = ccm.SRH2STRET2
            ccMasterDB.SRH2CITY = ccm.SRH2CITY
            ccMasterDB.SRH2STATE = ccm.SRH2STATE
            ccMasterDB.SRH2ZIP = ccm.SRH2ZIP
            ccMasterDB.SRH2COUNTY = ccm.SRH2COUNTY
            ccMasterDB.CUSTCODE = ccm.CUSTCODE
            ccMasterDB.ORDEREDBY = ccm.ORDEREDBY
            ccMasterDB.ORDBYCODE = ccm.ORDBYCODE
            ccMasterDB.AGNTFILENO = ccm.AGNTFILENO
            ccMasterDB.CUSTNAME = ccm.CUSTNAME
            ccMasterDB.CUSTSTRET1 = ccm.CUSTSTRET1
            ccMasterDB.CUSTSTRET2 = ccm.CUSTSTRET2
            ccMasterDB.CUSTCITY = ccm.CUSTCITY
            ccMasterDB.CUSTSTATE = ccm.CUSTSTATE
            ccMasterDB.CUSTZIP = ccm.CUSTZIP
            ccMasterDB.CUSTPHONE1 = ccm.CUSTPHONE1
            ccMasterDB.CUSTPHEXT1 = ccm.CUSTPHEXT1
            ccMasterDB.CUSTPHONE2 = ccm.CUSTPHONE2
            ccMasterDB.CUSTPHEXT2 = ccm.CUSTPHEXT2
            ccMasterDB.CUSTFAX = ccm.CUSTFAX
            ccMasterDB.CUSTCONTCT = ccm.CUSTCONTCT
            ccMasterDB.CUSTEMAIL = ccm.CUSTEMAIL
            ccMasterDB.CUT2STRET1 = ccm.CUT2STRET1
            ccMasterDB.CUT2STRET2 = ccm.CUT2STRET2
            ccMasterDB.CUT2CITY = ccm.CUT2CITY
            ccMasterDB.CUT2STATE = ccm.CUT2STATE
            ccMasterDB.CUT2ZIP = ccm.CUT2ZIP
            ccMasterDB.AGNTUWRATE = New Decimal(0)
            If ccm.AGNTUWRATE IsNot Nothing Then ccMasterDB.AGNTUWRATE = ccm.AGNTUWRATE
            ccMasterDB.AGNTNUMBER = ccm.AGNTNUMBER
            ccMasterDB.AGNTSEARCH = New Decimal(0)
            If ccm.AGNTSEARCH IsNot Nothing Then ccMasterDB.AGNTSEARCH = ccm.AGNTSEARCH
            ccMasterDB.AGNTREMIT = "F"
            If ccm.AGNTREMIT IsNot Nothing Then If ccm.AGNTREMIT.GetValueOrDefault() Then ccMasterDB.AGNTREMIT = "T"
            ccMasterDB.REALTYCO1 = ccm.REALTYCO1
            ccMasterDB.RLT1NAME = ccm.RLT1NAME
            ccMasterDB.RLT1AGTCOD = ccm.RLT1AGTCOD
            ccMasterDB.REALTYAGT1 = ccm.REALTYAGT1
            ccMasterDB.RLT1STRET1 = ccm.RLT1STRET1
            ccMasterDB.RLT1STRET2 = ccm.RLT1STRET2
            ccMasterDB.RLT1CITY = ccm.RLT1CITY
            ccMasterDB.RLT1STATE = ccm.RLT1STATE
            ccMasterDB.RLT1ZIP = ccm.RLT1ZIP
            ccMasterDB.RLT1PHONE1 = ccm.RLT1PHONE1
            ccMasterDB.RLT1PHEXT1 = ccm.RLT1PHEXT1
            ccMasterDB.RLT1PHONE2 = ccm.RLT1PHONE2
            ccMasterDB.RLT1PHEXT2 = ccm.RLT1PHEXT2
            ccMasterDB.RLT1FAX = ccm.RLT1FAX
            ccMasterDB.RLT1CONTCT = ccm.RLT1CONTCT
            ccMasterDB.RLT1EMAIL = ccm.RLT1EMAIL
            ccMasterDB.RLT1AGTEML = ccm.RLT1AGTEML
            ccMasterDB.RL12STRET1 = ccm.RL12STRET1
            ccMasterDB.RL12STRET2 = ccm.RL12STRET2
            ccMasterDB.RL12CITY = ccm.RL12CITY
            ccMasterDB.RL12STATE = ccm.RL12STATE
            ccMasterDB.RL12ZIP = ccm.RL12ZIP
            ccMasterDB.REALTYCO2 = ccm.REALTYCO2
            ccMasterDB.RLT2NAME = ccm.RLT2NAME
            ccMasterDB.RLT2AGTCOD = ccm.RLT2AGTCOD
            ccMasterDB.REALTYAGT2 = ccm.REALTYAGT2
            ccMasterDB.RLT2STRET1 = ccm.RLT2STRET1
            ccMasterDB.RLT2STRET2 = ccm.RLT2STRET2
            ccMasterDB.RLT2CITY = ccm.RLT2CITY
            ccMasterDB.RLT2STATE = ccm.RLT2STATE
            ccMasterDB.RLT2ZIP = ccm.RLT2ZIP
            ccMasterDB.RLT2PHONE1 = ccm.RLT2PHONE1
            ccMasterDB.RLT2PHEXT1 = ccm.RLT2PHEXT1
            ccMasterDB.RLT2PHONE2 = ccm.RLT2PHONE2
            ccMasterDB.RLT2PHEXT2 = ccm.RLT2PHEXT2
            ccMasterDB.RLT2FAX = ccm.RLT2FAX
            ccMasterDB.RLT2CONTCT = ccm.RLT2CONTCT
            ccMasterDB.RLT2EMAIL = ccm.RLT2EMAIL
            ccMasterDB.RLT2AGTEML = ccm.RLT2AGTEML
            ccMasterDB.RL22STRET1 = ccm.RL22STRET1
            ccMasterDB.RL22STRET2 = ccm.RL22STRET2
            ccMasterDB.RL22CITY = ccm.RL22CITY
            ccMasterDB.RL22STATE = ccm.RL22STATE
            ccMasterDB.RL22ZIP = ccm.RL22ZIP
            ccMasterDB.OFFICECODE = ccm.OFFICECODE
            ccMasterDB.ORDERCLASS = ccm.ORDERCLASS
            ccMasterDB.ORDERTYPE = ccm.ORDERTYPE
            ccMasterDB.CUSTCLASS = ccm.CUSTCLASS
            ccMasterDB.CANCELEDDT = String.Empty
            If ccm.CANCELEDDT IsNot Nothing Then ccMasterDB.CANCELEDDT = ccm.CANCELEDDT.Value.ToString("MM/dd/yyyy")
            ccMasterDB.AGENTCODE = ccm.AGENTCODE
            ccMasterDB.ORDBACKDAT = String.Empty
            If ccm.ORDBACKDAT IsNot Nothing Then ccMasterDB.ORDBACKDAT = ccm.ORDBACKDAT.Value.ToString("MM/dd/yyyy")
            ccMasterDB.ORDBACKTIM = New Decimal(-1)
            If ccm.ORDBACKTIM IsNot Nothing Then ccMasterDB.ORDBACKTIM = ccm.ORDBACKTIM
            ccMasterDB.DISBURSEDT = String.Empty
            If ccm.DISBURSEDT IsNot Nothing Then ccMasterDB.DISBURSEDT = ccm.DISBURSEDT.Value.ToString("MM/dd/yyyy")
            ccMasterDB.REVERSEMTG = "F"
            If ccm.REVERSEMTG IsNot Nothing Then
                If ccm.REVERSEMTG.GetValueOrDefault() Then ccMasterDB.REVERSEMTG = "T"
            End If
            ccMasterDB.REVMTGAMT = New Decimal(0)
            If ccm.REVMTGAMT IsNot Nothing Then ccMasterDB.REVMTGAMT = ccm.REVMTGAMT
            ' USENEWHUD is converted directly, with no null guard and no default branch.
            ccMasterDB.USENEWHUD = New Decimal(ccm.USENEWHUD)
            ccMasterDB.SSIGNHUD = ccm.SSIGNHUD
            ccMasterDB.BSIGNHUD = ccm.BSIGNHUD
            ccMasterDB.TECHAPPLY = New Decimal(0)
            ' TECHAPPLY is the one flag sent as a number: 1 for True, and 0 for False or null.
            If ccm.TECHAPPLY IsNot Nothing Then If ccm.TECHAPPLY.GetValueOrDefault() Then ccMasterDB.TECHAPPLY = New Decimal(1)
            ccMasterDB.TECHFEE = New Decimal(0)
            If ccm.TECHFEE IsNot Nothing Then ccMasterDB.TECHFEE = ccm.TECHFEE
            ccMasterDB.CPLCITY = ccm.CPLCITY
            ccMasterDB.CPLNAME = ccm.CPLNAME
            ccMasterDB.CPLSTATE = ccm.CPLSTATE
            ccMasterDB.CPLSTRET1 = ccm.CPLSTRET1
            ccMasterDB.CPLSTRET2 = ccm.CPLSTRET2
            ccMasterDB.CPLZIP = ccm.CPLZIP

            ccm = Nothing
        End If

        Return ccMasterDB
    End Function

    ''' <summary>
    ''' Maps one party row with the same defaults as MapCcMaster ("T"/"F" flags, 0 for missing
    ''' numbers). It also builds a combined city, state and zip line.
    ''' </summary>
    Private Function MapBsInfo(entBsInfo As ccLink.BSINFO) As WCFAtoms.BSINFO
        Dim sCity As String = String.Empty
        Dim ccBsInfoDB As New WCFAtoms.BSINFO

        If entBsInfo IsNot Nothing Then
            Dim bs As ccLink.BSINFO = entBsInfo

            ccBsInfoDB.COMPANYID = _clientNo
            ccBsInfoDB.BSFILENO = _fileNo
            ccBsInfoDB.BSFLAG = bs.BSFLAG
            ccBsInfoDB.BSORDER = New Decimal(0)
            If bs.BSORDER IsNot Nothing Then ccBsInfoDB.BSORDER = New Decimal(bs.BSORDER.Value)
            ccBsInfoDB.BSTYPE = bs.BSTYPE
            ccBsInfoDB.BSPREFIX = bs.BSPREFIX
            ccBsInfoDB.BSNAME = bs.BSNAME
            ccBsInfoDB.BSATTACH = bs.BSATTACH
            ccBsInfoDB.BSSSNTAXID = bs.BSSSNTAXID
            ccBsInfoDB.BSVETERAN = "F"
            If bs.BSVETERAN IsNot Nothing Then If bs.BSVETERAN.GetValueOrDefault() Then ccBsInfoDB.BSVETERAN = "T"
            ccBsInfoDB.BSJOINING = bs.BSJOINING
            ccBsInfoDB.BSSTREET = bs.BSSTREET
            sCity = String.Empty
            ' The parts are joined only in order. City "Town", state "ST" and zip "12345" give
            ' "Town, ST  12345", with two spaces before the zip. An empty city drops the whole
            ' line, and an empty state also drops the zip. VB compares a Nothing string as equal
            ' to String.Empty, so null parts count as empty here.
            If bs.BSCITY <> String.Empty Then
                sCity = bs.BSCITY
                If bs.BSSTATE <> String.Empty Then
                    sCity = sCity & ", " & bs.BSSTATE
                    If bs.BSZIP <> String.Empty Then
                        sCity = sCity & "  " & bs.BSZIP
                    End If
                End If
            End If
            ccBsInfoDB.BSCTYSTZIP = sCity
            ccBsInfoDB.BSLASTNAME = bs.BSLASTNAME
            ccBsInfoDB.BSSOUNDEX = bs.BSSOUNDEX
            ccBsInfoDB.INFORMANT = "F"
            If bs.INFORMANT IsNot Nothing Then If bs.INFORMANT.GetValueOrDefault() Then ccBsInfoDB.INFORMANT = "T"
            ccBsInfoDB.INFACCCODE = bs.INFACCCODE
            ccBsInfoDB.INFPASSWRD = bs.INFPASSWRD
            ' Missing notice and foreign values default to 0. BSFOREIGN is converted to an Int32
            ' when present.
            ccBsInfoDB.INFNOTICE = 0
            If bs.INFNOTICE IsNot Nothing Then ccBsInfoDB.INFNOTICE = bs.INFNOTICE
            ccBsInfoDB.BSFIRST = bs.BSFIRST
            ccBsInfoDB.BSMIDDLE = bs.BSMIDDLE
            ccBsInfoDB.BSSUFFIX = bs.BSSUFFIX
            ccBsInfoDB.BSEMAIL1 = bs.BSEMAIL1
            ccBsInfoDB.BSEMAIL2 = bs.BSEMAIL2
            ccBsInfoDB.BSEMAIL3 = bs.BSEMAIL3
            ccBsInfoDB.BSPHONE1 = bs.BSPHONE1
            ccBsInfoDB.BSPHONE2 = bs.BSPHONE2
            ccBsInfoDB.BSPHONE3 = bs.BSPHONE3
            ccBsInfoDB.BSPHONE1EX = bs.BSPHONE1EX
            ccBsInfoDB.BSPHONE2EX = bs.BSPHONE2EX
            ccBsInfoDB.BSPHONE3EX = bs.BSPHONE3EX
            ccBsInfoDB.BSPHONE1TY = bs.BSPHONE1TY
            ccBsInfoDB.BSPHONE2TY = bs.BSPHONE2TY
            ccBsInfoDB.BSPHONE3TY = bs.BSPHONE3TY
            ccBsInfoDB.BSFOREIGN = 0
            If bs.BSFOREIGN IsNot Nothing Then ccBsInfoDB.BSFOREIGN = Convert.ToInt32(bs.BSFOREIGN.Value)
            ccBsInfoDB.BSSIGNHUD = bs.BSSIGNHUD
            ccBsInfoDB.BSGUID = bs.BSGUID
            bs = Nothing
        End If

        Return ccBsInfoDB
    End Function

    ''' <summary>
    ''' Maps one parcel and turns its formatted legal text into plain text. The parcel-number marker
    ''' is then rewritten in that text.
    ''' </summary>
    Private Function MapParcel(entParcel As ccLink.PARCEL) As WCFAtoms.PARCEL
        Dim ccParcelDB As New WCFAtoms.PARCEL

        If entParcel IsNot Nothing Then
            Dim Parcel As ccLink.PARCEL = entParcel

            ccParcelDB.COMPANYID = _clientNo
            ccParcelDB.FILENO = _fileNo
            ccParcelDB.PROPID = New Decimal(0)
            If Parcel.PROPID IsNot Nothing Then ccParcelDB.PROPID = New Decimal(Parcel.PROPID.Value)
            ccParcelDB.TYPECODE = Parcel.TYPECODE
            Dim txt As String = String.Empty
            Dim iPos As Integer 'position of marker [#]
            ' The server text control needs Create before it can load content. Using disposes it
            ' after its plain Text has been read.
            Using Server As New ServerTextControl()
                Server.Create()
                Server.ResetContents()
                Server.Clear()
                ' Text that the helper recognizes as RTF is loaded as RTF. Anything else,
                ' including plain text, is loaded as HTML.
                If welteTix.HelperFunctions.IsRTFText(Parcel.TEXT) Then
                    Server.Load(Parcel.TEXT, StringStreamType.RichTextFormat)
                Else
                    Server.Load(Parcel.TEXT, StringStreamType.HTMLFormat)
                End If
                txt = Server.Text
            End Using
            ' The first "[#]" is removed and every later one becomes "|", so "A[#]B[#]C" turns
            ' into "AB|C". Inserting String.Empty leaves the text as Remove made it.
            iPos = txt.IndexOf("[#]") 'look for our marker
            If iPos <> -1 Then 'marker found
                txt = txt.Remove(iPos, 3).Insert(iPos, String.Empty)
                txt = txt.Replace("[#]", "|")
            End If

            ccParcelDB.TEXT = txt

            Parcel = Nothing
        End If

        Return ccParcelDB
    End Function

    ''' <summary>
    ''' Maps one property row. TAXCATNM is always sent empty, and missing assessment amounts become
    ''' 0.
    ''' </summary>
    Private Function MapProperty(entProperty As ccLink.PROPERTY) As WCFAtoms.PROPERTY
        Dim ccPropertyDB As New WCFAtoms.PROPERTY

        If entProperty IsNot Nothing Then
            Dim Prop As ccLink.PROPERTY = entProperty

            ccPropertyDB.COMPANYID = _clientNo
            ccPropertyDB.PFILENO = _fileNo
            ccPropertyDB.PROPIDENT = New Decimal(0)
            If Prop.PROPIDENT IsNot Nothing Then ccPropertyDB.PROPIDENT = New Decimal(Prop.PROPIDENT.Value)
            ccPropertyDB.PROPSTREET = Prop.PROPSTREET
            ccPropertyDB.PROPCITY = Prop.PROPCITY
            ccPropertyDB.PROPSTATE = Prop.PROPSTATE
            ccPropertyDB.PROPZIP = Prop.PROPZIP
            ccPropertyDB.PROPCOUNTY = Prop.PROPCOUNTY
            ccPropertyDB.PROPTWNSHP = Prop.PROPTWNSHP
            ccPropertyDB.TAXCATNM = String.Empty
            ccPropertyDB.LANDLOT = Prop.LANDLOT
            ccPropertyDB.DISTRICT = Prop.DISTRICT
            ccPropertyDB.SECTION = Prop.SECTION
            ccPropertyDB.BOOKNO = Prop.BOOKNO
            ccPropertyDB.PAGENO = Prop.PAGENO
            ccPropertyDB.LOTNO = Prop.LOTNO
            ccPropertyDB.BLOCKNO = Prop.BLOCKNO
            ccPropertyDB.UNITNO = Prop.UNITNO
            ccPropertyDB.WEEKNO = Prop.WEEKNO
            ccPropertyDB.SUBDCONDO = Prop.SUBDCONDO
            ccPropertyDB.SHORTLEGAL = Prop.SHORTLEGAL
            ccPropertyDB.PROPTAXYR = Prop.PROPTAXYR
            ccPropertyDB.CTYTAXBASE = Prop.CTYTAXBASE
            ccPropertyDB.PARCELID = Prop.PARCELID
            ccPropertyDB.ASESLAND = New Decimal(0)
            If Prop.ASESLAND IsNot Nothing Then ccPropertyDB.ASESLAND = Prop.ASESLAND
            ccPropertyDB.ASESIMPROV = New Decimal(0)
            If Prop.ASESIMPROV IsNot Nothing Then ccPropertyDB.ASESIMPROV = Prop.ASESIMPROV
            ccPropertyDB.ASESOTHER = New Decimal(0)
            If Prop.ASESOTHER IsNot Nothing Then ccPropertyDB.ASESOTHER = Prop.ASESOTHER
            ccPropertyDB.ASESTOTAL = New Decimal(0)
            If Prop.ASESTOTAL IsNot Nothing Then ccPropertyDB.ASESTOTAL = Prop.ASESTOTAL
            ccPropertyDB.ASESTAXES = Prop.ASESTAXES
            ccPropertyDB.ASESINFO = Prop.ASESINFO
            ccPropertyDB.PROPTYPE = Prop.PROPTYPE
            Prop = Nothing
        End If

        Return ccPropertyDB
    End Function

    ''' <summary>
    ''' Maps the commitment and returns it in a one-element list, which the caller turns straight
    ''' into the token's array. A null record yields one blank entry, not an empty list.
    ''' </summary>
    Private Function MapTiCommits(entTiCommits As ccLink.TICOMMIT) As List(Of WCFAtoms.TICOMMIT)
        Dim ccTiCommitsDB As New WCFAtoms.TICOMMIT

        If entTiCommits IsNot Nothing Then
            Dim Ti As ccLink.TICOMMIT = entTiCommits

            ccTiCommitsDB.COMPANYID = _clientNo
            ccTiCommitsDB.FILENO = _fileNo
            ccTiCommitsDB.UWCODE = Ti.UWCODE
            ccTiCommitsDB.UWSTATE = Ti.UWSTATE
            ccTiCommitsDB.UWAREA = Ti.UWAREA
            ccTiCommitsDB.COMMITNO = Ti.COMMITNO
            ccTiCommitsDB.ISSUEDATE = String.Empty
            If Ti.ISSUEDATE IsNot Nothing Then ccTiCommitsDB.ISSUEDATE = Ti.ISSUEDATE.Value.ToString("MM/dd/yyyy")
            ccTiCommitsDB.ISSUETIME = New Decimal(-1)
            If Ti.ISSUETIME IsNot Nothing Then ccTiCommitsDB.ISSUETIME = New Decimal(Ti.ISSUETIME.Value)
            ccTiCommitsDB.EFFDATE = String.Empty
            If Ti.EFFDATE IsNot Nothing Then ccTiCommitsDB.EFFDATE = Ti.EFFDATE.Value.ToString("MM/dd/yyyy")
            ccTiCommitsDB.EFFTIME = New Decimal(-1)
            If Ti.EFFTIME IsNot Nothing Then ccTiCommitsDB.EFFTIME = New Decimal(Ti.EFFTIME.Value)
            ccTiCommitsDB.STATUS = Ti.STATUS
            Ti = Nothing
        End If

        Return (New List(Of WCFAtoms.TICOMMIT)() From {ccTiCommitsDB})
    End Function

    ''' <summary>
    ''' Maps the owner policy with the same conventions. In one case it also reduces PREMIUM by the
    ''' reissue premium.
    ''' </summary>
    Private Function MapTiOwners(entTiOwners As ccLink.TIOWNER) As List(Of WCFAtoms.TIOWNER)
        Dim ccTiOwnersDB As New WCFAtoms.TIOWNER

        If entTiOwners IsNot Nothing Then
            Dim Ti As ccLink.TIOWNER = entTiOwners

            ccTiOwnersDB.COMPANYID = _clientNo
            ccTiOwnersDB.FILENO = _fileNo
            ccTiOwnersDB.UWCODE = Ti.UWCODE
            ccTiOwnersDB.UWSTATE = Ti.UWSTATE
            ccTiOwnersDB.UWAREA = Ti.UWAREA
            ccTiOwnersDB.POLICYNO = Ti.POLICYNO
            ccTiOwnersDB.ESTATETYP = Ti.ESTATETYP
            ccTiOwnersDB.COVERAGE = New Decimal(0)
            If Ti.COVERAGE IsNot Nothing Then ccTiOwnersDB.COVERAGE = Ti.COVERAGE
            ccTiOwnersDB.PREMIUM = New Decimal(0)
            If Ti.PREMIUM IsNot Nothing Then ccTiOwnersDB.PREMIUM = Ti.PREMIUM
            ccTiOwnersDB.REMITTANCE = New Decimal(0)
            If Ti.REMITTANCE IsNot Nothing Then ccTiOwnersDB.REMITTANCE = Ti.REMITTANCE
            ccTiOwnersDB.ISSUEDATE = String.Empty
            If Ti.ISSUEDATE IsNot Nothing Then ccTiOwnersDB.ISSUEDATE = Ti.ISSUEDATE.Value.ToString("MM/dd/yyyy")
            ccTiOwnersDB.ISSUETIME = New Decimal(-1)
            If Ti.ISSUETIME IsNot Nothing Then ccTiOwnersDB.ISSUETIME = New Decimal(Ti.ISSUETIME.Value)
            ccTiOwnersDB.EFFDATE = String.Empty
            If Ti.EFFDATE IsNot Nothing Then ccTiOwnersDB.EFFDATE = Ti.EFFDATE.Value.ToString("MM/dd/yyyy")
            ccTiOwnersDB.EFFTIME = New Decimal(-1)
            If Ti.EFFTIME IsNot Nothing Then ccTiOwnersDB.EFFTIME = New Decimal(Ti.EFFTIME.Value)
            ccTiOwnersDB.INSTRNAME = Ti.INSTRNAME
            ccTiOwnersDB.INSTRDATE = String.Empty
            If Ti.INSTRDATE IsNot Nothing Then ccTiOwnersDB.INSTRDATE = Ti.INSTRDATE.Value.ToString("MM/dd/yyyy")
            ccTiOwnersDB.RECDATE = String.Empty
            If Ti.RECDATE IsNot Nothing Then ccTiOwnersDB.RECDATE = Ti.RECDATE.Value.ToString("MM/dd/yyyy")
            ccTiOwnersDB.RECTIME = New Decimal(-1)
            If Ti.RECTIME IsNot Nothing Then ccTiOwnersDB.RECTIME = New Decimal(Ti.RECTIME.Value)
            ccTiOwnersDB.BOOKNO = Ti.BOOKNO
            ccTiOwnersDB.PAGENO = Ti.PAGENO
            ccTiOwnersDB.SIGNED = Ti.SIGNED
            ccTiOwnersDB.INFO = Ti.INFO
            ccTiOwnersDB.REISSUEYRS = New Decimal(0)
            If Ti.REISSUEYRS IsNot Nothing Then ccTiOwnersDB.REISSUEYRS = New Decimal(Ti.REISSUEYRS.Value)
            ccTiOwnersDB.OWN2COVER = New Decimal(0)
            If Ti.OWN2COVER IsNot Nothing Then ccTiOwnersDB.OWN2COVER = Ti.OWN2COVER
            ccTiOwnersDB.HOMECOVER = New Decimal(0)
            If Ti.HOMECOVER IsNot Nothing Then ccTiOwnersDB.HOMECOVER = Ti.HOMECOVER
            ccTiOwnersDB.HOMEDISCNT = New Decimal(0)
            If Ti.HOMEDISCNT IsNot Nothing Then ccTiOwnersDB.HOMEDISCNT = Ti.HOMEDISCNT
            ccTiOwnersDB.STATUS = Ti.STATUS
            ccTiOwnersDB.RSKPREMIUM = New Decimal(0)
            If Ti.RSKPREMIUM IsNot Nothing Then ccTiOwnersDB.RSKPREMIUM = Ti.RSKPREMIUM

            ccTiOwnersDB.REISSUEAMT = New Decimal(0)
            ' PREMIUM is lowered only when REISSUEAMT is present and not zero and REISSUEAPP is
            ' explicitly False. For example, PREMIUM 1000 with REISSUEPRM 150 sends 850. A null or
            ' True REISSUEAPP keeps the full premium set above.
            If Ti.REISSUEAMT IsNot Nothing Then
                ccTiOwnersDB.REISSUEAMT = Ti.REISSUEAMT
                If Ti.REISSUEAMT.GetValueOrDefault() <> Decimal.Zero Then
                    If Ti.REISSUEAPP IsNot Nothing Then
                        If (Ti.REISSUEAPP.GetValueOrDefault() = False) Then
                            ' entTiOwners and Ti are the same object, so this reads the same
                            ' record as the lines around it.
                            ccTiOwnersDB.PREMIUM = entTiOwners.PREMIUM - entTiOwners.REISSUEPRM
                        End If
                    End If
                End If
            End If

            ccTiOwnersDB.CALCTECODE = New Decimal(0)
            If Ti.CALCTECODE IsNot Nothing Then ccTiOwnersDB.CALCTECODE = New Decimal(Ti.CALCTECODE.Value)
            ccTiOwnersDB.BATCHID = Ti.BATCHID
            ccTiOwnersDB.AGENTCODE = Ti.AGENTCODE
            ccTiOwnersDB.PREVUWAREA = Ti.PREVUWAREA
            ccTiOwnersDB.INSTRNAME2 = Ti.INSTRNAME2
            ccTiOwnersDB.ENCUMAMT2 = New Decimal(0)
            If Ti.ENCUMAMT2 IsNot Nothing Then ccTiOwnersDB.ENCUMAMT2 = Ti.ENCUMAMT2
            ccTiOwnersDB.INSTRDATE2 = String.Empty
            If Ti.INSTRDATE2 IsNot Nothing Then ccTiOwnersDB.INSTRDATE2 = Ti.INSTRDATE2.Value.ToString("MM/dd/yyyy")
            ccTiOwnersDB.RECDATE2 = String.Empty
            If Ti.RECDATE2 IsNot Nothing Then ccTiOwnersDB.RECDATE2 = Ti.RECDATE2.Value.ToString("MM/dd/yyyy")
            ccTiOwnersDB.RECTIME2 = New Decimal(-1)
            If Ti.RECTIME2 IsNot Nothing Then ccTiOwnersDB.RECTIME2 = New Decimal(Ti.RECTIME2.Value)
            ccTiOwnersDB.BOOKNO2 = Ti.BOOKNO2
            ccTiOwnersDB.PAGENO2 = Ti.PAGENO2
            ccTiOwnersDB.INSTRNAME3 = Ti.INSTRNAME3
            ccTiOwnersDB.ENCUMAMT3 = New Decimal(0)
            If Ti.ENCUMAMT3 IsNot Nothing Then ccTiOwnersDB.ENCUMAMT3 = Ti.ENCUMAMT3
            ccTiOwnersDB.INSTRDATE3 = String.Empty
            If Ti.INSTRDATE3 IsNot Nothing Then ccTiOwnersDB.INSTRDATE3 = Ti.INSTRDATE3.Value.ToString("MM/dd/yyyy")
            ccTiOwnersDB.RECDATE3 = String.Empty
            If Ti.RECDATE3 IsNot Nothing Then ccTiOwnersDB.RECDATE3 = Ti.RECDATE3.Value.ToString("MM/dd/yyyy")
            ccTiOwnersDB.RECTIME3 = New Decimal(-1)
            If Ti.RECTIME3 IsNot Nothing Then ccTiOwnersDB.RECTIME3 = New Decimal(Ti.RECTIME3.Value)
            ccTiOwnersDB.BOOKNO3 = Ti.BOOKNO3
            ccTiOwnersDB.PAGENO3 = Ti.PAGENO3

            Ti = Nothing
        End If

        ' Always a single-entry list, blank when the record was null.
        Return (New List(Of WCFAtoms.TIOWNER)() From {ccTiOwnersDB})
    End Function

    ''' <summary>
    ''' Mirrors MapTiOwners field for field and adds the substitution, extension and lease amounts.
    ''' No reissue adjustment is made to the premium.
    ''' </summary>
    Private Function MapTiLenders(entTiLenders As ccLink.TILENDER) As List(Of WCFAtoms.TILENDER)
        Dim ccTiLendersDB As New WCFAtoms.TILENDER

        If entTiLenders IsNot Nothing Then
            Dim Ti As ccLink.TILENDER = entTiLenders

            ccTiLendersDB.COMPANYID = _clientNo
            ccTiLendersDB.FILENO = _fileNo
            ccTiLendersDB.UWCODE = Ti.UWCODE
            ccTiLendersDB.UWSTATE = Ti.UWSTATE
            ccTiLendersDB.UWAREA = Ti.UWAREA
            ccTiLendersDB.POLICYNO = Ti.POLICYNO
            ccTiLendersDB.ESTATETYP = Ti.ESTATETYP
            ccTiLendersDB.COVERAGE = New Decimal(0)
            If Ti.COVERAGE IsNot Nothing Then ccTiLendersDB.COVERAGE = Ti.COVERAGE
            ccTiLendersDB.PREMIUM = New Decimal(0)
            If Ti.PREMIUM IsNot Nothing Then ccTiLendersDB.PREMIUM = Ti.PREMIUM
            ccTiLendersDB.REMITTANCE = New Decimal(0)
            If Ti.REMITTANCE IsNot Nothing Then ccTiLendersDB.REMITTANCE = Ti.REMITTANCE
            ccTiLendersDB.ISSUEDATE = String.Empty
            If Ti.ISSUEDATE IsNot Nothing Then ccTiLendersDB.ISSUEDATE = Ti.ISSUEDATE.Value.ToString("MM/dd/yyyy")
            ccTiLendersDB.ISSUETIME = New Decimal(-1)
            If Ti.ISSUETIME IsNot Nothing Then ccTiLendersDB.ISSUETIME = New Decimal(Ti.ISSUETIME.Value)
            ccTiLendersDB.EFFDATE = String.Empty
            If Ti.EFFDATE IsNot Nothing Then ccTiLendersDB.EFFDATE = Ti.EFFDATE.Value.ToString("MM/dd/yyyy")
            ccTiLendersDB.EFFTIME = New Decimal(-1)
            If Ti.EFFTIME IsNot Nothing Then ccTiLendersDB.EFFTIME = New Decimal(Ti.EFFTIME.Value)
            ccTiLendersDB.INSTRNAME = Ti.INSTRNAME
            ccTiLendersDB.INSTRDATE = String.Empty
            If Ti.INSTRDATE IsNot Nothing Then ccTiLendersDB.INSTRDATE = Ti.INSTRDATE.Value.ToString("MM/dd/yyyy")
            ccTiLendersDB.RECDATE = String.Empty
            If Ti.RECDATE IsNot Nothing Then ccTiLendersDB.RECDATE = Ti.RECDATE.Value.ToString("MM/dd/yyyy")
            ccTiLendersDB.RECTIME = New Decimal(-1)
            If Ti.RECTIME IsNot Nothing Then ccTiLendersDB.RECTIME = New Decimal(Ti.RECTIME.Value)
            ccTiLendersDB.BOOKNO = Ti.BOOKNO
            ccTiLendersDB.PAGENO = Ti.PAGENO
            ccTiLendersDB.SIGNED = Ti.SIGNED
            ccTiLendersDB.INFO = Ti.INFO
            ccTiLendersDB.REISSUEYRS = New Decimal(0)
            If Ti.REISSUEYRS IsNot Nothing Then ccTiLendersDB.REISSUEYRS = New Decimal(Ti.REISSUEYRS.Value)
            ccTiLendersDB.REISSUEAMT = New Decimal(0)
            If Ti.REISSUEAMT IsNot Nothing Then ccTiLendersDB.REISSUEAMT = Ti.REISSUEAMT
            ccTiLendersDB.SUBSTYRS = New Decimal(0)
            If Ti.SUBSTYRS IsNot Nothing Then ccTiLendersDB.SUBSTYRS = New Decimal(Ti.SUBSTYRS.Value)
            ccTiLendersDB.SUBSTAMT = New Decimal(0)
            If Ti.SUBSTAMT IsNot Nothing Then ccTiLendersDB.SUBSTAMT = Ti.SUBSTAMT
            ccTiLendersDB.EXTENINC = New Decimal(0)
            If Ti.EXTENINC IsNot Nothing Then ccTiLendersDB.EXTENINC = Ti.EXTENINC
            ccTiLendersDB.EXTENDIS = New Decimal(0)
            If Ti.EXTENDIS IsNot Nothing Then ccTiLendersDB.EXTENDIS = New Decimal(Ti.EXTENDIS.Value)
            ccTiLendersDB.MTGSECOND = Ti.MTGSECOND
            ccTiLendersDB.LEASEAMT = New Decimal(0)
            If Ti.LEASEAMT IsNot Nothing Then ccTiLendersDB.LEASEAMT = Ti.LEASEAMT
            ccTiLendersDB.OWN2COVER = New Decimal(0)
            If Ti.OWN2COVER IsNot Nothing Then ccTiLendersDB.OWN2COVER = Ti.OWN2COVER
            ccTiLendersDB.HOMECOVER = New Decimal(0)
            If Ti.HOMECOVER IsNot Nothing Then ccTiLendersDB.HOMECOVER = Ti.HOMECOVER
            ccTiLendersDB.HOMEDISCNT = New Decimal(0)
            If Ti.HOMEDISCNT IsNot Nothing Then ccTiLendersDB.HOMEDISCNT = Ti.HOMEDISCNT
            ccTiLendersDB.STATUS = Ti.STATUS
            ccTiLendersDB.RSKPREMIUM = New Decimal(0)
            If Ti.RSKPREMIUM IsNot Nothing Then ccTiLendersDB.RSKPREMIUM = Ti.RSKPREMIUM
            ccTiLendersDB.CALCTECODE = New Decimal(0)
            If Ti.CALCTECODE IsNot Nothing Then ccTiLendersDB.CALCTECODE = New Decimal(Ti.CALCTECODE.Value)
            ccTiLendersDB.BATCHID = Ti.BATCHID
            ccTiLendersDB.AGENTCODE = Ti.AGENTCODE
            ccTiLendersDB.PREVUWAREA = Ti.PREVUWAREA
            ccTiLendersDB.INSTRNAME2 = Ti.INSTRNAME2
            ccTiLendersDB.ENCUMAMT2 = New Decimal(0)
            If Ti.ENCUMAMT2 IsNot Nothing Then ccTiLendersDB.ENCUMAMT2 = Ti.ENCUMAMT2
            ccTiLendersDB.INSTRDATE2 = String.Empty
            If Ti.INSTRDATE2 IsNot Nothing Then ccTiLendersDB.INSTRDATE2 = Ti.INSTRDATE2.Value.ToString("MM/dd/yyyy")
            ccTiLendersDB.RECDATE2 = String.Empty
            If Ti.RECDATE2 IsNot Nothing Then ccTiLendersDB.RECDATE2 = Ti.RECDATE2.Value.ToString("MM/dd/yyyy")
            ccTiLendersDB.RECTIME2 = New Decimal(-1)
            If Ti.RECTIME2 IsNot Nothing Then ccTiLendersDB.RECTIME2 = New Decimal(Ti.RECTIME2.Value)
            ccTiLendersDB.BOOKNO2 = Ti.BOOKNO2
            ccTiLendersDB.PAGENO2 = Ti.PAGENO2
            ccTiLendersDB.INSTRNAME3 = Ti.INSTRNAME3
            ccTiLendersDB.ENCUMAMT3 = New Decimal(0)
            If Ti.ENCUMAMT3 IsNot Nothing Then ccTiLendersDB.ENCUMAMT3 = Ti.ENCUMAMT3
            ccTiLendersDB.INSTRDATE3 = String.Empty
            If Ti.INSTRDATE3 IsNot Nothing Then ccTiLendersDB.INSTRDATE3 = Ti.INSTRDATE3.Value.ToString("MM/dd/yyyy")
            ccTiLendersDB.RECDATE3 = String.Empty
            If Ti.RECDATE3 IsNot Nothing Then ccTiLendersDB.RECDATE3 = Ti.RECDATE3.Value.ToString("MM/dd/yyyy")
            ccTiLendersDB.RECTIME3 = New Decimal(-1)
            If Ti.RECTIME3 IsNot Nothing Then ccTiLendersDB.RECTIME3 = New Decimal(Ti.RECTIME3.Value)
            ccTiLendersDB.BOOKNO3 = Ti.BOOKNO3
            ccTiLendersDB.PAGENO3 = Ti.PAGENO3

            Ti = Nothing
        End If

        Return (New List(Of WCFAtoms.TILENDER)() From {ccTiLendersDB})
    End Function

    ''' <summary>
    ''' Maps one corporation row. Its CORPFILENO comes from the record itself, whereas the other
    ''' mappers write _fileNo.
    ''' </summary>
    Private Function MapBsCorp(entBsCorp As ccLink.BSCORP) As WCFAtoms.BSCORP
        'Map Bs Corp
        Dim ccBsCorpDB As New WCFAtoms.BSCORP

        If entBsCorp IsNot Nothing Then
            Dim Bs As ccLink.BSCORP = entBsCorp

            ccBsCorpDB.COMPANYID = _clientNo
            ccBsCorpDB.CORPFILENO = Bs.CORPFILENO
            ccBsCorpDB.CORPFLAG = Bs.CORPFLAG
            ccBsCorpDB.CORPORDER = New Decimal(0)
            If Bs.CORPORDER IsNot Nothing Then ccBsCorpDB.CORPORDER = New Decimal(Bs.CORPORDER.Value)
            ccBsCorpDB.CORPNAME = Bs.CORPNAME
            ccBsCorpDB.CORPSIGN1 = Bs.CORPSIGN1
            ccBsCorpDB.CORPSIGN2 = Bs.CORPSIGN2
            ccBsCorpDB.CORPSIGN3 = Bs.CORPSIGN3
            ccBsCorpDB.CORPTITLE1 = Bs.CORPTITLE1
            ccBsCorpDB.CORPTITLE2 = Bs.CORPTITLE2
            ccBsCorpDB.CORPTITLE3 = Bs.CORPTITLE3

            Bs = Nothing
        End If
        Return ccBsCorpDB
    End Function
#End Region

    ''' <summary>
    ''' The fourth cell of the clicked row must hold the numeric atom id for CInt to succeed. The
    ''' current column's name is passed as the operation, so the command columns need the names
    ''' "Save" and "View" for WriteLetter to write anything.
    ''' </summary>
    Private Sub RadGridView1_CommandCellClick(sender As Object, e As EventArgs) Handles RadGridView1.CommandCellClick
        Dim seed = CInt(CType(sender, GridCommandCellElement).RowInfo.Cells(3).Value)
        Dim Operation = CType(RadGridView1.CurrentColumn, GridViewDataColumn).Name

        WriteLetter(Operation, seed)
    End Sub

    ''' <summary>
    ''' Replaces characters that Windows forbids in file names: "12/34:5" becomes "12!34^5", and
    ''' "&lt;x&gt;" becomes "(x)". The input is trimmed, and an empty result is returned as is. The
    ''' backslash is not mapped; WriteLetter handles it through Path.GetFileName.
    ''' </summary>
    Public Function ValidFileName(ByVal sFileNumber As String) As String
        Dim sFileName As String = sFileNumber.Trim()
        If sFileName.Length = 0 Then
            Return sFileName
        Else
            sFileName = sFileName.Replace("/", "!")
            sFileName = sFileName.Replace("|", "#")
            sFileName = sFileName.Replace("?", "$")
            sFileName = sFileName.Replace("*", "%")
            sFileName = sFileName.Replace(":", "^")
            sFileName = sFileName.Replace("<", "(")
            sFileName = sFileName.Replace(">", ")")
            sFileName = sFileName.Replace("""", "_")
            Return sFileName
        End If
    End Function

    ''' <summary>
    ''' Fetches one atom by id with "GetAnAtom" and writes its bytes to a file. "Save" lets the user
    ''' choose the location. "View" writes into the file's archive folder and opens the file with
    ''' its default program. Returns False when the reply is empty, the blob has no bytes, the name
    ''' would land outside the archive folder or the dialog is cancelled, and True after an
    ''' unrecognized operation name. Exceptions are shown and give False.
    ''' </summary>
    Public Function WriteLetter(ByVal operation As String, ByVal seed As Long) As Boolean
        Dim success As Boolean

        Try
            Dim aToken As msToken = GetNewToken()

            ' The Long id is converted implicitly to the text that Args holds.
            aToken.Args = seed
            aToken.Command = "GetAnAtom"

            ' Get a new token from the master above
            aToken = TokenizeToken(aToken)

            ' Same rule as in LoadDocuments: a missing or -1 ResultsNumber means no document came
            ' back.
            If aToken.ResultsNumber Is Nothing OrElse CDbl(aToken.ResultsNumber) = -1 Then
                Return (False)
            End If

            Dim doc As msTokenAtoms = DeserializeTokenResults(aToken.Results)
            If doc Is Nothing Then Return (False)
            ' A single-atom reply carries its bytes in VBlob. A zero-length blob is not written.
            If doc.atom.VBlob.Length = 0 Then Return (False)

            ' The folder is _dataPath, then "ARCHIVE DOCUMENTS\", then the file number made valid
            ' by HelperFunctions, then a trailing separator. It is created on first use.
            Dim path As String = _dataPath + "ARCHIVE DOCUMENTS\" + HelperFunctions.ValidFileName(_fileNo) + "\"
            If Not IO.Directory.Exists(path) Then
                IO.Directory.CreateDirectory(path)
            End If
            ' The description is first made valid, then reduced to its last path segment, so
            ' "sub\deed.pdf" becomes "deed.pdf" inside the archive folder.
            Dim filename As String = IO.Path.Combine(path, IO.Path.GetFileName(ValidFileName(doc.atom.Description)))
            ' Comparing full paths rejects a name that resolves outside the archive folder. A
            ' description of "..", for example, points at the parent folder and returns False.
            If Not IO.Path.GetFullPath(filename).StartsWith(IO.Path.GetFullPath(path), StringComparison.OrdinalIgnoreCase) Then
                Return (False)
            End If

            Select Case operation
                Case "Save"
                    Using sfd As New SaveFileDialog()
                        sfd.DefaultExt = ".pdf"
                        ' The dialog opens in the archive folder with the atom's name filled in,
                        ' but the user may pick any folder and name.
                        sfd.InitialDirectory = path
                        sfd.FileName = IO.Path.GetFileName(filename)
                        sfd.OverwritePrompt = True
                        sfd.Filter = "PDF files (*.pdf)|*.pdf"
                        If sfd.ShowDialog <> DialogResult.OK Then Return (False)
                        filename = sfd.FileName
                    End Using

                    ' FileMode.CreateNew fails when the file exists, so an existing file is first
                    ' made writable by resetting its attributes and then deleted.
                    If IO.File.Exists(filename) Then
                        IO.File.SetAttributes(filename, IO.FileAttributes.Normal)
                        IO.File.Delete(filename)
                    End If

                    Using fs As New IO.FileStream(filename, IO.FileMode.CreateNew)
                        fs.Write(doc.atom.VBlob, 0, doc.atom.VBlob.Length)
                        fs.Flush()
                    End Using

                Case "View"
                    ' The archive copy is always overwritten, so the file that opens matches the
                    ' bytes just fetched.
                    If IO.File.Exists(filename) Then
                        IO.File.SetAttributes(filename, IO.FileAttributes.Normal)
                        IO.File.Delete(filename)
                    End If

                    Using fs As New IO.FileStream(filename, IO.FileMode.CreateNew)
                        fs.Write(doc.atom.VBlob, 0, doc.atom.VBlob.Length)
                        fs.Flush()
                    End Using
                    ' Process.Start opens the file with the program Windows associates with its
                    ' extension.
                    Process.Start(filename)
            End Select

            success = True
        Catch ex As Exception
            MessageBox.Show(String.Format("An Error occurred...{0}{1}", vbNewLine, ex.Message))
            success = False
        End Try

        Return (success)
    End Function

    Private Sub uxRefreshDocuments_Click(sender As Object, e As EventArgs) Handles uxRefreshDocuments.Click
        ' A click while a load is still running is ignored, so only one worker refills the
        ' _docs list at a time.
        If DocumentsLoading IsNot Nothing AndAlso DocumentsLoading.IsBusy Then Exit Sub
        ' Assigning to the WithEvents field unhooks the finished worker and hooks DoWork and
        ' RunWorkerCompleted to the new one.
        DocumentsLoading = New BackgroundWorker()
        DocumentsLoading.RunWorkerAsync()
    End Sub

    Private Sub DocumentsLoading_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles DocumentsLoading.DoWork
        ' LoadDocuments runs on a pool thread. It touches only _docs and the service, not the
        ' grid.
        LoadDocuments()
    End Sub

    Private Sub DocumentsLoading_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles DocumentsLoading.RunWorkerCompleted
        Try
            ' Clearing DataSource first makes the grid rebind, since the same list instance is
            ' reused on every load. Exceptions during binding are ignored.
            RadGridView1.DataSource = Nothing
            RadGridView1.DataSource = _docs
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs for each visible cell. For the docname column it shows an icon matching the file's
    ''' extension, caching one bitmap per extension in the host form's ImageList. Other cells get
    ''' their image settings reset, because the grid reuses cell elements across columns as it
    ''' scrolls.
    ''' </summary>
    Private Sub RadGridView1_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles RadGridView1.CellFormatting
        If e.Column.Name.ToLower = "docname" Then
            Dim fileExt As String = Path.GetExtension(e.CellElement.Text)
            ' GetExtension returns "" for a name without an extension, which becomes "." here, so
            ' all such files share one icon. ".pdf" already has its dot and is left alone.
            If fileExt.IndexOf(".") = -1 Then
                fileExt = "." & fileExt
            End If
            ' The host form is looked up five parents up. At any other depth TryCast yields
            ' Nothing: no icon is set, though alignment and text relation still are.
            Dim frmMain As CplJacketsForm = TryCast(Me.Parent.Parent.Parent.Parent.Parent, CplJacketsForm)
            If frmMain IsNot Nothing Then
                ' Each extension's icon is fetched from IconClass only once and then reused from
                ' the ImageList by key.
                If Not frmMain.ImageList1.Images.ContainsKey(fileExt) Then
                    frmMain.ImageList1.Images.Add(fileExt, welteTix.IconClass.GetSmallIconFromExtension(fileExt).ToBitmap)
                End If
                CType(e.CellElement, LightVisualElement).Image = frmMain.ImageList1.Images(fileExt)
            End If
            CType(e.CellElement, LightVisualElement).ImageAlignment = ContentAlignment.MiddleLeft
            CType(e.CellElement, LightVisualElement).TextImageRelation = TextImageRelation.ImageBeforeText
        Else
            ' Local values are cleared so that a reused element does not keep the icon set for
            ' docname.
            e.CellElement.ResetValue(LightVisualElement.ImageProperty, ValueResetFlags.Local)
            e.CellElement.ResetValue(LightVisualElement.ImageAlignmentProperty, ValueResetFlags.Local)
            e.CellElement.ResetValue(LightVisualElement.TextImageRelationProperty, ValueResetFlags.Local)
        End If
        ' Command cells whose button already has an image lose their fill and border, so only the
        ' image is drawn.
        If e.CellElement.[GetType]() = GetType(GridCommandCellElement) Then
            Dim gc = TryCast(e.CellElement, GridCommandCellElement)
            If gc IsNot Nothing Then
                If CType(e.CellElement.Children(0), RadButtonElement).Image IsNot Nothing Then
                    gc.CommandButton.ButtonFillElement.Visibility = ElementVisibility.Collapsed
                    gc.CommandButton.BorderElement.Visibility = ElementVisibility.Collapsed
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps the waiting bar centered over the browser. With browser Top 0 and Height 400 and a bar
    ''' Height of 20, the bar's Top is 0 + (200 − 10) = 190. Left is worked out the same way from
    ''' the widths.
    ''' </summary>
    Private Sub chromeBrowser_Resize(sender As Object, e As EventArgs) Handles chromeBrowser.Resize
        uxLoadingWaitingBar.Top = CInt(chromeBrowser.Top + (chromeBrowser.Height / 2 - uxLoadingWaitingBar.Height / 2))
        uxLoadingWaitingBar.Left = CInt(chromeBrowser.Left + (chromeBrowser.Width / 2 - uxLoadingWaitingBar.Width / 2))
    End Sub

    ''' <summary>
    ''' This handler and the other browser handlers below only write the event name to the console.
    ''' The exception is LoadingStateChanged, which also sets hideWaiting.
    ''' </summary>
    Private Sub chromeBrowser_AddressChanged(sender As Object, e As CefSharp.AddressChangedEventArgs) Handles chromeBrowser.AddressChanged
        Console.WriteLine("AddressChanged")
    End Sub

    Private Sub chromeBrowser_ConsoleMessage(sender As Object, e As CefSharp.ConsoleMessageEventArgs) Handles chromeBrowser.ConsoleMessage
        Console.WriteLine("ConsoleMessage")
    End Sub

    Private Sub chromeBrowser_FrameLoadEnd(sender As Object, e As CefSharp.FrameLoadEndEventArgs) Handles chromeBrowser.FrameLoadEnd
        Console.WriteLine("FrameLoadEnd")
    End Sub

    Private Sub chromeBrowser_FrameLoadStart(sender As Object, e As CefSharp.FrameLoadStartEventArgs) Handles chromeBrowser.FrameLoadStart
        Console.WriteLine("FrameLoadStart")
    End Sub

    Private Sub chromeBrowser_GiveFeedback(sender As Object, e As System.Windows.Forms.GiveFeedbackEventArgs) Handles chromeBrowser.GiveFeedback
        Console.WriteLine("GiveFeedback")
    End Sub

    ''' <summary>
    ''' CefSharp raises this event off the UI thread. The handler only sets a flag, and the visible
    ''' change happens later in WebPageLoading_RunWorkerCompleted on the UI thread.
    ''' </summary>
    Private Sub chromeBrowser_LoadingStateChanged(sender As Object, e As CefSharp.LoadingStateChangedEventArgs) Handles chromeBrowser.LoadingStateChanged
        Console.WriteLine("LoadingStateChanged")
        If Not e.IsLoading Then
            hideWaiting = True
        End If
    End Sub

    Private Sub chromeBrowser_LocationChanged(sender As Object, e As EventArgs) Handles chromeBrowser.LocationChanged
        Console.WriteLine("LocationChanged")
    End Sub

    Private Sub chromeBrowser_StatusMessage(sender As Object, e As CefSharp.StatusMessageEventArgs) Handles chromeBrowser.StatusMessage
        Console.WriteLine("StatusMessage")
    End Sub

    Private Sub chromeBrowser_TextChanged(sender As Object, e As EventArgs) Handles chromeBrowser.TextChanged
        Console.WriteLine("TextChanged")
    End Sub

    Private Sub chromeBrowser_TitleChanged(sender As Object, e As CefSharp.TitleChangedEventArgs) Handles chromeBrowser.TitleChanged
        Console.WriteLine("TitleChanged")
    End Sub

    ''' <summary>
    ''' Checks the flag every 1.2 seconds, so the bar can stay up for about that long after the page
    ''' is ready. The loop has no timeout and ends only after LoadingStateChanged reports that
    ''' loading stopped.
    ''' </summary>
    Private Sub WebPageLoading_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles WebPageLoading.DoWork
        While Not hideWaiting
            System.Threading.Thread.Sleep(1200)
        End While
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after the poll loop ends. It hides, stops and resets the waiting bar,
    ''' then repaints the control.
    ''' </summary>
    Private Sub WebPageLoading_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles WebPageLoading.RunWorkerCompleted
        Try
            uxLoadingWaitingBar.Visible = False
            uxLoadingWaitingBar.StopWaiting()
            uxLoadingWaitingBar.ResetWaiting()
            Me.Refresh()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CallServicesThread_DoWork(sender As Object, e As ComponentModel.DoWorkEventArgs) Handles CallServicesThread.DoWork
        Dim aToken As msToken = GetNewToken()
        aToken.Args = "@CCLinks"
        aToken.Command = "GetAtomBy"
        aToken = TokenizeToken(aToken)
        ' TokenizeToken has already shown the error when it returns Nothing.
        If aToken Is Nothing Then Exit Sub
        ' A missing ResultsNumber hits the first case. -1 means the service reported a failure
        ' whose text is in Results. Any other value means the atom was found.
        Select Case aToken.ResultsNumber
            Case Nothing
                MessageBox.Show("An Error has occurred." & vbNewLine & vbNewLine &
                                "Token.ResultsNumber Is undefined")
                Exit Sub
            Case -1
                MessageBox.Show("An Error has occurred Loading Credentials." & vbNewLine & vbNewLine _
                                & aToken.Results)
                Exit Sub
            Case Else
                ' Get CCLinks Credentials

                Dim credentials As msTokenAtoms = DeserializeTokenResults(aToken.Results)
                ' A reply that cannot be deserialized, or that holds no atom, stops the upload
                ' before CallServices runs.
                If credentials IsNot Nothing Then
                    If credentials.atom Is Nothing Then
                        MessageBox.Show("Could Not retrieve Link ID.")
                        Return
                    Else
                        ' The AtomID of the "@CCLinks" atom becomes the BrariZas value in the
                        ' URL.
                        _ccLinkId = credentials.atom.AtomID.ToString()
                    End If
                Else
                    MessageBox.Show("Could Not retrieve Link ID.")
                    Return
                End If
        End Select

        ' CallServices runs only after _ccLinkId has been set here, so the URL built later carries
        ' the fetched link id.
        e.Result = CallServices()
    End Sub

    ''' <summary>
    ''' Runs on the UI thread. A -1 reply to "CCMasterPut" shows the service's description.
    ''' Otherwise the returned ResultsNumber becomes the Atom value of the page URL.
    ''' </summary>
    Private Sub CallServicesThread_RunWorkerCompleted(sender As Object, e As ComponentModel.RunWorkerCompletedEventArgs) Handles CallServicesThread.RunWorkerCompleted
        ' TryCast yields Nothing when DoWork left early, and then nothing below runs.
        Dim aToken As msToken = TryCast(e.Result, msToken)

        If aToken IsNot Nothing Then
            ' Here the check is against the text "-1".
            If aToken.ResultsNumber = CStr(-1) Then
                MessageBox.Show("An error has occurred. Token.ResultsNumber = -1." & vbNewLine & vbNewLine &
                                aToken.ResultsDescription)
                Exit Sub
            End If
            Try
                ' For this one client number, the page opens in the system's default browser
                ' through Process.Start and the host form is closed. Every other client sees the
                ' page in the embedded browser.
                If _clientNo = "9012005" Then
                    Process.Start(String.Format("{0}?BrariZas={1}&Atom={2}",
                                  ConfigurationManager.AppSettings("WebLinkAPI").ToString(),
                                  _ccLinkId,
                                  aToken.ResultsNumber.ToString()))
                    Me.ParentForm.Close()
                Else
                    ' The URL is "base?BrariZas={link id}&Atom={ResultsNumber}", e.g. link id
                    ' 42 and atom 7 give "base?BrariZas=42&Atom=7". WebLinkAPI must exist in
                    ' the app settings; otherwise the exception is swallowed and no page loads.
                    chromeBrowser.Load(String.Format("{0}?BrariZas={1}&Atom={2}",
                                                     ConfigurationManager.AppSettings("WebLinkAPI").ToString(),
                                                     _ccLinkId,
                                                     aToken.ResultsNumber.ToString()))
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub chromeBrowser_IsBrowserInitializedChanged(sender As Object, e As EventArgs) Handles chromeBrowser.IsBrowserInitializedChanged
        Console.WriteLine("IsBrowserInitializedChanged")
    End Sub
    Private Sub RadGridView1_Click(sender As Object, e As EventArgs) Handles RadGridView1.Click
    End Sub
End Class
