' Forwards the calls of the ITelteNex service contract to the remote service through the WCF
' channel that ClientBase keeps. Nearly every method hands its arguments, unchanged and in the
' same order, to MyBase.Channel and returns whatever comes back. Most operations have two forms: a
' blocking one and a Task-returning one. The UpdateRequiredItemForClientID overloads that take
' plain arguments are the only methods that build a request object themselves, and they send it
' through the interface's message-contract member. All methods on one instance share its single
' channel, so after that channel enters the Faulted state, later calls on the same client fail
' until a new client is created.
Imports System.ComponentModel
Imports System.ServiceModel


Namespace ccLink
    
    Partial Public Class TelteNexClient
        Inherits System.ServiceModel.ClientBase(Of welteTix.ccLink.ITelteNex)
        Implements welteTix.ccLink.ITelteNex
        
        ''' <summary>
        ''' Sends both the String FileNo/ClientNo pair and the numeric CCMasterID, together with
        ''' partner. Nothing is checked or normalised here, so an empty or Nothing string reaches
        ''' the channel exactly as the caller gave it, and the array comes back as the channel
        ''' returns it.
        ''' </summary>
        Public Function GetRecordingOrdersByCCMasterIDAndPartner(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String) As welteTix.ccLink.tblErecordingOrder() Implements welteTix.ccLink.ITelteNex.GetRecordingOrdersByCCMasterIDAndPartner
            ' MyBase.Channel is the ITelteNex proxy that ClientBase owns. If Open was not called,
            ' the first call made through it opens the client, so this line can raise connection
            ' and endpoint errors as well as faults returned by the service.
            Return MyBase.Channel.GetRecordingOrdersByCCMasterIDAndPartner(FileNo, ClientNo, CCMasterID, partner)
        End Function
        
        ''' <summary>
        ''' Returns the channel's task without awaiting it and without catching anything. A caller
        ''' should therefore expect errors both from this call and from the await, and must await
        ''' before using the array.
        ''' </summary>
        Public Function GetRecordingOrdersByCCMasterIDAndPartnerAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblErecordingOrder()) Implements welteTix.ccLink.ITelteNex.GetRecordingOrdersByCCMasterIDAndPartnerAsync
            Return MyBase.Channel.GetRecordingOrdersByCCMasterIDAndPartnerAsync(FileNo, ClientNo, CCMasterID, partner)
        End Function
        
        ''' <summary>
        ''' Forwards fourteen arguments by position, ten of them Strings. Swapping two of them at a
        ''' call site, such as docName and docType, still compiles and sends each value under the
        ''' other's parameter, so named arguments are the safer way to call it. Note that orderID is
        ''' a String here.
        ''' </summary>
        Public Function SaveRecordingOrderForACCMasterID(ByVal FileNo As String, ByVal ClientID As Integer, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal docName As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal recordableDocSeqIdentifier As String, ByVal rejectionReason As String, ByVal launchURI As String, ByVal eRecordingRequestContent As String) As Boolean Implements welteTix.ccLink.ITelteNex.SaveRecordingOrderForACCMasterID
            Return MyBase.Channel.SaveRecordingOrderForACCMasterID(FileNo, ClientID, ccMasterID, orderID, status, userEmail, docName, partner, docType, docIdentifier, recordableDocSeqIdentifier, rejectionReason, launchURI, eRecordingRequestContent)
        End Function
        
        ''' <summary>
        ''' The parameter list must stay identical to the blocking version and to ITelteNex. Each
        ''' method is bound to its interface member through Implements, so a change made to only one
        ''' of the three stops the class from compiling.
        ''' </summary>
        Public Function SaveRecordingOrderForACCMasterIDAsync(ByVal FileNo As String, ByVal ClientID As Integer, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal docName As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal recordableDocSeqIdentifier As String, ByVal rejectionReason As String, ByVal launchURI As String, ByVal eRecordingRequestContent As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.SaveRecordingOrderForACCMasterIDAsync
            Return MyBase.Channel.SaveRecordingOrderForACCMasterIDAsync(FileNo, ClientID, ccMasterID, orderID, status, userEmail, docName, partner, docType, docIdentifier, recordableDocSeqIdentifier, rejectionReason, launchURI, eRecordingRequestContent)
        End Function
        
        ''' <summary>
        ''' Unlike the save call, this method takes orderID as an Integer and identifies the client
        ''' by the String ClientNo rather than the Integer ClientID. A caller holding the String
        ''' orderID used at save time must convert it first, and the conversion throws in the
        ''' caller, before the channel is reached, if the text is not numeric.
        ''' </summary>
        Public Function updateRecordingOrderForACCMasterIDAndOrderIDAndDocIdentifier(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As Integer, ByVal status As String, ByVal docIdentifier As String, ByVal recordableDocSeqIdentifier As String, ByVal rejectionReason As String) As Boolean Implements welteTix.ccLink.ITelteNex.updateRecordingOrderForACCMasterIDAndOrderIDAndDocIdentifier
            Return MyBase.Channel.updateRecordingOrderForACCMasterIDAndOrderIDAndDocIdentifier(FileNo, ClientNo, ccMasterID, orderID, status, docIdentifier, recordableDocSeqIdentifier, rejectionReason)
        End Function
        
        ''' <summary>
        ''' The Boolean arrives as the task's result. Nothing here interprets False, so whatever the
        ''' service means by it passes to the caller unchanged.
        ''' </summary>
        Public Function updateRecordingOrderForACCMasterIDAndOrderIDAndDocIdentifierAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As Integer, ByVal status As String, ByVal docIdentifier As String, ByVal recordableDocSeqIdentifier As String, ByVal rejectionReason As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.updateRecordingOrderForACCMasterIDAndOrderIDAndDocIdentifierAsync
            Return MyBase.Channel.updateRecordingOrderForACCMasterIDAndOrderIDAndDocIdentifierAsync(FileNo, ClientNo, ccMasterID, orderID, status, docIdentifier, recordableDocSeqIdentifier, rejectionReason)
        End Function
        
        ''' <summary>
        ''' Takes only orderID, status and ClientID, with no ccMasterID or file number. orderID is a
        ''' String here, as in SaveRecordingOrderForACCMasterID, not an Integer as in the update
        ''' above.
        ''' </summary>
        Public Function UpdateERecordingPackageByPackageId(ByVal orderID As String, ByVal status As String, ByVal ClientID As Integer) As Boolean Implements welteTix.ccLink.ITelteNex.UpdateERecordingPackageByPackageId
            Return MyBase.Channel.UpdateERecordingPackageByPackageId(orderID, status, ClientID)
        End Function
        
        Public Function UpdateERecordingPackageByPackageIdAsync(ByVal orderID As String, ByVal status As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.UpdateERecordingPackageByPackageIdAsync
            Return MyBase.Channel.UpdateERecordingPackageByPackageIdAsync(orderID, status, ClientID)
        End Function
        
        ''' <summary>
        ''' The order is ccMasterID (Long) then ClientID (Integer), while
        ''' insertIntoTblTitleSearchDocument puts ClientID first. With Option Strict off, a swapped
        ''' call still compiles because the Long narrows into ClientID, so check the argument order
        ''' at each call site.
        ''' </summary>
        Public Function UpdatePolicyNoForACCMasterID(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal policyNo As String, ByVal tiType As String) As Boolean Implements welteTix.ccLink.ITelteNex.UpdatePolicyNoForACCMasterID
            Return MyBase.Channel.UpdatePolicyNoForACCMasterID(ccMasterID, ClientID, policyNo, tiType)
        End Function
        
        ''' <summary>
        ''' Forwards the same four values as the blocking form. tiType is passed as plain text with
        ''' no check here.
        ''' </summary>
        Public Function UpdatePolicyNoForACCMasterIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal policyNo As String, ByVal tiType As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.UpdatePolicyNoForACCMasterIDAsync
            Return MyBase.Channel.UpdatePolicyNoForACCMasterIDAsync(ccMasterID, ClientID, policyNo, tiType)
        End Function
        
        ''' <summary>
        ''' EditorBrowsableState.Advanced hides this message-contract overload from IntelliSense in
        ''' editors set to hide advanced members, which steers callers to the three-argument form.
        ''' The attribute has no effect at run time.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateRequiredItemForClientID(ByVal request As welteTix.ccLink.UpdateRequiredItemForClientIDRequest) As welteTix.ccLink.UpdateRequiredItemForClientIDResponse Implements welteTix.ccLink.ITelteNex.UpdateRequiredItemForClientID
            ' This is the member the interface actually declares. Both the request and the
            ' response are whole message objects, and the Boolean outcome sits in the response's
            ' UpdateRequiredItemForClientIDResult property.
            Return MyBase.Channel.UpdateRequiredItemForClientID(request)
        End Function
        
        ''' <summary>
        ''' This convenience overload is not bound to ITelteNex, so code typed against the interface
        ''' cannot see it. Only callers that hold a TelteNexClient reference can use this Boolean
        ''' form.
        ''' </summary>
        Public Function UpdateRequiredItemForClientID(ByVal ClientID As Integer, ByVal payOffReqdId As Integer, ByVal payOffReqdDays As String) As Boolean
            ' A new request object is built on every call, so nothing is shared between calls. Any
            ' request member not assigned below keeps whatever value the request's constructor
            ' gives it.
            Dim inValue As welteTix.ccLink.UpdateRequiredItemForClientIDRequest = New welteTix.ccLink.UpdateRequiredItemForClientIDRequest()
            ' The three arguments map one to one onto request members of the same name.
            ' payOffReqdDays is a String while payOffReqdId is an Integer, so the days travel as
            ' text, for example "30" rather than 30.
            inValue.ClientID = ClientID
            inValue.payOffReqdId = payOffReqdId
            inValue.payOffReqdDays = payOffReqdDays
            ' The cast routes the call through the ITelteNex member, which is the
            ' message-contract overload above. This Boolean overload implements nothing on the
            ' interface. If the channel throws, the exception passes straight out and retVal is
            ' never read.
            Dim retVal As welteTix.ccLink.UpdateRequiredItemForClientIDResponse = CType(Me,ITelteNex).UpdateRequiredItemForClientID(inValue)
            ' Unwraps the Boolean from the response message, so callers get the same kind of
            ' result as the other update methods in this file.
            Return retVal.UpdateRequiredItemForClientIDResult
        End Function
        
        ''' <summary>
        ''' Hidden as Advanced from IntelliSense, like the blocking message-contract overload. Its
        ''' task resolves to the whole response object, not to a Boolean.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateRequiredItemForClientIDAsync(ByVal request As welteTix.ccLink.UpdateRequiredItemForClientIDRequest) As System.Threading.Tasks.Task(Of welteTix.ccLink.UpdateRequiredItemForClientIDResponse) Implements welteTix.ccLink.ITelteNex.UpdateRequiredItemForClientIDAsync
            Return MyBase.Channel.UpdateRequiredItemForClientIDAsync(request)
        End Function
        
        ''' <summary>
        ''' Unlike its blocking sibling, this overload does not unwrap the result. Its task resolves
        ''' to the response message, so the caller must read UpdateRequiredItemForClientIDResult
        ''' after awaiting to get the Boolean.
        ''' </summary>
        Public Function UpdateRequiredItemForClientIDAsync(ByVal ClientID As Integer, ByVal payOffReqdId As Integer, ByVal payOffReqdDays As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.UpdateRequiredItemForClientIDResponse)
            ' Fills the request exactly as the blocking overload does. If members are added to the
            ' request, both overloads need the same assignments so the two forms keep sending the
            ' same data.
            Dim inValue As welteTix.ccLink.UpdateRequiredItemForClientIDRequest = New welteTix.ccLink.UpdateRequiredItemForClientIDRequest()
            inValue.ClientID = ClientID
            inValue.payOffReqdId = payOffReqdId
            inValue.payOffReqdDays = payOffReqdDays
            ' The cast picks the interface's message-contract member, which forwards to the
            ' channel. The task is returned unawaited, so this method returns as soon as the
            ' channel hands its task back.
            Return CType(Me,ITelteNex).UpdateRequiredItemForClientIDAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Moves a file from currentFileNo to newFileNo for one ClientID. Both numbers are Strings,
        ''' so they are sent exactly as written, including any leading zeros or surrounding spaces.
        ''' </summary>
        Public Function UpdateFileNumber(ByVal currentFileNo As String, ByVal newFileNo As String, ByVal ClientID As Integer) As Boolean Implements welteTix.ccLink.ITelteNex.UpdateFileNumber
            Return MyBase.Channel.UpdateFileNumber(currentFileNo, newFileNo, ClientID)
        End Function
        
        ''' <summary>
        ''' The rename is not awaited here. Code that next reads the file under newFileNo must await
        ''' this task first, or it may run before the change has been made.
        ''' </summary>
        Public Function UpdateFileNumberAsync(ByVal currentFileNo As String, ByVal newFileNo As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.UpdateFileNumberAsync
            Return MyBase.Channel.UpdateFileNumberAsync(currentFileNo, newFileNo, ClientID)
        End Function
        
        ''' <summary>
        ''' dateAtWhich is a Date, which is a value type and can never be Nothing. A caller with no
        ''' real date still sends one, and an unassigned Date goes out as Date.MinValue.
        ''' </summary>
        Public Function UpdateFileStatus(ByVal currentFileNo As String, ByVal ClientID As Integer, ByVal FileStatus As String, ByVal dateAtWhich As Date) As Boolean Implements welteTix.ccLink.ITelteNex.UpdateFileStatus
            Return MyBase.Channel.UpdateFileStatus(currentFileNo, ClientID, FileStatus, dateAtWhich)
        End Function
        
        ''' <summary>
        ''' No time-zone conversion happens here. The Date goes into the call with whatever Kind the
        ''' caller set.
        ''' </summary>
        Public Function UpdateFileStatusAsync(ByVal currentFileNo As String, ByVal ClientID As Integer, ByVal FileStatus As String, ByVal dateAtWhich As Date) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.UpdateFileStatusAsync
            Return MyBase.Channel.UpdateFileStatusAsync(currentFileNo, ClientID, FileStatus, dateAtWhich)
        End Function
        
        ''' <summary>
        ''' A Sub: the contract returns no value, so success can only be inferred from the absence
        ''' of an exception. There is no False result to check, unlike the Boolean update methods.
        ''' </summary>
        Public Sub insertIntoTblOEFile(ByVal ccMasterID As Long, ByVal ClientID As Integer) Implements welteTix.ccLink.ITelteNex.insertIntoTblOEFile
            MyBase.Channel.insertIntoTblOEFile(ccMasterID, ClientID)
        End Sub
        
        ''' <summary>
        ''' Returns the channel's non-generic Task. Awaiting it yields no value and only rethrows a
        ''' failure.
        ''' </summary>
        Public Function insertIntoTblOEFileAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task Implements welteTix.ccLink.ITelteNex.insertIntoTblOEFileAsync
            Return MyBase.Channel.insertIntoTblOEFileAsync(ccMasterID, ClientID)
        End Function
        
        ''' <summary>
        ''' The order is ClientID, ccMasterID, OrderID, FileName, documentID, which differs from
        ''' insertIntoTblOEFile's ccMasterID-then-ClientID. documentID is a Long while OrderID is a
        ''' String.
        ''' </summary>
        Public Sub insertIntoTblTitleSearchDocument(ByVal ClientID As Integer, ByVal ccMasterID As Long, ByVal OrderID As String, ByVal FileName As String, ByVal documentID As Long) Implements welteTix.ccLink.ITelteNex.insertIntoTblTitleSearchDocument
            MyBase.Channel.insertIntoTblTitleSearchDocument(ClientID, ccMasterID, OrderID, FileName, documentID)
        End Sub
        
        ''' <summary>
        ''' Awaiting this Task is the only way to learn whether the insert failed, because no result
        ''' value is returned.
        ''' </summary>
        Public Function insertIntoTblTitleSearchDocumentAsync(ByVal ClientID As Integer, ByVal ccMasterID As Long, ByVal OrderID As String, ByVal FileName As String, ByVal documentID As Long) As System.Threading.Tasks.Task Implements welteTix.ccLink.ITelteNex.insertIntoTblTitleSearchDocumentAsync
            Return MyBase.Channel.insertIntoTblTitleSearchDocumentAsync(ClientID, ccMasterID, OrderID, FileName, documentID)
        End Function
        
        ''' <summary>
        ''' Takes sixteen arguments by position, including the non-nullable Dates CritDate,
        ''' RECVDDate and ExpMtgDate and the Decimals Coverage and Premium. The method cannot
        ''' express a missing date or amount, so a default Date or 0D is sent like any other value.
        ''' </summary>
        Public Function UpdateCriticalItems(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal CritItemsID As Long, ByVal CritDate As Date, ByVal RECVDDate As Date, ByVal Tocode As String, ByVal NameAddrx As String, ByVal Contact As String, ByVal Notes As String, ByVal Pooloanno As String, ByVal ExpMtgDate As Date, ByVal BookNo As String, ByVal PageNo As String, ByVal Zone As String, ByVal Coverage As Decimal, ByVal Premium As Decimal) As Boolean Implements welteTix.ccLink.ITelteNex.UpdateCriticalItems
            Return MyBase.Channel.UpdateCriticalItems(ccMasterID, ClientID, CritItemsID, CritDate, RECVDDate, Tocode, NameAddrx, Contact, Notes, Pooloanno, ExpMtgDate, BookNo, PageNo, Zone, Coverage, Premium)
        End Function
        
        ''' <summary>
        ''' Same sixteen parameters as the blocking form. Tocode, NameAddrx, Contact, Notes,
        ''' Pooloanno, BookNo, PageNo and Zone are all Strings, so reordering them at a call site
        ''' compiles without warning, and named arguments are the safer way to call both forms.
        ''' </summary>
        Public Function UpdateCriticalItemsAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal CritItemsID As Long, ByVal CritDate As Date, ByVal RECVDDate As Date, ByVal Tocode As String, ByVal NameAddrx As String, ByVal Contact As String, ByVal Notes As String, ByVal Pooloanno As String, ByVal ExpMtgDate As Date, ByVal BookNo As String, ByVal PageNo As String, ByVal Zone As String, ByVal Coverage As Decimal, ByVal Premium As Decimal) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.UpdateCriticalItemsAsync
            Return MyBase.Channel.UpdateCriticalItemsAsync(ccMasterID, ClientID, CritItemsID, CritDate, RECVDDate, Tocode, NameAddrx, Contact, Notes, Pooloanno, ExpMtgDate, BookNo, PageNo, Zone, Coverage, Premium)
        End Function
        
        ''' <summary>
        ''' A narrower update that sends only RECVDDate for the item identified by ccMasterID,
        ''' ClientID and CritItemsID. None of the other values that UpdateCriticalItems carries are
        ''' part of this request.
        ''' </summary>
        Public Function UpdateCriticalItemWithRecvdDate(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal CritItemsID As Long, ByVal RECVDDate As Date) As Boolean Implements welteTix.ccLink.ITelteNex.UpdateCriticalItemWithRecvdDate
            Return MyBase.Channel.UpdateCriticalItemWithRecvdDate(ccMasterID, ClientID, CritItemsID, RECVDDate)
        End Function
        
        ''' <summary>
        ''' RECVDDate is the only value this call carries. To change any other critical-item field,
        ''' call UpdateCriticalItemsAsync instead.
        ''' </summary>
        Public Function UpdateCriticalItemWithRecvdDateAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal CritItemsID As Long, ByVal RECVDDate As Date) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.UpdateCriticalItemWithRecvdDateAsync
            Return MyBase.Channel.UpdateCriticalItemWithRecvdDateAsync(ccMasterID, ClientID, CritItemsID, RECVDDate)
        End Function
        
        ''' <summary>
        ''' Approved is a plain Boolean, so every new content entry is sent as either approved or
        ''' not approved. TitleSearchID is an Integer, while ccMasterID is a Long elsewhere in this
        ''' file.
        ''' </summary>
        Public Function AddNewTitleSearchContent(ByVal ClientID As Integer, ByVal TitleSearchID As Integer, ByVal Content As String, ByVal requestType As String, ByVal Approved As Boolean) As Boolean Implements welteTix.ccLink.ITelteNex.AddNewTitleSearchContent
            Return MyBase.Channel.AddNewTitleSearchContent(ClientID, TitleSearchID, Content, requestType, Approved)
        End Function
        
        Public Function AddNewTitleSearchContentAsync(ByVal ClientID As Integer, ByVal TitleSearchID As Integer, ByVal Content As String, ByVal requestType As String, ByVal Approved As Boolean) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.AddNewTitleSearchContentAsync
            Return MyBase.Channel.AddNewTitleSearchContentAsync(ClientID, TitleSearchID, Content, requestType, Approved)
        End Function
        
        ''' <summary>
        ''' Returns TitleSearch elements. The correspondence and update-request lookups below return
        ''' tblTitleSearch instead, so results from the two families cannot be placed in one typed
        ''' array without conversion.
        ''' </summary>
        Public Function getTitleSearchesByCCMasterIDAndPartner(ByVal ClientID As Integer, ByVal CCMasterID As Long, ByVal partner As String) As welteTix.ccLink.TitleSearch() Implements welteTix.ccLink.ITelteNex.getTitleSearchesByCCMasterIDAndPartner
            Return MyBase.Channel.getTitleSearchesByCCMasterIDAndPartner(ClientID, CCMasterID, partner)
        End Function
        
        ''' <summary>
        ''' Same three arguments as the blocking lookup. The task is returned without
        ''' ConfigureAwait, so the caller's await decides which context the continuation runs on.
        ''' </summary>
        Public Function getTitleSearchesByCCMasterIDAndPartnerAsync(ByVal ClientID As Integer, ByVal CCMasterID As Long, ByVal partner As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.TitleSearch()) Implements welteTix.ccLink.ITelteNex.getTitleSearchesByCCMasterIDAndPartnerAsync
            Return MyBase.Channel.getTitleSearchesByCCMasterIDAndPartnerAsync(ClientID, CCMasterID, partner)
        End Function
        
        ''' <summary>
        ''' Takes the same four arguments as GetRecordingOrdersByCCMasterIDAndPartner, with FileNo
        ''' and ClientNo as Strings. It returns TitleSearch elements, not tblTitleSearch.
        ''' </summary>
        Public Function getTitleSearchesByFileNoClientNo(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String) As welteTix.ccLink.TitleSearch() Implements welteTix.ccLink.ITelteNex.getTitleSearchesByFileNoClientNo
            Return MyBase.Channel.getTitleSearchesByFileNoClientNo(FileNo, ClientNo, CCMasterID, partner)
        End Function
        
        Public Function getTitleSearchesByFileNoClientNoAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.TitleSearch()) Implements welteTix.ccLink.ITelteNex.getTitleSearchesByFileNoClientNoAsync
            Return MyBase.Channel.getTitleSearchesByFileNoClientNoAsync(FileNo, ClientNo, CCMasterID, partner)
        End Function
        
        ''' <summary>
        ''' orderID is the fifth argument here and in
        ''' GetUpdateRequestsForTitleSearchesByCCMasterIDAndPartner, the only two lookups in this
        ''' file that take one. Both return tblTitleSearch arrays.
        ''' </summary>
        Public Function GetCorrespondenceForTitleSearchesByCCMasterIDAndPartner(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String, ByVal orderID As String) As welteTix.ccLink.tblTitleSearch() Implements welteTix.ccLink.ITelteNex.GetCorrespondenceForTitleSearchesByCCMasterIDAndPartner
            Return MyBase.Channel.GetCorrespondenceForTitleSearchesByCCMasterIDAndPartner(FileNo, ClientNo, CCMasterID, partner, orderID)
        End Function
        
        Public Function GetCorrespondenceForTitleSearchesByCCMasterIDAndPartnerAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String, ByVal orderID As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblTitleSearch()) Implements welteTix.ccLink.ITelteNex.GetCorrespondenceForTitleSearchesByCCMasterIDAndPartnerAsync
            Return MyBase.Channel.GetCorrespondenceForTitleSearchesByCCMasterIDAndPartnerAsync(FileNo, ClientNo, CCMasterID, partner, orderID)
        End Function
        
        ''' <summary>
        ''' Has the same signature and return type as the correspondence lookup above, so the two
        ''' can be swapped at a call site without a compile error. At this layer, only the operation
        ''' called tells them apart.
        ''' </summary>
        Public Function GetUpdateRequestsForTitleSearchesByCCMasterIDAndPartner(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String, ByVal orderID As String) As welteTix.ccLink.tblTitleSearch() Implements welteTix.ccLink.ITelteNex.GetUpdateRequestsForTitleSearchesByCCMasterIDAndPartner
            Return MyBase.Channel.GetUpdateRequestsForTitleSearchesByCCMasterIDAndPartner(FileNo, ClientNo, CCMasterID, partner, orderID)
        End Function
        
        Public Function GetUpdateRequestsForTitleSearchesByCCMasterIDAndPartnerAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String, ByVal orderID As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblTitleSearch()) Implements welteTix.ccLink.ITelteNex.GetUpdateRequestsForTitleSearchesByCCMasterIDAndPartnerAsync
            Return MyBase.Channel.GetUpdateRequestsForTitleSearchesByCCMasterIDAndPartnerAsync(FileNo, ClientNo, CCMasterID, partner, orderID)
        End Function
        
        ''' <summary>
        ''' This and the next four CCMasterID-and-partner lookups (lien, tax certificate, HOA ID,
        ''' payment tracking) share one parameter list. They differ only in the element type they
        ''' return.
        ''' </summary>
        Public Function GetSurveyOrdersByCCMasterIDAndPartner(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String) As welteTix.ccLink.tblSurvey() Implements welteTix.ccLink.ITelteNex.GetSurveyOrdersByCCMasterIDAndPartner
            Return MyBase.Channel.GetSurveyOrdersByCCMasterIDAndPartner(FileNo, ClientNo, CCMasterID, partner)
        End Function
        
        Public Function GetSurveyOrdersByCCMasterIDAndPartnerAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblSurvey()) Implements welteTix.ccLink.ITelteNex.GetSurveyOrdersByCCMasterIDAndPartnerAsync
            Return MyBase.Channel.GetSurveyOrdersByCCMasterIDAndPartnerAsync(FileNo, ClientNo, CCMasterID, partner)
        End Function
        
        ''' <summary>
        ''' Same four inputs as the survey lookup, returning tblLienSearch. The ClientID-based and
        ''' date-range lien lookups further down return the same element type.
        ''' </summary>
        Public Function GetLienSearchesByCCMasterIDAndPartner(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String) As welteTix.ccLink.tblLienSearch() Implements welteTix.ccLink.ITelteNex.GetLienSearchesByCCMasterIDAndPartner
            Return MyBase.Channel.GetLienSearchesByCCMasterIDAndPartner(FileNo, ClientNo, CCMasterID, partner)
        End Function
        
        Public Function GetLienSearchesByCCMasterIDAndPartnerAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblLienSearch()) Implements welteTix.ccLink.ITelteNex.GetLienSearchesByCCMasterIDAndPartnerAsync
            Return MyBase.Channel.GetLienSearchesByCCMasterIDAndPartnerAsync(FileNo, ClientNo, CCMasterID, partner)
        End Function
        
        ''' <summary>
        ''' Returns tblTaxCertificate, the element type that GetPropLogixTaxCertificateBetweenDates
        ''' also returns.
        ''' </summary>
        Public Function GetTaxCertificatesByCCMasterIDAndPartner(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String) As welteTix.ccLink.tblTaxCertificate() Implements welteTix.ccLink.ITelteNex.GetTaxCertificatesByCCMasterIDAndPartner
            Return MyBase.Channel.GetTaxCertificatesByCCMasterIDAndPartner(FileNo, ClientNo, CCMasterID, partner)
        End Function
        
        Public Function GetTaxCertificatesByCCMasterIDAndPartnerAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblTaxCertificate()) Implements welteTix.ccLink.ITelteNex.GetTaxCertificatesByCCMasterIDAndPartnerAsync
            Return MyBase.Channel.GetTaxCertificatesByCCMasterIDAndPartnerAsync(FileNo, ClientNo, CCMasterID, partner)
        End Function
        
        ''' <summary>
        ''' Returns tblHOAID, the element type that GetPropLogixHOAIDBetweenDates also returns.
        ''' </summary>
        Public Function GetHOAIDsByCCMasterIDAndPartner(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String) As welteTix.ccLink.tblHOAID() Implements welteTix.ccLink.ITelteNex.GetHOAIDsByCCMasterIDAndPartner
            Return MyBase.Channel.GetHOAIDsByCCMasterIDAndPartner(FileNo, ClientNo, CCMasterID, partner)
        End Function
        
        Public Function GetHOAIDsByCCMasterIDAndPartnerAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblHOAID()) Implements welteTix.ccLink.ITelteNex.GetHOAIDsByCCMasterIDAndPartnerAsync
            Return MyBase.Channel.GetHOAIDsByCCMasterIDAndPartnerAsync(FileNo, ClientNo, CCMasterID, partner)
        End Function
        
        ''' <summary>
        ''' Returns tblPaymentTracking, the same element type used by the payoff and PropLogix
        ''' payment methods later in the file, so their results can be combined without conversion.
        ''' </summary>
        Public Function GetPaymentTrackingOrdersByCCMasterIDAndPartner(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String) As welteTix.ccLink.tblPaymentTracking() Implements welteTix.ccLink.ITelteNex.GetPaymentTrackingOrdersByCCMasterIDAndPartner
            Return MyBase.Channel.GetPaymentTrackingOrdersByCCMasterIDAndPartner(FileNo, ClientNo, CCMasterID, partner)
        End Function
        
        Public Function GetPaymentTrackingOrdersByCCMasterIDAndPartnerAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblPaymentTracking()) Implements welteTix.ccLink.ITelteNex.GetPaymentTrackingOrdersByCCMasterIDAndPartnerAsync
            Return MyBase.Channel.GetPaymentTrackingOrdersByCCMasterIDAndPartnerAsync(FileNo, ClientNo, CCMasterID, partner)
        End Function
        
        ''' <summary>
        ''' Filters by ClientID, partner and orderStatus. orderStatus is free text that this client
        ''' never checks, so a misspelled status is sent as it is.
        ''' </summary>
        Public Function GetLienSearchesByClientIDAndPartner(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String) As welteTix.ccLink.tblLienSearch() Implements welteTix.ccLink.ITelteNex.GetLienSearchesByClientIDAndPartner
            Return MyBase.Channel.GetLienSearchesByClientIDAndPartner(ClientID, partner, orderStatus)
        End Function
        
        Public Function GetLienSearchesByClientIDAndPartnerAsync(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblLienSearch()) Implements welteTix.ccLink.ITelteNex.GetLienSearchesByClientIDAndPartnerAsync
            Return MyBase.Channel.GetLienSearchesByClientIDAndPartnerAsync(ClientID, partner, orderStatus)
        End Function
        
        ''' <summary>
        ''' Takes partner alone. The call carries no client, status or date limit of its own.
        ''' </summary>
        Public Function GetLienSearchesByPartner(ByVal partner As String) As welteTix.ccLink.tblLienSearch() Implements welteTix.ccLink.ITelteNex.GetLienSearchesByPartner
            Return MyBase.Channel.GetLienSearchesByPartner(partner)
        End Function
        
        Public Function GetLienSearchesByPartnerAsync(ByVal partner As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblLienSearch()) Implements welteTix.ccLink.ITelteNex.GetLienSearchesByPartnerAsync
            Return MyBase.Channel.GetLienSearchesByPartnerAsync(partner)
        End Function
        
        ''' <summary>
        ''' The range arrives as fromDate then toDate. Nothing here checks that fromDate is not
        ''' after toDate, so a reversed range is sent unchanged and its effect depends on the
        ''' service.
        ''' </summary>
        Public Function GetLienSearchesByPartnerBetweenDates(ByVal partner As String, ByVal fromDate As Date, ByVal toDate As Date) As welteTix.ccLink.tblLienSearch() Implements welteTix.ccLink.ITelteNex.GetLienSearchesByPartnerBetweenDates
            Return MyBase.Channel.GetLienSearchesByPartnerBetweenDates(partner, fromDate, toDate)
        End Function
        
        Public Function GetLienSearchesByPartnerBetweenDatesAsync(ByVal partner As String, ByVal fromDate As Date, ByVal toDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblLienSearch()) Implements welteTix.ccLink.ITelteNex.GetLienSearchesByPartnerBetweenDatesAsync
            Return MyBase.Channel.GetLienSearchesByPartnerBetweenDatesAsync(partner, fromDate, toDate)
        End Function
        
        ''' <summary>
        ''' Returns ERecording elements, while GetRecordingOrdersByCCMasterIDAndPartner and
        ''' GetERecordingOrdersBetweenDatesByAndPartner return tblErecordingOrder. The two
        ''' e-recording element types are distinct, so code that handles both needs separate paths.
        ''' </summary>
        Public Function GetERecordingOrdersByClientIDAndPartner(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String) As welteTix.ccLink.ERecording() Implements welteTix.ccLink.ITelteNex.GetERecordingOrdersByClientIDAndPartner
            Return MyBase.Channel.GetERecordingOrdersByClientIDAndPartner(ClientID, partner, orderStatus)
        End Function
        
        Public Function GetERecordingOrdersByClientIDAndPartnerAsync(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.ERecording()) Implements welteTix.ccLink.ITelteNex.GetERecordingOrdersByClientIDAndPartnerAsync
            Return MyBase.Channel.GetERecordingOrdersByClientIDAndPartnerAsync(ClientID, partner, orderStatus)
        End Function
        
        ''' <summary>
        ''' A single-argument lookup by ClientID. An unassigned Integer sends 0 like any other
        ''' value.
        ''' </summary>
        Public Function GetLienSearchOrdersByClientID(ByVal ClientID As Integer) As welteTix.ccLink.tblLienSearch() Implements welteTix.ccLink.ITelteNex.GetLienSearchOrdersByClientID
            Return MyBase.Channel.GetLienSearchOrdersByClientID(ClientID)
        End Function
        
        Public Function GetLienSearchOrdersByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblLienSearch()) Implements welteTix.ccLink.ITelteNex.GetLienSearchOrdersByClientIDAsync
            Return MyBase.Channel.GetLienSearchOrdersByClientIDAsync(ClientID)
        End Function
        
        ''' <summary>
        ''' Returns tblSurvey, the same element type as every survey lookup in this file.
        ''' </summary>
        Public Function GetSurveySearchOrdersByClientID(ByVal ClientID As Integer) As welteTix.ccLink.tblSurvey() Implements welteTix.ccLink.ITelteNex.GetSurveySearchOrdersByClientID
            Return MyBase.Channel.GetSurveySearchOrdersByClientID(ClientID)
        End Function
        
        Public Function GetSurveySearchOrdersByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblSurvey()) Implements welteTix.ccLink.ITelteNex.GetSurveySearchOrdersByClientIDAsync
            Return MyBase.Channel.GetSurveySearchOrdersByClientIDAsync(ClientID)
        End Function
        
        ''' <summary>
        ''' Uses the five-argument order shared by the ClientID-and-partner date-range lookups:
        ''' ClientID, partner, orderStatus, startDate, endDate. Keeping that order lets callers
        ''' switch between these methods by changing only the name.
        ''' </summary>
        Public Function GetLienSearchesBetweenDatesByClientIDAndPartner(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String, ByVal startDate As Date, ByVal endDate As Date) As welteTix.ccLink.tblLienSearch() Implements welteTix.ccLink.ITelteNex.GetLienSearchesBetweenDatesByClientIDAndPartner
            Return MyBase.Channel.GetLienSearchesBetweenDatesByClientIDAndPartner(ClientID, partner, orderStatus, startDate, endDate)
        End Function
        
        Public Function GetLienSearchesBetweenDatesByClientIDAndPartnerAsync(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String, ByVal startDate As Date, ByVal endDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblLienSearch()) Implements welteTix.ccLink.ITelteNex.GetLienSearchesBetweenDatesByClientIDAndPartnerAsync
            Return MyBase.Channel.GetLienSearchesBetweenDatesByClientIDAndPartnerAsync(ClientID, partner, orderStatus, startDate, endDate)
        End Function
        
        ''' <summary>
        ''' Here the dates come before partner, the reverse of GetLienSearchesByPartnerBetweenDates
        ''' and GetSurveyByPartnerBetweenDates, so a caller adapting one of those calls must reorder
        ''' the arguments.
        ''' </summary>
        Public Function GetERecordingOrdersBetweenDatesByAndPartner(ByVal startDate As Date, ByVal endDate As Date, ByVal partner As String) As welteTix.ccLink.tblErecordingOrder() Implements welteTix.ccLink.ITelteNex.GetERecordingOrdersBetweenDatesByAndPartner
            Return MyBase.Channel.GetERecordingOrdersBetweenDatesByAndPartner(startDate, endDate, partner)
        End Function
        
        Public Function GetERecordingOrdersBetweenDatesByAndPartnerAsync(ByVal startDate As Date, ByVal endDate As Date, ByVal partner As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblErecordingOrder()) Implements welteTix.ccLink.ITelteNex.GetERecordingOrdersBetweenDatesByAndPartnerAsync
            Return MyBase.Channel.GetERecordingOrdersBetweenDatesByAndPartnerAsync(startDate, endDate, partner)
        End Function
        
        ''' <summary>
        ''' Takes the same inputs as GetERecordingOrdersByClientIDAndPartner plus a date range, and
        ''' returns the same ERecording element type, so both results can be handled by one code
        ''' path.
        ''' </summary>
        Public Function GetERecordingOrdersBetweenDatesByClientIDAndPartner(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String, ByVal startDate As Date, ByVal endDate As Date) As welteTix.ccLink.ERecording() Implements welteTix.ccLink.ITelteNex.GetERecordingOrdersBetweenDatesByClientIDAndPartner
            Return MyBase.Channel.GetERecordingOrdersBetweenDatesByClientIDAndPartner(ClientID, partner, orderStatus, startDate, endDate)
        End Function
        
        Public Function GetERecordingOrdersBetweenDatesByClientIDAndPartnerAsync(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String, ByVal startDate As Date, ByVal endDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.ERecording()) Implements welteTix.ccLink.ITelteNex.GetERecordingOrdersBetweenDatesByClientIDAndPartnerAsync
            Return MyBase.Channel.GetERecordingOrdersBetweenDatesByClientIDAndPartnerAsync(ClientID, partner, orderStatus, startDate, endDate)
        End Function
        
        ''' <summary>
        ''' Same three arguments as the lien and payment-tracking ClientID lookups, returning
        ''' tblSurvey.
        ''' </summary>
        Public Function GetSurveyByClientIDAndPartner(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String) As welteTix.ccLink.tblSurvey() Implements welteTix.ccLink.ITelteNex.GetSurveyByClientIDAndPartner
            Return MyBase.Channel.GetSurveyByClientIDAndPartner(ClientID, partner, orderStatus)
        End Function
        
        Public Function GetSurveyByClientIDAndPartnerAsync(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblSurvey()) Implements welteTix.ccLink.ITelteNex.GetSurveyByClientIDAndPartnerAsync
            Return MyBase.Channel.GetSurveyByClientIDAndPartnerAsync(ClientID, partner, orderStatus)
        End Function
        
        Public Function GetSurveyBetweenDatesByClientIDAndPartner(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String, ByVal startDate As Date, ByVal endDate As Date) As welteTix.ccLink.tblSurvey() Implements welteTix.ccLink.ITelteNex.GetSurveyBetweenDatesByClientIDAndPartner
            Return MyBase.Channel.GetSurveyBetweenDatesByClientIDAndPartner(ClientID, partner, orderStatus, startDate, endDate)
        End Function
        
        Public Function GetSurveyBetweenDatesByClientIDAndPartnerAsync(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String, ByVal startDate As Date, ByVal endDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblSurvey()) Implements welteTix.ccLink.ITelteNex.GetSurveyBetweenDatesByClientIDAndPartnerAsync
            Return MyBase.Channel.GetSurveyBetweenDatesByClientIDAndPartnerAsync(ClientID, partner, orderStatus, startDate, endDate)
        End Function
        
        ''' <summary>
        ''' Takes the same five arguments and returns the same element type as
        ''' GetPaymentTrackingBetweenDatesByClientIDAndPartner further down. Only the operation
        ''' invoked tells them apart at this layer.
        ''' </summary>
        Public Function GetPayoffTrackingBetweenDatesByClientIDAndPartner(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String, ByVal startDate As Date, ByVal endDate As Date) As welteTix.ccLink.tblPaymentTracking() Implements welteTix.ccLink.ITelteNex.GetPayoffTrackingBetweenDatesByClientIDAndPartner
            Return MyBase.Channel.GetPayoffTrackingBetweenDatesByClientIDAndPartner(ClientID, partner, orderStatus, startDate, endDate)
        End Function
        
        Public Function GetPayoffTrackingBetweenDatesByClientIDAndPartnerAsync(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String, ByVal startDate As Date, ByVal endDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblPaymentTracking()) Implements welteTix.ccLink.ITelteNex.GetPayoffTrackingBetweenDatesByClientIDAndPartnerAsync
            Return MyBase.Channel.GetPayoffTrackingBetweenDatesByClientIDAndPartnerAsync(ClientID, partner, orderStatus, startDate, endDate)
        End Function
        
        Public Function GetTitleCurativeBetweenDatesByClientIDAndPartner(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String, ByVal startDate As Date, ByVal endDate As Date) As welteTix.ccLink.tblTitleCurative() Implements welteTix.ccLink.ITelteNex.GetTitleCurativeBetweenDatesByClientIDAndPartner
            Return MyBase.Channel.GetTitleCurativeBetweenDatesByClientIDAndPartner(ClientID, partner, orderStatus, startDate, endDate)
        End Function
        
        Public Function GetTitleCurativeBetweenDatesByClientIDAndPartnerAsync(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String, ByVal startDate As Date, ByVal endDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblTitleCurative()) Implements welteTix.ccLink.ITelteNex.GetTitleCurativeBetweenDatesByClientIDAndPartnerAsync
            Return MyBase.Channel.GetTitleCurativeBetweenDatesByClientIDAndPartnerAsync(ClientID, partner, orderStatus, startDate, endDate)
        End Function
        
        ''' <summary>
        ''' This and the four PropLogix date-range methods after it take only fromDate and toDate,
        ''' with no ClientID or partner. Each of the five returns a different element type: payment
        ''' tracking, title curative, tax certificate, HOA ID and next-deal documents.
        ''' </summary>
        Public Function GetPropLogixPaymentTrackingBetweenDates(ByVal fromDate As Date, ByVal toDate As Date) As welteTix.ccLink.tblPaymentTracking() Implements welteTix.ccLink.ITelteNex.GetPropLogixPaymentTrackingBetweenDates
            Return MyBase.Channel.GetPropLogixPaymentTrackingBetweenDates(fromDate, toDate)
        End Function
        
        Public Function GetPropLogixPaymentTrackingBetweenDatesAsync(ByVal fromDate As Date, ByVal toDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblPaymentTracking()) Implements welteTix.ccLink.ITelteNex.GetPropLogixPaymentTrackingBetweenDatesAsync
            Return MyBase.Channel.GetPropLogixPaymentTrackingBetweenDatesAsync(fromDate, toDate)
        End Function
        
        Public Function GetPropLogixTitleCurativeBetweenDates(ByVal fromDate As Date, ByVal toDate As Date) As welteTix.ccLink.tblTitleCurative() Implements welteTix.ccLink.ITelteNex.GetPropLogixTitleCurativeBetweenDates
            Return MyBase.Channel.GetPropLogixTitleCurativeBetweenDates(fromDate, toDate)
        End Function
        
        Public Function GetPropLogixTitleCurativeBetweenDatesAsync(ByVal fromDate As Date, ByVal toDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblTitleCurative()) Implements welteTix.ccLink.ITelteNex.GetPropLogixTitleCurativeBetweenDatesAsync
            Return MyBase.Channel.GetPropLogixTitleCurativeBetweenDatesAsync(fromDate, toDate)
        End Function
        
        Public Function GetPropLogixTaxCertificateBetweenDates(ByVal fromDate As Date, ByVal toDate As Date) As welteTix.ccLink.tblTaxCertificate() Implements welteTix.ccLink.ITelteNex.GetPropLogixTaxCertificateBetweenDates
            Return MyBase.Channel.GetPropLogixTaxCertificateBetweenDates(fromDate, toDate)
        End Function
        
        Public Function GetPropLogixTaxCertificateBetweenDatesAsync(ByVal fromDate As Date, ByVal toDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblTaxCertificate()) Implements welteTix.ccLink.ITelteNex.GetPropLogixTaxCertificateBetweenDatesAsync
            Return MyBase.Channel.GetPropLogixTaxCertificateBetweenDatesAsync(fromDate, toDate)
        End Function
        
        Public Function GetPropLogixHOAIDBetweenDates(ByVal fromDate As Date, ByVal toDate As Date) As welteTix.ccLink.tblHOAID() Implements welteTix.ccLink.ITelteNex.GetPropLogixHOAIDBetweenDates
            Return MyBase.Channel.GetPropLogixHOAIDBetweenDates(fromDate, toDate)
        End Function
        
        Public Function GetPropLogixHOAIDBetweenDatesAsync(ByVal fromDate As Date, ByVal toDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblHOAID()) Implements welteTix.ccLink.ITelteNex.GetPropLogixHOAIDBetweenDatesAsync
            Return MyBase.Channel.GetPropLogixHOAIDBetweenDatesAsync(fromDate, toDate)
        End Function
        
        ''' <summary>
        ''' Returns tblNextDeal, an element type used by no other method in this file.
        ''' </summary>
        Public Function GetPropLogixNextDealDigitalDocsBetweenDates(ByVal fromDate As Date, ByVal toDate As Date) As welteTix.ccLink.tblNextDeal() Implements welteTix.ccLink.ITelteNex.GetPropLogixNextDealDigitalDocsBetweenDates
            Return MyBase.Channel.GetPropLogixNextDealDigitalDocsBetweenDates(fromDate, toDate)
        End Function
        
        Public Function GetPropLogixNextDealDigitalDocsBetweenDatesAsync(ByVal fromDate As Date, ByVal toDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblNextDeal()) Implements welteTix.ccLink.ITelteNex.GetPropLogixNextDealDigitalDocsBetweenDatesAsync
            Return MyBase.Channel.GetPropLogixNextDealDigitalDocsBetweenDatesAsync(fromDate, toDate)
        End Function
        
        ''' <summary>
        ''' Returns tblFloridaHomesteadCheck, which appears only in this pair of methods. It follows
        ''' the ClientID, partner, orderStatus, startDate, endDate order of the other date-range
        ''' lookups.
        ''' </summary>
        Public Function GetFloridaHomesteadCheckBetweenDatesByClientIDAndPartner(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String, ByVal startDate As Date, ByVal endDate As Date) As welteTix.ccLink.tblFloridaHomesteadCheck() Implements welteTix.ccLink.ITelteNex.GetFloridaHomesteadCheckBetweenDatesByClientIDAndPartner
            Return MyBase.Channel.GetFloridaHomesteadCheckBetweenDatesByClientIDAndPartner(ClientID, partner, orderStatus, startDate, endDate)
        End Function
        
        Public Function GetFloridaHomesteadCheckBetweenDatesByClientIDAndPartnerAsync(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String, ByVal startDate As Date, ByVal endDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblFloridaHomesteadCheck()) Implements welteTix.ccLink.ITelteNex.GetFloridaHomesteadCheckBetweenDatesByClientIDAndPartnerAsync
            Return MyBase.Channel.GetFloridaHomesteadCheckBetweenDatesByClientIDAndPartnerAsync(ClientID, partner, orderStatus, startDate, endDate)
        End Function
        
        Public Function GetSurveyByPartner(ByVal partner As String) As welteTix.ccLink.tblSurvey() Implements welteTix.ccLink.ITelteNex.GetSurveyByPartner
            Return MyBase.Channel.GetSurveyByPartner(partner)
        End Function
        
        Public Function GetSurveyByPartnerAsync(ByVal partner As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblSurvey()) Implements welteTix.ccLink.ITelteNex.GetSurveyByPartnerAsync
            Return MyBase.Channel.GetSurveyByPartnerAsync(partner)
        End Function
        
        ''' <summary>
        ''' Partner comes first, then the range, matching the lien, payoff and title-search
        ''' by-partner forms.
        ''' </summary>
        Public Function GetSurveyByPartnerBetweenDates(ByVal partner As String, ByVal fromDate As Date, ByVal toDate As Date) As welteTix.ccLink.tblSurvey() Implements welteTix.ccLink.ITelteNex.GetSurveyByPartnerBetweenDates
            Return MyBase.Channel.GetSurveyByPartnerBetweenDates(partner, fromDate, toDate)
        End Function
        
        Public Function GetSurveyByPartnerBetweenDatesAsync(ByVal partner As String, ByVal fromDate As Date, ByVal toDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblSurvey()) Implements welteTix.ccLink.ITelteNex.GetSurveyByPartnerBetweenDatesAsync
            Return MyBase.Channel.GetSurveyByPartnerBetweenDatesAsync(partner, fromDate, toDate)
        End Function
        
        ''' <summary>
        ''' Payoff lookups return tblPaymentTracking, the same element type as the payment-tracking
        ''' methods, so both can feed one list.
        ''' </summary>
        Public Function GetPayoffByPartner(ByVal partner As String) As welteTix.ccLink.tblPaymentTracking() Implements welteTix.ccLink.ITelteNex.GetPayoffByPartner
            Return MyBase.Channel.GetPayoffByPartner(partner)
        End Function
        
        Public Function GetPayoffByPartnerAsync(ByVal partner As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblPaymentTracking()) Implements welteTix.ccLink.ITelteNex.GetPayoffByPartnerAsync
            Return MyBase.Channel.GetPayoffByPartnerAsync(partner)
        End Function
        
        Public Function GetPayoffByPartnerBetweenDates(ByVal partner As String, ByVal fromDate As Date, ByVal toDate As Date) As welteTix.ccLink.tblPaymentTracking() Implements welteTix.ccLink.ITelteNex.GetPayoffByPartnerBetweenDates
            Return MyBase.Channel.GetPayoffByPartnerBetweenDates(partner, fromDate, toDate)
        End Function
        
        Public Function GetPayoffByPartnerBetweenDatesAsync(ByVal partner As String, ByVal fromDate As Date, ByVal toDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblPaymentTracking()) Implements welteTix.ccLink.ITelteNex.GetPayoffByPartnerBetweenDatesAsync
            Return MyBase.Channel.GetPayoffByPartnerBetweenDatesAsync(partner, fromDate, toDate)
        End Function
        
        ''' <summary>
        ''' Same three-argument shape as the other ClientID-and-partner lookups. orderStatus is sent
        ''' as free text.
        ''' </summary>
        Public Function GetPaymentTrackingByClientIDAndPartner(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String) As welteTix.ccLink.tblPaymentTracking() Implements welteTix.ccLink.ITelteNex.GetPaymentTrackingByClientIDAndPartner
            Return MyBase.Channel.GetPaymentTrackingByClientIDAndPartner(ClientID, partner, orderStatus)
        End Function
        
        Public Function GetPaymentTrackingByClientIDAndPartnerAsync(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblPaymentTracking()) Implements welteTix.ccLink.ITelteNex.GetPaymentTrackingByClientIDAndPartnerAsync
            Return MyBase.Channel.GetPaymentTrackingByClientIDAndPartnerAsync(ClientID, partner, orderStatus)
        End Function
        
        Public Function GetPaymentTrackingBetweenDatesByClientIDAndPartner(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String, ByVal startDate As Date, ByVal endDate As Date) As welteTix.ccLink.tblPaymentTracking() Implements welteTix.ccLink.ITelteNex.GetPaymentTrackingBetweenDatesByClientIDAndPartner
            Return MyBase.Channel.GetPaymentTrackingBetweenDatesByClientIDAndPartner(ClientID, partner, orderStatus, startDate, endDate)
        End Function
        
        Public Function GetPaymentTrackingBetweenDatesByClientIDAndPartnerAsync(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String, ByVal startDate As Date, ByVal endDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblPaymentTracking()) Implements welteTix.ccLink.ITelteNex.GetPaymentTrackingBetweenDatesByClientIDAndPartnerAsync
            Return MyBase.Channel.GetPaymentTrackingBetweenDatesByClientIDAndPartnerAsync(ClientID, partner, orderStatus, startDate, endDate)
        End Function
        
        ''' <summary>
        ''' Returns TitleSearch elements, like getTitleSearchesByCCMasterIDAndPartner and the
        ''' by-partner title-search lookups below.
        ''' </summary>
        Public Function GetTitleSearchesByClientIDAndPartner(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String) As welteTix.ccLink.TitleSearch() Implements welteTix.ccLink.ITelteNex.GetTitleSearchesByClientIDAndPartner
            Return MyBase.Channel.GetTitleSearchesByClientIDAndPartner(ClientID, partner, orderStatus)
        End Function
        
        Public Function GetTitleSearchesByClientIDAndPartnerAsync(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.TitleSearch()) Implements welteTix.ccLink.ITelteNex.GetTitleSearchesByClientIDAndPartnerAsync
            Return MyBase.Channel.GetTitleSearchesByClientIDAndPartnerAsync(ClientID, partner, orderStatus)
        End Function
        
        Public Function GetTitleSearchesByPartner(ByVal partner As String) As welteTix.ccLink.TitleSearch() Implements welteTix.ccLink.ITelteNex.GetTitleSearchesByPartner
            Return MyBase.Channel.GetTitleSearchesByPartner(partner)
        End Function
        
        Public Function GetTitleSearchesByPartnerAsync(ByVal partner As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.TitleSearch()) Implements welteTix.ccLink.ITelteNex.GetTitleSearchesByPartnerAsync
            Return MyBase.Channel.GetTitleSearchesByPartnerAsync(partner)
        End Function
        
        Public Function GetTitleSearchesByPartnerBetweenDates(ByVal partner As String, ByVal fromDate As Date, ByVal toDate As Date) As welteTix.ccLink.TitleSearch() Implements welteTix.ccLink.ITelteNex.GetTitleSearchesByPartnerBetweenDates
            Return MyBase.Channel.GetTitleSearchesByPartnerBetweenDates(partner, fromDate, toDate)
        End Function
        
        Public Function GetTitleSearchesByPartnerBetweenDatesAsync(ByVal partner As String, ByVal fromDate As Date, ByVal toDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.TitleSearch()) Implements welteTix.ccLink.ITelteNex.GetTitleSearchesByPartnerBetweenDatesAsync
            Return MyBase.Channel.GetTitleSearchesByPartnerBetweenDatesAsync(partner, fromDate, toDate)
        End Function
        
        ''' <summary>
        ''' Shares its signature and TitleSearch element type with
        ''' GetTitleSearchesByPartnerBetweenDates, so swapping the two at a call site compiles
        ''' silently. Choose between them by the operation name.
        ''' </summary>
        Public Function GetTitleSearchesByPartnerCompletedBetweenDates(ByVal partner As String, ByVal fromDate As Date, ByVal toDate As Date) As welteTix.ccLink.TitleSearch() Implements welteTix.ccLink.ITelteNex.GetTitleSearchesByPartnerCompletedBetweenDates
            Return MyBase.Channel.GetTitleSearchesByPartnerCompletedBetweenDates(partner, fromDate, toDate)
        End Function
        
        Public Function GetTitleSearchesByPartnerCompletedBetweenDatesAsync(ByVal partner As String, ByVal fromDate As Date, ByVal toDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.TitleSearch()) Implements welteTix.ccLink.ITelteNex.GetTitleSearchesByPartnerCompletedBetweenDatesAsync
            Return MyBase.Channel.GetTitleSearchesByPartnerCompletedBetweenDatesAsync(partner, fromDate, toDate)
        End Function
        
        ''' <summary>
        ''' type is passed through as a plain String with no check here, and the result is an array
        ''' of SearchesGeneralReport elements.
        ''' </summary>
        Public Function GetSearchesGeneralReportBetweenDatesByType(ByVal type As String, ByVal startDate As Date, ByVal endDate As Date) As welteTix.ccLink.SearchesGeneralReport() Implements welteTix.ccLink.ITelteNex.GetSearchesGeneralReportBetweenDatesByType
            Return MyBase.Channel.GetSearchesGeneralReportBetweenDatesByType(type, startDate, endDate)
        End Function
        
        Public Function GetSearchesGeneralReportBetweenDatesByTypeAsync(ByVal type As String, ByVal startDate As Date, ByVal endDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.SearchesGeneralReport()) Implements welteTix.ccLink.ITelteNex.GetSearchesGeneralReportBetweenDatesByTypeAsync
            Return MyBase.Channel.GetSearchesGeneralReportBetweenDatesByTypeAsync(type, startDate, endDate)
        End Function
        
        ''' <summary>
        ''' The only operation in this file with just a blocking form. A caller that needs it off
        ''' the calling thread must wrap the call itself, for example in Task.Run, and the result is
        ''' an array of PerFileRates elements.
        ''' </summary>
        Public Function GetPerFileRateTotalsBetweenDates(ByVal startDate As Date, ByVal endDate As Date) As welteTix.ccLink.PerFileRates() Implements welteTix.ccLink.ITelteNex.GetPerFileRateTotalsBetweenDates
            Return MyBase.Channel.GetPerFileRateTotalsBetweenDates(startDate, endDate)
        End Function
    End Class
End Namespace
