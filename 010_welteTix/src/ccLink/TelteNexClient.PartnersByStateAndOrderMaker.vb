' Turns calls to the ITelteNex service contract into ordinary method calls: every member passes
' its arguments unchanged and in the same order to the WCF channel owned by ClientBase, then
' returns the channel's result without checking it. Members come in pairs, a blocking call and a
' Task-returning call ending in Async, and each is tied by its Implements clause to its own
' contract operation, so a signature cannot change here without changing the interface too. The
' only state the members share is that channel; once it faults, later calls through the same
' client instance fail, so a new instance is needed. Option Strict Off lets callers pass
' mismatched types that are converted when the call runs instead of being rejected when compiling.
Option Strict Off
Option Explicit On

Namespace ccLink
    
    Partial Public Class TelteNexClient
        Inherits System.ServiceModel.ClientBase(Of ITelteNex)
        Implements ITelteNex
        
        ''' <summary>
        ''' Returns the channel's Task(Of Boolean) as is, without Await, so no state machine is
        ''' built here; the service's reply, or its fault, reaches the caller only when the task is
        ''' awaited or its Result is read.
        ''' </summary>
        Public Function SetLienSearchDocumentIDAfterCompleteAsync(ByVal orderid As String, ByVal CCMasterID As Long, ByVal documentID As Long) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.SetLienSearchDocumentIDAfterCompleteAsync
            ' The three arguments keep their declared order; orderid is a String here, unlike the
            ' Integer orderid taken by the order maker status lookup further down.
            Return MyBase.Channel.SetLienSearchDocumentIDAfterCompleteAsync(orderid, CCMasterID, documentID)
        End Function
        
        ''' <summary>
        ''' Blocks the calling thread until the service replies; the Boolean comes straight from the
        ''' reply, and this layer neither retries nor checks it.
        ''' </summary>
        Public Function SetLienSearchStatusComplete(ByVal orderid As String, ByVal CCMasterID As Long, ByVal documentID As Long, ByVal documentName As String) As Boolean Implements ITelteNex.SetLienSearchStatusComplete
            ' CCMasterID and documentID are Long, so values above Integer.MaxValue (2147483647)
            ' pass through intact; nothing here checks that documentName belongs to documentID.
            Return MyBase.Channel.SetLienSearchStatusComplete(orderid, CCMasterID, documentID, documentName)
        End Function
        
        ''' <summary>
        ''' Same four arguments, in the same order, as the blocking completion call; if the returned
        ''' task is never awaited, any failure of the call goes unobserved.
        ''' </summary>
        Public Function SetLienSearchStatusCompleteAsync(ByVal orderid As String, ByVal CCMasterID As Long, ByVal documentID As Long, ByVal documentName As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.SetLienSearchStatusCompleteAsync
            Return MyBase.Channel.SetLienSearchStatusCompleteAsync(orderid, CCMasterID, documentID, documentName)
        End Function
        
        ''' <summary>
        ''' Has exactly the same parameter list as the lien, survey and title completion calls, so
        ''' picking the wrong one still compiles and reaches a different contract operation; only
        ''' the method name selects the operation.
        ''' </summary>
        Public Function SetPayoffStatusComplete(ByVal orderid As String, ByVal CCMasterID As Long, ByVal documentID As Long, ByVal documentName As String) As Boolean Implements ITelteNex.SetPayoffStatusComplete
            Return MyBase.Channel.SetPayoffStatusComplete(orderid, CCMasterID, documentID, documentName)
        End Function
        
        ''' <summary>
        ''' Task-returning form of the payoff completion call; the Boolean it yields is whatever the
        ''' service sent back.
        ''' </summary>
        Public Function SetPayoffStatusCompleteAsync(ByVal orderid As String, ByVal CCMasterID As Long, ByVal documentID As Long, ByVal documentName As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.SetPayoffStatusCompleteAsync
            Return MyBase.Channel.SetPayoffStatusCompleteAsync(orderid, CCMasterID, documentID, documentName)
        End Function
        
        ''' <summary>
        ''' orderid is an Integer here; with Option Strict Off a caller holding the String "123" can
        ''' pass it and it converts to 123, while "A12" also compiles but throws
        ''' InvalidCastException when the call is made.
        ''' </summary>
        Public Function GetOrderMakerOrderStatusByOrderID(ByVal orderid As Integer, ByVal clientID As Integer) As Boolean Implements ITelteNex.GetOrderMakerOrderStatusByOrderID
            Return MyBase.Channel.GetOrderMakerOrderStatusByOrderID(orderid, clientID)
        End Function
        
        ''' <summary>
        ''' Asynchronous status lookup; the Integer conversion of orderid and clientID happens when
        ''' this method is called, before any task exists, so a bad String throws right away instead
        ''' of inside the task.
        ''' </summary>
        Public Function GetOrderMakerOrderStatusByOrderIDAsync(ByVal orderid As Integer, ByVal clientID As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.GetOrderMakerOrderStatusByOrderIDAsync
            Return MyBase.Channel.GetOrderMakerOrderStatusByOrderIDAsync(orderid, clientID)
        End Function
        
        ''' <summary>
        ''' Returns a single tblOrderMakerOrder built from the reply; no caching happens here, so
        ''' two calls with the same orderID and clientID make two round trips to the service.
        ''' </summary>
        Public Function GetOrderMakerOrderByOrderIDandClientID(ByVal orderID As Integer, ByVal clientID As Integer) As tblOrderMakerOrder Implements ITelteNex.GetOrderMakerOrderByOrderIDandClientID
            Return MyBase.Channel.GetOrderMakerOrderByOrderIDandClientID(orderID, clientID)
        End Function
        
        ''' <summary>
        ''' Yields the same single tblOrderMakerOrder as the blocking lookup, but through a Task the
        ''' caller must await.
        ''' </summary>
        Public Function GetOrderMakerOrderByOrderIDandClientIDAsync(ByVal orderID As Integer, ByVal clientID As Integer) As System.Threading.Tasks.Task(Of tblOrderMakerOrder) Implements ITelteNex.GetOrderMakerOrderByOrderIDandClientIDAsync
            Return MyBase.Channel.GetOrderMakerOrderByOrderIDandClientIDAsync(orderID, clientID)
        End Function
        
        ''' <summary>
        ''' Survey counterpart of the completion calls; orderid is a String and both IDs are Long,
        ''' matching the lien and payoff forms.
        ''' </summary>
        Public Function SetSurveySearchStatusComplete(ByVal orderid As String, ByVal CCMasterID As Long, ByVal documentID As Long, ByVal documentName As String) As Boolean Implements ITelteNex.SetSurveySearchStatusComplete
            Return MyBase.Channel.SetSurveySearchStatusComplete(orderid, CCMasterID, documentID, documentName)
        End Function
        
        ''' <summary>
        ''' Task-returning survey completion; arguments are forwarded in the same four positions as
        ''' the blocking call.
        ''' </summary>
        Public Function SetSurveySearchStatusCompleteAsync(ByVal orderid As String, ByVal CCMasterID As Long, ByVal documentID As Long, ByVal documentName As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.SetSurveySearchStatusCompleteAsync
            Return MyBase.Channel.SetSurveySearchStatusCompleteAsync(orderid, CCMasterID, documentID, documentName)
        End Function
        
        ''' <summary>
        ''' Title counterpart of the completion calls; it differs from its siblings only in the
        ''' contract operation it reaches.
        ''' </summary>
        Public Function SetTitleSearchStatusComplete(ByVal orderid As String, ByVal CCMasterID As Long, ByVal documentID As Long, ByVal documentName As String) As Boolean Implements ITelteNex.SetTitleSearchStatusComplete
            Return MyBase.Channel.SetTitleSearchStatusComplete(orderid, CCMasterID, documentID, documentName)
        End Function
        
        ''' <summary>
        ''' Asynchronous title completion; the caller awaits the Boolean the service returns.
        ''' </summary>
        Public Function SetTitleSearchStatusCompleteAsync(ByVal orderid As String, ByVal CCMasterID As Long, ByVal documentID As Long, ByVal documentName As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.SetTitleSearchStatusCompleteAsync
            Return MyBase.Channel.SetTitleSearchStatusCompleteAsync(orderid, CCMasterID, documentID, documentName)
        End Function
        
        ''' <summary>
        ''' County comes before State here, the reverse of the stateCode, county order used by the
        ''' partner listings below; both are Strings, so swapping them compiles and sends each value
        ''' to the wrong slot.
        ''' </summary>
        Public Function GetFipsCodeByCountyAndState(ByVal County As String, ByVal State As String) As String Implements ITelteNex.GetFipsCodeByCountyAndState
            Return MyBase.Channel.GetFipsCodeByCountyAndState(County, State)
        End Function
        
        ''' <summary>
        ''' Task(Of String) form of the county and state lookup, with the same County, State order.
        ''' </summary>
        Public Function GetFipsCodeByCountyAndStateAsync(ByVal County As String, ByVal State As String) As System.Threading.Tasks.Task(Of String) Implements ITelteNex.GetFipsCodeByCountyAndStateAsync
            Return MyBase.Channel.GetFipsCodeByCountyAndStateAsync(County, State)
        End Function
        
        ''' <summary>
        ''' ZipCode is typed String, so a value such as "0123" keeps its leading zero, which an
        ''' Integer parameter would drop; ClientID is the third argument and goes to the service
        ''' with the other two.
        ''' </summary>
        Public Function GetFipsCodeByCountyZip(ByVal Countyname As String, ByVal ZipCode As String, ByVal ClientID As Integer) As String Implements ITelteNex.GetFipsCodeByCountyZip
            Return MyBase.Channel.GetFipsCodeByCountyZip(Countyname, ZipCode, ClientID)
        End Function
        
        ''' <summary>
        ''' Asynchronous county and zip lookup; argument order Countyname, ZipCode, ClientID matches
        ''' the blocking call.
        ''' </summary>
        Public Function GetFipsCodeByCountyZipAsync(ByVal Countyname As String, ByVal ZipCode As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of String) Implements ITelteNex.GetFipsCodeByCountyZipAsync
            Return MyBase.Channel.GetFipsCodeByCountyZipAsync(Countyname, ZipCode, ClientID)
        End Function
        
        ''' <summary>
        ''' Takes orderID as a String together with an Integer ClientID and returns the String
        ''' produced by the service unchanged.
        ''' </summary>
        Public Function GetTitleOrderNumberByOrderID(ByVal orderID As String, ByVal ClientID As Integer) As String Implements ITelteNex.GetTitleOrderNumberByOrderID
            Return MyBase.Channel.GetTitleOrderNumberByOrderID(orderID, ClientID)
        End Function
        
        ''' <summary>
        ''' Task-returning form of the title order number lookup.
        ''' </summary>
        Public Function GetTitleOrderNumberByOrderIDAsync(ByVal orderID As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of String) Implements ITelteNex.GetTitleOrderNumberByOrderIDAsync
            Return MyBase.Channel.GetTitleOrderNumberByOrderIDAsync(orderID, ClientID)
        End Function
        
        ''' <summary>
        ''' Turns a Long CCMasterID into a String; that return type matches the String ClientNo
        ''' parameter of the save calls below, while the CCMasterID save calls take the Long
        ''' directly.
        ''' </summary>
        Public Function GetClientNoByCCMasterID(ByVal CCMasterID As Long) As String Implements ITelteNex.GetClientNoByCCMasterID
            Return MyBase.Channel.GetClientNoByCCMasterID(CCMasterID)
        End Function
        
        ''' <summary>
        ''' Asynchronous client number lookup; the Long key is forwarded unchanged.
        ''' </summary>
        Public Function GetClientNoByCCMasterIDAsync(ByVal CCMasterID As Long) As System.Threading.Tasks.Task(Of String) Implements ITelteNex.GetClientNoByCCMasterIDAsync
            Return MyBase.Channel.GetClientNoByCCMasterIDAsync(CCMasterID)
        End Function
        
        ''' <summary>
        ''' pik is the only argument and is a String, so its format is not checked on this side; the
        ''' service alone decides what comes back for an unknown key.
        ''' </summary>
        Public Function GetOutsidePartnerEmailByPartnerIdentificationKey(ByVal pik As String) As String Implements ITelteNex.GetOutsidePartnerEmailByPartnerIdentificationKey
            Return MyBase.Channel.GetOutsidePartnerEmailByPartnerIdentificationKey(pik)
        End Function
        
        ''' <summary>
        ''' Task(Of String) form of the email lookup by pik.
        ''' </summary>
        Public Function GetOutsidePartnerEmailByPartnerIdentificationKeyAsync(ByVal pik As String) As System.Threading.Tasks.Task(Of String) Implements ITelteNex.GetOutsidePartnerEmailByPartnerIdentificationKeyAsync
            Return MyBase.Channel.GetOutsidePartnerEmailByPartnerIdentificationKeyAsync(pik)
        End Function
        
        ''' <summary>
        ''' Same key and shape as the email lookup but reaches a different operation; both return a
        ''' plain String with no structure imposed here.
        ''' </summary>
        Public Function GetOutsidePartnerNameByPartnerIdentificationKey(ByVal pik As String) As String Implements ITelteNex.GetOutsidePartnerNameByPartnerIdentificationKey
            Return MyBase.Channel.GetOutsidePartnerNameByPartnerIdentificationKey(pik)
        End Function
        
        ''' <summary>
        ''' Asynchronous name lookup by pik.
        ''' </summary>
        Public Function GetOutsidePartnerNameByPartnerIdentificationKeyAsync(ByVal pik As String) As System.Threading.Tasks.Task(Of String) Implements ITelteNex.GetOutsidePartnerNameByPartnerIdentificationKeyAsync
            Return MyBase.Channel.GetOutsidePartnerNameByPartnerIdentificationKeyAsync(pik)
        End Function
        
        ''' <summary>
        ''' Sends only the Integer ID and no target state, so the result of the call depends
        ''' entirely on the partner's state held by the service.
        ''' </summary>
        Public Function ToggleOutsidePartnerActive(ByVal ID As Integer) As Boolean Implements ITelteNex.ToggleOutsidePartnerActive
            Return MyBase.Channel.ToggleOutsidePartnerActive(ID)
        End Function
        
        ''' <summary>
        ''' Task-returning form of the toggle call; awaiting it twice awaits the same single
        ''' request, while calling the method twice sends two requests.
        ''' </summary>
        Public Function ToggleOutsidePartnerActiveAsync(ByVal ID As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.ToggleOutsidePartnerActiveAsync
            Return MyBase.Channel.ToggleOutsidePartnerActiveAsync(ID)
        End Function
        
        ''' <summary>
        ''' Takes county as well as stateCode, in that order, both Strings; the tblLienSearchPartner
        ''' array is passed on as received, with no filtering or sorting on this side.
        ''' </summary>
        Public Function GetAllLienSearchPartnersByState(ByVal stateCode As String, ByVal county As String) As tblLienSearchPartner() Implements ITelteNex.GetAllLienSearchPartnersByState
            Return MyBase.Channel.GetAllLienSearchPartnersByState(stateCode, county)
        End Function
        
        ''' <summary>
        ''' Asynchronous lien partner listing; the task yields the whole tblLienSearchPartner array
        ''' at once.
        ''' </summary>
        Public Function GetAllLienSearchPartnersByStateAsync(ByVal stateCode As String, ByVal county As String) As System.Threading.Tasks.Task(Of tblLienSearchPartner()) Implements ITelteNex.GetAllLienSearchPartnersByStateAsync
            Return MyBase.Channel.GetAllLienSearchPartnersByStateAsync(stateCode, county)
        End Function
        
        ''' <summary>
        ''' Same stateCode, county shape as the lien listing, returning tblTaxCertificatePartner
        ''' elements instead.
        ''' </summary>
        Public Function GetAllTaxCertificatePartnersByState(ByVal stateCode As String, ByVal county As String) As tblTaxCertificatePartner() Implements ITelteNex.GetAllTaxCertificatePartnersByState
            Return MyBase.Channel.GetAllTaxCertificatePartnersByState(stateCode, county)
        End Function
        
        ''' <summary>
        ''' Task form of the tax certificate partner listing.
        ''' </summary>
        Public Function GetAllTaxCertificatePartnersByStateAsync(ByVal stateCode As String, ByVal county As String) As System.Threading.Tasks.Task(Of tblTaxCertificatePartner()) Implements ITelteNex.GetAllTaxCertificatePartnersByStateAsync
            Return MyBase.Channel.GetAllTaxCertificatePartnersByStateAsync(stateCode, county)
        End Function
        
        ''' <summary>
        ''' HOA listing with the stateCode, county pair; element type is tblHOAIDPartner, so results
        ''' cannot be mixed with the other partner arrays without conversion.
        ''' </summary>
        Public Function GetAllHOAIDPartnersByState(ByVal stateCode As String, ByVal county As String) As tblHOAIDPartner() Implements ITelteNex.GetAllHOAIDPartnersByState
            Return MyBase.Channel.GetAllHOAIDPartnersByState(stateCode, county)
        End Function
        
        ''' <summary>
        ''' Asynchronous HOA partner listing.
        ''' </summary>
        Public Function GetAllHOAIDPartnersByStateAsync(ByVal stateCode As String, ByVal county As String) As System.Threading.Tasks.Task(Of tblHOAIDPartner()) Implements ITelteNex.GetAllHOAIDPartnersByStateAsync
            Return MyBase.Channel.GetAllHOAIDPartnersByStateAsync(stateCode, county)
        End Function
        
        ''' <summary>
        ''' Payment tracking listing; same two String arguments, returning tblPaymentTrackingPartner
        ''' elements.
        ''' </summary>
        Public Function GetAllPaymentTrackingPartnersByState(ByVal stateCode As String, ByVal county As String) As tblPaymentTrackingPartner() Implements ITelteNex.GetAllPaymentTrackingPartnersByState
            Return MyBase.Channel.GetAllPaymentTrackingPartnersByState(stateCode, county)
        End Function
        
        ''' <summary>
        ''' Task form of the payment tracking listing.
        ''' </summary>
        Public Function GetAllPaymentTrackingPartnersByStateAsync(ByVal stateCode As String, ByVal county As String) As System.Threading.Tasks.Task(Of tblPaymentTrackingPartner()) Implements ITelteNex.GetAllPaymentTrackingPartnersByStateAsync
            Return MyBase.Channel.GetAllPaymentTrackingPartnersByStateAsync(stateCode, county)
        End Function
        
        ''' <summary>
        ''' Title curative listing; stateCode then county, returning tblTitleCurativePartner
        ''' elements.
        ''' </summary>
        Public Function GetAllTitleCurativePartnersByState(ByVal stateCode As String, ByVal county As String) As tblTitleCurativePartner() Implements ITelteNex.GetAllTitleCurativePartnersByState
            Return MyBase.Channel.GetAllTitleCurativePartnersByState(stateCode, county)
        End Function
        
        ''' <summary>
        ''' Asynchronous title curative listing.
        ''' </summary>
        Public Function GetAllTitleCurativePartnersByStateAsync(ByVal stateCode As String, ByVal county As String) As System.Threading.Tasks.Task(Of tblTitleCurativePartner()) Implements ITelteNex.GetAllTitleCurativePartnersByStateAsync
            Return MyBase.Channel.GetAllTitleCurativePartnersByStateAsync(stateCode, county)
        End Function
        
        ''' <summary>
        ''' The survey listing returns tblSurveySearchPartner elements; arguments are the same
        ''' stateCode, county pair.
        ''' </summary>
        Public Function GetAllSurveyPartnersByState(ByVal stateCode As String, ByVal county As String) As tblSurveySearchPartner() Implements ITelteNex.GetAllSurveyPartnersByState
            Return MyBase.Channel.GetAllSurveyPartnersByState(stateCode, county)
        End Function
        
        ''' <summary>
        ''' Task form of the survey partner listing.
        ''' </summary>
        Public Function GetAllSurveyPartnersByStateAsync(ByVal stateCode As String, ByVal county As String) As System.Threading.Tasks.Task(Of tblSurveySearchPartner()) Implements ITelteNex.GetAllSurveyPartnersByStateAsync
            Return MyBase.Channel.GetAllSurveyPartnersByStateAsync(stateCode, county)
        End Function
        
        ''' <summary>
        ''' Returns typed tblLienSearchRequestContent, while the lien save calls send their request
        ''' content as a plain String, so the two sides do not share a type in this client.
        ''' </summary>
        Public Function GetLienSearchOrderRequestContentByOrderID(ByVal OrderID As String) As tblLienSearchRequestContent Implements ITelteNex.GetLienSearchOrderRequestContentByOrderID
            Return MyBase.Channel.GetLienSearchOrderRequestContentByOrderID(OrderID)
        End Function
        
        ''' <summary>
        ''' Asynchronous read of lien request content by a String OrderID.
        ''' </summary>
        Public Function GetLienSearchOrderRequestContentByOrderIDAsync(ByVal OrderID As String) As System.Threading.Tasks.Task(Of tblLienSearchRequestContent) Implements ITelteNex.GetLienSearchOrderRequestContentByOrderIDAsync
            Return MyBase.Channel.GetLienSearchOrderRequestContentByOrderIDAsync(OrderID)
        End Function
        
        ''' <summary>
        ''' Survey counterpart of the content read, returning tblSurveyRequestContent for a String
        ''' OrderID.
        ''' </summary>
        Public Function GetSurveySearchOrderRequestContentByOrderID(ByVal OrderID As String) As tblSurveyRequestContent Implements ITelteNex.GetSurveySearchOrderRequestContentByOrderID
            Return MyBase.Channel.GetSurveySearchOrderRequestContentByOrderID(OrderID)
        End Function
        
        ''' <summary>
        ''' Task form of the survey content read.
        ''' </summary>
        Public Function GetSurveySearchOrderRequestContentByOrderIDAsync(ByVal OrderID As String) As System.Threading.Tasks.Task(Of tblSurveyRequestContent) Implements ITelteNex.GetSurveySearchOrderRequestContentByOrderIDAsync
            Return MyBase.Channel.GetSurveySearchOrderRequestContentByOrderIDAsync(OrderID)
        End Function
        
        ''' <summary>
        ''' Unlike the lien, tax, HOA, payment tracking, curative and survey listings, this one
        ''' takes stateCode alone with no county.
        ''' </summary>
        Public Function GetAllERecordingPartnersByState(ByVal stateCode As String) As tblERecordingPartnerByState() Implements ITelteNex.GetAllERecordingPartnersByState
            Return MyBase.Channel.GetAllERecordingPartnersByState(stateCode)
        End Function
        
        ''' <summary>
        ''' Asynchronous e-recording listing by stateCode.
        ''' </summary>
        Public Function GetAllERecordingPartnersByStateAsync(ByVal stateCode As String) As System.Threading.Tasks.Task(Of tblERecordingPartnerByState()) Implements ITelteNex.GetAllERecordingPartnersByStateAsync
            Return MyBase.Channel.GetAllERecordingPartnersByStateAsync(stateCode)
        End Function
        
        ''' <summary>
        ''' Title search partners by stateCode only; same element type,
        ''' tblTitleSearchPartnerByState, as the client-specific listing below.
        ''' </summary>
        Public Function GetAllTitleSearchPartnersByState(ByVal stateCode As String) As tblTitleSearchPartnerByState() Implements ITelteNex.GetAllTitleSearchPartnersByState
            Return MyBase.Channel.GetAllTitleSearchPartnersByState(stateCode)
        End Function
        
        ''' <summary>
        ''' Task form of the state-only title search listing.
        ''' </summary>
        Public Function GetAllTitleSearchPartnersByStateAsync(ByVal stateCode As String) As System.Threading.Tasks.Task(Of tblTitleSearchPartnerByState()) Implements ITelteNex.GetAllTitleSearchPartnersByStateAsync
            Return MyBase.Channel.GetAllTitleSearchPartnersByStateAsync(stateCode)
        End Function
        
        ''' <summary>
        ''' Adds an Integer ClientID after stateCode and returns the same element type as the
        ''' state-only listing, so callers can switch between the two without changing the variable
        ''' type.
        ''' </summary>
        Public Function GetAllTitleSearchPartnersByStateAndClientID(ByVal stateCode As String, ByVal ClientID As Integer) As tblTitleSearchPartnerByState() Implements ITelteNex.GetAllTitleSearchPartnersByStateAndClientID
            Return MyBase.Channel.GetAllTitleSearchPartnersByStateAndClientID(stateCode, ClientID)
        End Function
        
        ''' <summary>
        ''' Asynchronous client-specific title search listing.
        ''' </summary>
        Public Function GetAllTitleSearchPartnersByStateAndClientIDAsync(ByVal stateCode As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of tblTitleSearchPartnerByState()) Implements ITelteNex.GetAllTitleSearchPartnersByStateAndClientIDAsync
            Return MyBase.Channel.GetAllTitleSearchPartnersByStateAndClientIDAsync(stateCode, ClientID)
        End Function
        
        ''' <summary>
        ''' Returns TitleSearchPartnersByStateForAClient elements rather than
        ''' tblTitleSearchPartnerByState, so code moving from the plain client listing to this one
        ''' must also change the type it stores results in.
        ''' </summary>
        Public Function GetAllTitleSearchPartnersWithDesiredPartnersByStateAndClientID(ByVal stateCode As String, ByVal ClientID As Integer) As TitleSearchPartnersByStateForAClient() Implements ITelteNex.GetAllTitleSearchPartnersWithDesiredPartnersByStateAndClientID
            Return MyBase.Channel.GetAllTitleSearchPartnersWithDesiredPartnersByStateAndClientID(stateCode, ClientID)
        End Function
        
        ''' <summary>
        ''' Task form of this listing; the task's result type is the
        ''' TitleSearchPartnersByStateForAClient array.
        ''' </summary>
        Public Function GetAllTitleSearchPartnersWithDesiredPartnersByStateAndClientIDAsync(ByVal stateCode As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of TitleSearchPartnersByStateForAClient()) Implements ITelteNex.GetAllTitleSearchPartnersWithDesiredPartnersByStateAndClientIDAsync
            Return MyBase.Channel.GetAllTitleSearchPartnersWithDesiredPartnersByStateAndClientIDAsync(stateCode, ClientID)
        End Function
        
        ''' <summary>
        ''' Twelve positional arguments, eleven of them Strings and only ccMasterID a Long;
        ''' transposing two String neighbours such as userEmail and partner still compiles and sends
        ''' each under the other's name, which named arguments (userEmail:=, partner:=) avoid.
        ''' needByDate is a String, so its date format is up to the caller.
        ''' </summary>
        Public Function SaveLienSearchOrderForACCMasterID(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal lienSearchRequestContent As String) As Boolean Implements ITelteNex.SaveLienSearchOrderForACCMasterID
            Return MyBase.Channel.SaveLienSearchOrderForACCMasterID(FileNo, ClientNo, ccMasterID, orderID, status, userEmail, partner, docType, docIdentifier, userNote, needByDate, lienSearchRequestContent)
        End Function
        
        ''' <summary>
        ''' Task-returning lien save with the same twelve arguments in the same order.
        ''' </summary>
        Public Function SaveLienSearchOrderForACCMasterIDAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal lienSearchRequestContent As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.SaveLienSearchOrderForACCMasterIDAsync
            Return MyBase.Channel.SaveLienSearchOrderForACCMasterIDAsync(FileNo, ClientNo, ccMasterID, orderID, status, userEmail, partner, docType, docIdentifier, userNote, needByDate, lienSearchRequestContent)
        End Function
        
        ''' <summary>
        ''' The same twelve arguments as the plain lien save, with propertyAddress appended as the
        ''' thirteenth, so the earlier positions do not move.
        ''' </summary>
        Public Function SaveLienSearchOrderWithPropertyAddressForACCMasterID(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal lienSearchRequestContent As String, ByVal propertyAddress As String) As Boolean Implements ITelteNex.SaveLienSearchOrderWithPropertyAddressForACCMasterID
            Return MyBase.Channel.SaveLienSearchOrderWithPropertyAddressForACCMasterID(FileNo, ClientNo, ccMasterID, orderID, status, userEmail, partner, docType, docIdentifier, userNote, needByDate, lienSearchRequestContent, propertyAddress)
        End Function
        
        ''' <summary>
        ''' Asynchronous lien save with property address; thirteen arguments forwarded in place.
        ''' </summary>
        Public Function SaveLienSearchOrderWithPropertyAddressForACCMasterIDAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal lienSearchRequestContent As String, ByVal propertyAddress As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.SaveLienSearchOrderWithPropertyAddressForACCMasterIDAsync
            Return MyBase.Channel.SaveLienSearchOrderWithPropertyAddressForACCMasterIDAsync(FileNo, ClientNo, ccMasterID, orderID, status, userEmail, partner, docType, docIdentifier, userNote, needByDate, lienSearchRequestContent, propertyAddress)
        End Function
        
        ''' <summary>
        ''' Same thirteen-argument shape as the lien save with address; the content argument keeps
        ''' the name lienSearchRequestContent here and is forwarded in the twelfth slot.
        ''' </summary>
        Public Function SaveTaxCertificateOrderWithPropertyAddressForACCMasterID(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal lienSearchRequestContent As String, ByVal propertyAddress As String) As Boolean Implements ITelteNex.SaveTaxCertificateOrderWithPropertyAddressForACCMasterID
            Return MyBase.Channel.SaveTaxCertificateOrderWithPropertyAddressForACCMasterID(FileNo, ClientNo, ccMasterID, orderID, status, userEmail, partner, docType, docIdentifier, userNote, needByDate, lienSearchRequestContent, propertyAddress)
        End Function
        
        ''' <summary>
        ''' Task form of the tax certificate save, with identical argument positions.
        ''' </summary>
        Public Function SaveTaxCertificateOrderWithPropertyAddressForACCMasterIDAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal lienSearchRequestContent As String, ByVal propertyAddress As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.SaveTaxCertificateOrderWithPropertyAddressForACCMasterIDAsync
            Return MyBase.Channel.SaveTaxCertificateOrderWithPropertyAddressForACCMasterIDAsync(FileNo, ClientNo, ccMasterID, orderID, status, userEmail, partner, docType, docIdentifier, userNote, needByDate, lienSearchRequestContent, propertyAddress)
        End Function
        
        ''' <summary>
        ''' HOA save with the same thirteen-argument layout, again carrying its content in the
        ''' parameter named lienSearchRequestContent.
        ''' </summary>
        Public Function SaveHOAIDOrderWithPropertyAddressForACCMasterID(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal lienSearchRequestContent As String, ByVal propertyAddress As String) As Boolean Implements ITelteNex.SaveHOAIDOrderWithPropertyAddressForACCMasterID
            Return MyBase.Channel.SaveHOAIDOrderWithPropertyAddressForACCMasterID(FileNo, ClientNo, ccMasterID, orderID, status, userEmail, partner, docType, docIdentifier, userNote, needByDate, lienSearchRequestContent, propertyAddress)
        End Function
        
        ''' <summary>
        ''' Asynchronous HOA save; arguments pass through in the same order.
        ''' </summary>
        Public Function SaveHOAIDOrderWithPropertyAddressForACCMasterIDAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal lienSearchRequestContent As String, ByVal propertyAddress As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.SaveHOAIDOrderWithPropertyAddressForACCMasterIDAsync
            Return MyBase.Channel.SaveHOAIDOrderWithPropertyAddressForACCMasterIDAsync(FileNo, ClientNo, ccMasterID, orderID, status, userEmail, partner, docType, docIdentifier, userNote, needByDate, lienSearchRequestContent, propertyAddress)
        End Function
        
        ''' <summary>
        ''' Identifies the order by the FileNo and ClientNo Strings instead of a Long ccMasterID;
        ''' attachedDocStorageID is the only non-String argument, in thirteenth place, with
        ''' titleSearchRequestContent last. The lowercase name is bound to the contract by the
        ''' Implements clause, and VB callers may write it in any case.
        ''' </summary>
        Public Function saveTitleSearchOrderByFileNoClientNo(ByVal FileNo As String, ByVal ClientNo As String, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal parentOrderID As String, ByVal requestType As String, ByVal attachedDocStorageID As Long, ByVal titleSearchRequestContent As String) As Boolean Implements ITelteNex.saveTitleSearchOrderByFileNoClientNo
            Return MyBase.Channel.saveTitleSearchOrderByFileNoClientNo(FileNo, ClientNo, orderID, status, userEmail, partner, docType, docIdentifier, userNote, needByDate, parentOrderID, requestType, attachedDocStorageID, titleSearchRequestContent)
        End Function
        
        ''' <summary>
        ''' Task form of the FileNo/ClientNo title save; fourteen arguments in the same order.
        ''' </summary>
        Public Function saveTitleSearchOrderByFileNoClientNoAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal parentOrderID As String, ByVal requestType As String, ByVal attachedDocStorageID As Long, ByVal titleSearchRequestContent As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.saveTitleSearchOrderByFileNoClientNoAsync
            Return MyBase.Channel.saveTitleSearchOrderByFileNoClientNoAsync(FileNo, ClientNo, orderID, status, userEmail, partner, docType, docIdentifier, userNote, needByDate, parentOrderID, requestType, attachedDocStorageID, titleSearchRequestContent)
        End Function
        
        ''' <summary>
        ''' Sixteen arguments. requestType (twelfth) and Requestype (fifteenth) are separate
        ''' parameters because their spelling differs, and VB ignores only letter case; both must be
        ''' supplied, with orderNumber last.
        ''' </summary>
        Public Function SaveTitleSearchOrderForACCMasterID(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal parentOrderID As String, ByVal requestType As String, ByVal attachedDocStorageID As Long, ByVal titleSearchRequestContent As String, ByVal Requestype As String, ByVal orderNumber As String) As Boolean Implements ITelteNex.SaveTitleSearchOrderForACCMasterID
            Return MyBase.Channel.SaveTitleSearchOrderForACCMasterID(ccMasterID, ClientID, orderID, status, userEmail, partner, docType, docIdentifier, userNote, needByDate, parentOrderID, requestType, attachedDocStorageID, titleSearchRequestContent, Requestype, orderNumber)
        End Function
        
        ''' <summary>
        ''' Asynchronous CCMasterID title save; the two request-type Strings keep their separate
        ''' positions.
        ''' </summary>
        Public Function SaveTitleSearchOrderForACCMasterIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal parentOrderID As String, ByVal requestType As String, ByVal attachedDocStorageID As Long, ByVal titleSearchRequestContent As String, ByVal Requestype As String, ByVal orderNumber As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.SaveTitleSearchOrderForACCMasterIDAsync
            Return MyBase.Channel.SaveTitleSearchOrderForACCMasterIDAsync(ccMasterID, ClientID, orderID, status, userEmail, partner, docType, docIdentifier, userNote, needByDate, parentOrderID, requestType, attachedDocStorageID, titleSearchRequestContent, Requestype, orderNumber)
        End Function
        
        ''' <summary>
        ''' Seventeen arguments: TransactionID sits sixteenth, before orderNumber, so appending a
        ''' transaction value to a call copied from the sixteen-argument save would put it into
        ''' orderNumber and the order number into TransactionID.
        ''' </summary>
        Public Function SaveTitleSearchOrderForACCMasterIDWithTheFundProductCode(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal parentOrderID As String, ByVal requestType As String, ByVal attachedDocStorageID As Long, ByVal titleSearchRequestContent As String, ByVal Requestype As String, ByVal TransactionID As String, ByVal orderNumber As String) As Boolean Implements ITelteNex.SaveTitleSearchOrderForACCMasterIDWithTheFundProductCode
            Return MyBase.Channel.SaveTitleSearchOrderForACCMasterIDWithTheFundProductCode(ccMasterID, ClientID, orderID, status, userEmail, partner, docType, docIdentifier, userNote, needByDate, parentOrderID, requestType, attachedDocStorageID, titleSearchRequestContent, Requestype, TransactionID, orderNumber)
        End Function
        
        ''' <summary>
        ''' Task form of the save with TransactionID; the same seventeen positions apply.
        ''' </summary>
        Public Function SaveTitleSearchOrderForACCMasterIDWithTheFundProductCodeAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal parentOrderID As String, ByVal requestType As String, ByVal attachedDocStorageID As Long, ByVal titleSearchRequestContent As String, ByVal Requestype As String, ByVal TransactionID As String, ByVal orderNumber As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.SaveTitleSearchOrderForACCMasterIDWithTheFundProductCodeAsync
            Return MyBase.Channel.SaveTitleSearchOrderForACCMasterIDWithTheFundProductCodeAsync(ccMasterID, ClientID, orderID, status, userEmail, partner, docType, docIdentifier, userNote, needByDate, parentOrderID, requestType, attachedDocStorageID, titleSearchRequestContent, Requestype, TransactionID, orderNumber)
        End Function
        
        ''' <summary>
        ''' Twenty-four arguments: four groups (title, lien, survey, eRecording), each of Boolean,
        ''' String, Boolean, String, then five contact Strings, a Decimal billingRate and a Boolean.
        ''' With Option Strict Off, "True" passed to a Boolean slot converts, while "yes" compiles
        ''' but throws InvalidCastException when the call runs.
        ''' </summary>
        Public Function InsertOutsidePartnerInformation(ByVal partnerName As String, ByVal titlePartner As Boolean, ByVal titleCorrespondence As String, ByVal titleReturnService As Boolean, ByVal titleReturnServiceType As String, ByVal lienPartner As Boolean, ByVal lienCorrespondence As String, ByVal lienReturnSerivce As Boolean, ByVal lienReturnServiceType As String, ByVal surveyParter As Boolean, ByVal surveyCorrespondence As String, ByVal surveyReturnService As Boolean, ByVal surveyReturnServiceType As String, ByVal eRecordingPartner As Boolean, ByVal eRecordingCorrespondence As String, ByVal eRecordingReturnService As Boolean, ByVal eRecordingReturnServiceType As String, ByVal partnerEmail As String, ByVal partnerPhone As String, ByVal partnerIDKey As String, ByVal partnerAddress As String, ByVal partnerVendorNumber As String, ByVal billingRate As Decimal, ByVal usePaymentTracking As Boolean) As Boolean Implements ITelteNex.InsertOutsidePartnerInformation
            Return MyBase.Channel.InsertOutsidePartnerInformation(partnerName, titlePartner, titleCorrespondence, titleReturnService, titleReturnServiceType, lienPartner, lienCorrespondence, lienReturnSerivce, lienReturnServiceType, surveyParter, surveyCorrespondence, surveyReturnService, surveyReturnServiceType, eRecordingPartner, eRecordingCorrespondence, eRecordingReturnService, eRecordingReturnServiceType, partnerEmail, partnerPhone, partnerIDKey, partnerAddress, partnerVendorNumber, billingRate, usePaymentTracking)
        End Function
        
        ''' <summary>
        ''' Asynchronous partner insert; conversion errors in the Boolean or Decimal slots are
        ''' raised during this call, before any task is returned.
        ''' </summary>
        Public Function InsertOutsidePartnerInformationAsync(ByVal partnerName As String, ByVal titlePartner As Boolean, ByVal titleCorrespondence As String, ByVal titleReturnService As Boolean, ByVal titleReturnServiceType As String, ByVal lienPartner As Boolean, ByVal lienCorrespondence As String, ByVal lienReturnSerivce As Boolean, ByVal lienReturnServiceType As String, ByVal surveyParter As Boolean, ByVal surveyCorrespondence As String, ByVal surveyReturnService As Boolean, ByVal surveyReturnServiceType As String, ByVal eRecordingPartner As Boolean, ByVal eRecordingCorrespondence As String, ByVal eRecordingReturnService As Boolean, ByVal eRecordingReturnServiceType As String, ByVal partnerEmail As String, ByVal partnerPhone As String, ByVal partnerIDKey As String, ByVal partnerAddress As String, ByVal partnerVendorNumber As String, ByVal billingRate As Decimal, ByVal usePaymentTracking As Boolean) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.InsertOutsidePartnerInformationAsync
            Return MyBase.Channel.InsertOutsidePartnerInformationAsync(partnerName, titlePartner, titleCorrespondence, titleReturnService, titleReturnServiceType, lienPartner, lienCorrespondence, lienReturnSerivce, lienReturnServiceType, surveyParter, surveyCorrespondence, surveyReturnService, surveyReturnServiceType, eRecordingPartner, eRecordingCorrespondence, eRecordingReturnService, eRecordingReturnServiceType, partnerEmail, partnerPhone, partnerIDKey, partnerAddress, partnerVendorNumber, billingRate, usePaymentTracking)
        End Function
        
        ''' <summary>
        ''' partnerID links the new contact to a partner, whereas the update and remove calls take a
        ''' contactID that identifies the contact itself.
        ''' </summary>
        Public Function InsertOutsidePartnerContact(ByVal partnerID As Integer, ByVal contactName As String, ByVal contactPhone As String, ByVal contactEmail As String, ByVal contactTitle As String) As Boolean Implements ITelteNex.InsertOutsidePartnerContact
            Return MyBase.Channel.InsertOutsidePartnerContact(partnerID, contactName, contactPhone, contactEmail, contactTitle)
        End Function
        
        ''' <summary>
        ''' Task form of the contact insert, with the same five arguments.
        ''' </summary>
        Public Function InsertOutsidePartnerContactAsync(ByVal partnerID As Integer, ByVal contactName As String, ByVal contactPhone As String, ByVal contactEmail As String, ByVal contactTitle As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.InsertOutsidePartnerContactAsync
            Return MyBase.Channel.InsertOutsidePartnerContactAsync(partnerID, contactName, contactPhone, contactEmail, contactTitle)
        End Function
        
        ''' <summary>
        ''' Same four String fields, in the same order, as the insert, but keyed by contactID;
        ''' passing a partner ID here sends it as a contact ID unchanged.
        ''' </summary>
        Public Function UpdateOutsidePartnerContact(ByVal contactID As Integer, ByVal contactName As String, ByVal contactPhone As String, ByVal contactEmail As String, ByVal contactTitle As String) As Boolean Implements ITelteNex.UpdateOutsidePartnerContact
            Return MyBase.Channel.UpdateOutsidePartnerContact(contactID, contactName, contactPhone, contactEmail, contactTitle)
        End Function
        
        ''' <summary>
        ''' Asynchronous contact update.
        ''' </summary>
        Public Function UpdateOutsidePartnerContactAsync(ByVal contactID As Integer, ByVal contactName As String, ByVal contactPhone As String, ByVal contactEmail As String, ByVal contactTitle As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.UpdateOutsidePartnerContactAsync
            Return MyBase.Channel.UpdateOutsidePartnerContactAsync(contactID, contactName, contactPhone, contactEmail, contactTitle)
        End Function
        
        ''' <summary>
        ''' Only the Integer contactID is sent; the Boolean result comes from the service, with no
        ''' confirmation step here.
        ''' </summary>
        Public Function RemoveOutsidePartnerContact(ByVal contactID As Integer) As Boolean Implements ITelteNex.RemoveOutsidePartnerContact
            Return MyBase.Channel.RemoveOutsidePartnerContact(contactID)
        End Function
        
        ''' <summary>
        ''' Task form of the contact removal.
        ''' </summary>
        Public Function RemoveOutsidePartnerContactAsync(ByVal contactID As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.RemoveOutsidePartnerContactAsync
            Return MyBase.Channel.RemoveOutsidePartnerContactAsync(contactID)
        End Function
        
        ''' <summary>
        ''' The insert's twenty-four arguments with id prepended, so every other argument moves one
        ''' position to the right; a positional call adapted from the insert must insert id first.
        ''' </summary>
        Public Function UpdateOutsidePartnerInformation(ByVal id As Integer, ByVal partnerName As String, ByVal titlePartner As Boolean, ByVal titleCorrespondence As String, ByVal titleReturnService As Boolean, ByVal titleReturnServiceType As String, ByVal lienPartner As Boolean, ByVal lienCorrespondence As String, ByVal lienReturnSerivce As Boolean, ByVal lienReturnServiceType As String, ByVal surveyParter As Boolean, ByVal surveyCorrespondence As String, ByVal surveyReturnService As Boolean, ByVal surveyReturnServiceType As String, ByVal eRecordingPartner As Boolean, ByVal eRecordingCorrespondence As String, ByVal eRecordingReturnService As Boolean, ByVal eRecordingReturnServiceType As String, ByVal partnerEmail As String, ByVal partnerPhone As String, ByVal partnerIDKey As String, ByVal partnerAddress As String, ByVal partnerVendorNumber As String, ByVal billingRate As Decimal, ByVal usePaymentTracking As Boolean) As Boolean Implements ITelteNex.UpdateOutsidePartnerInformation
            Return MyBase.Channel.UpdateOutsidePartnerInformation(id, partnerName, titlePartner, titleCorrespondence, titleReturnService, titleReturnServiceType, lienPartner, lienCorrespondence, lienReturnSerivce, lienReturnServiceType, surveyParter, surveyCorrespondence, surveyReturnService, surveyReturnServiceType, eRecordingPartner, eRecordingCorrespondence, eRecordingReturnService, eRecordingReturnServiceType, partnerEmail, partnerPhone, partnerIDKey, partnerAddress, partnerVendorNumber, billingRate, usePaymentTracking)
        End Function
        
        ''' <summary>
        ''' Asynchronous partner update; the same twenty-five positions apply.
        ''' </summary>
        Public Function UpdateOutsidePartnerInformationAsync(ByVal id As Integer, ByVal partnerName As String, ByVal titlePartner As Boolean, ByVal titleCorrespondence As String, ByVal titleReturnService As Boolean, ByVal titleReturnServiceType As String, ByVal lienPartner As Boolean, ByVal lienCorrespondence As String, ByVal lienReturnSerivce As Boolean, ByVal lienReturnServiceType As String, ByVal surveyParter As Boolean, ByVal surveyCorrespondence As String, ByVal surveyReturnService As Boolean, ByVal surveyReturnServiceType As String, ByVal eRecordingPartner As Boolean, ByVal eRecordingCorrespondence As String, ByVal eRecordingReturnService As Boolean, ByVal eRecordingReturnServiceType As String, ByVal partnerEmail As String, ByVal partnerPhone As String, ByVal partnerIDKey As String, ByVal partnerAddress As String, ByVal partnerVendorNumber As String, ByVal billingRate As Decimal, ByVal usePaymentTracking As Boolean) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.UpdateOutsidePartnerInformationAsync
            Return MyBase.Channel.UpdateOutsidePartnerInformationAsync(id, partnerName, titlePartner, titleCorrespondence, titleReturnService, titleReturnServiceType, lienPartner, lienCorrespondence, lienReturnSerivce, lienReturnServiceType, surveyParter, surveyCorrespondence, surveyReturnService, surveyReturnServiceType, eRecordingPartner, eRecordingCorrespondence, eRecordingReturnService, eRecordingReturnServiceType, partnerEmail, partnerPhone, partnerIDKey, partnerAddress, partnerVendorNumber, billingRate, usePaymentTracking)
        End Function
        
        ''' <summary>
        ''' Twenty-four arguments, mostly Strings, with Active and refinance as Booleans and
        ''' CloseDate as a Date; CloseDate goes out as a date value, unlike the String needByDate of
        ''' the order save calls.
        ''' </summary>
        Public Function SaveOrderInfoFromOrderMaker(ByVal userID As String, ByVal ClientID As Integer, ByVal Active As Boolean, ByVal CreatedBy As String, ByVal B1Info As String, ByVal B2Info As String, ByVal S1Info As String, ByVal S2Info As String, ByVal PropertyInfo As String, ByVal CloseDate As Date, ByVal FileInfo As String, ByVal refinance As Boolean, ByVal PartyInfo As String, ByVal SecondPayoffInfo As String, ByVal AssumptionInfo As String, ByVal FloodInfo As String, ByVal HazardInfo As String, ByVal HOAInfo As String, ByVal LenderPayoffInfo As String, ByVal PestInfo As String, ByVal SearchInfo As String, ByVal SurveyInfo As String, ByVal Notes As String, ByVal ancilalryUsercompanyName As String) As Boolean Implements ITelteNex.SaveOrderInfoFromOrderMaker
            Return MyBase.Channel.SaveOrderInfoFromOrderMaker(userID, ClientID, Active, CreatedBy, B1Info, B2Info, S1Info, S2Info, PropertyInfo, CloseDate, FileInfo, refinance, PartyInfo, SecondPayoffInfo, AssumptionInfo, FloodInfo, HazardInfo, HOAInfo, LenderPayoffInfo, PestInfo, SearchInfo, SurveyInfo, Notes, ancilalryUsercompanyName)
        End Function
        
        ''' <summary>
        ''' Task form of the order maker save, with the same twenty-four positions.
        ''' </summary>
        Public Function SaveOrderInfoFromOrderMakerAsync(ByVal userID As String, ByVal ClientID As Integer, ByVal Active As Boolean, ByVal CreatedBy As String, ByVal B1Info As String, ByVal B2Info As String, ByVal S1Info As String, ByVal S2Info As String, ByVal PropertyInfo As String, ByVal CloseDate As Date, ByVal FileInfo As String, ByVal refinance As Boolean, ByVal PartyInfo As String, ByVal SecondPayoffInfo As String, ByVal AssumptionInfo As String, ByVal FloodInfo As String, ByVal HazardInfo As String, ByVal HOAInfo As String, ByVal LenderPayoffInfo As String, ByVal PestInfo As String, ByVal SearchInfo As String, ByVal SurveyInfo As String, ByVal Notes As String, ByVal ancilalryUsercompanyName As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.SaveOrderInfoFromOrderMakerAsync
            Return MyBase.Channel.SaveOrderInfoFromOrderMakerAsync(userID, ClientID, Active, CreatedBy, B1Info, B2Info, S1Info, S2Info, PropertyInfo, CloseDate, FileInfo, refinance, PartyInfo, SecondPayoffInfo, AssumptionInfo, FloodInfo, HazardInfo, HOAInfo, LenderPayoffInfo, PestInfo, SearchInfo, SurveyInfo, Notes, ancilalryUsercompanyName)
        End Function
        
        ''' <summary>
        ''' Returns the tblOrderMakerOrder array for one UserEmail String; no paging happens here,
        ''' so the whole result arrives in one reply.
        ''' </summary>
        Public Function GetOrderMakerOrdersByUserEmail(ByVal UserEmail As String) As tblOrderMakerOrder() Implements ITelteNex.GetOrderMakerOrdersByUserEmail
            Return MyBase.Channel.GetOrderMakerOrdersByUserEmail(UserEmail)
        End Function
        
        ''' <summary>
        ''' Asynchronous listing by user email.
        ''' </summary>
        Public Function GetOrderMakerOrdersByUserEmailAsync(ByVal UserEmail As String) As System.Threading.Tasks.Task(Of tblOrderMakerOrder()) Implements ITelteNex.GetOrderMakerOrdersByUserEmailAsync
            Return MyBase.Channel.GetOrderMakerOrdersByUserEmailAsync(UserEmail)
        End Function
        
        ''' <summary>
        ''' Takes no arguments and returns every tblClient the service sends in a single array.
        ''' </summary>
        Public Function GetAllRalvariaClients() As tblClient() Implements ITelteNex.GetAllRalvariaClients
            Return MyBase.Channel.GetAllRalvariaClients()
        End Function
        
        ''' <summary>
        ''' Task form of the full client listing.
        ''' </summary>
        Public Function GetAllRalvariaClientsAsync() As System.Threading.Tasks.Task(Of tblClient()) Implements ITelteNex.GetAllRalvariaClientsAsync
            Return MyBase.Channel.GetAllRalvariaClientsAsync()
        End Function
        
        ''' <summary>
        ''' Same UserEmail argument and element type as the general listing; which orders count as
        ''' completed is decided by the service alone.
        ''' </summary>
        Public Function GetCompletedOrderMakerOrdersByUserEmail(ByVal UserEmail As String) As tblOrderMakerOrder() Implements ITelteNex.GetCompletedOrderMakerOrdersByUserEmail
            Return MyBase.Channel.GetCompletedOrderMakerOrdersByUserEmail(UserEmail)
        End Function
        
        ''' <summary>
        ''' Asynchronous completed-orders listing.
        ''' </summary>
        Public Function GetCompletedOrderMakerOrdersByUserEmailAsync(ByVal UserEmail As String) As System.Threading.Tasks.Task(Of tblOrderMakerOrder()) Implements ITelteNex.GetCompletedOrderMakerOrdersByUserEmailAsync
            Return MyBase.Channel.GetCompletedOrderMakerOrdersByUserEmailAsync(UserEmail)
        End Function
        
        ''' <summary>
        ''' The rejected-orders form of the user email listing, with the same signature as the
        ''' completed form.
        ''' </summary>
        Public Function GetRejectedOrderMakerOrdersByUserEmail(ByVal UserEmail As String) As tblOrderMakerOrder() Implements ITelteNex.GetRejectedOrderMakerOrdersByUserEmail
            Return MyBase.Channel.GetRejectedOrderMakerOrdersByUserEmail(UserEmail)
        End Function
        
        ''' <summary>
        ''' Task form of the rejected-orders listing.
        ''' </summary>
        Public Function GetRejectedOrderMakerOrdersByUserEmailAsync(ByVal UserEmail As String) As System.Threading.Tasks.Task(Of tblOrderMakerOrder()) Implements ITelteNex.GetRejectedOrderMakerOrdersByUserEmailAsync
            Return MyBase.Channel.GetRejectedOrderMakerOrdersByUserEmailAsync(UserEmail)
        End Function
        
        ''' <summary>
        ''' Lists by Integer ClientID instead of by user email; the element type stays
        ''' tblOrderMakerOrder.
        ''' </summary>
        Public Function GetOrderMakerOrdersByClient(ByVal ClientID As Integer) As tblOrderMakerOrder() Implements ITelteNex.GetOrderMakerOrdersByClient
            Return MyBase.Channel.GetOrderMakerOrdersByClient(ClientID)
        End Function
        
        ''' <summary>
        ''' Asynchronous listing by client.
        ''' </summary>
        Public Function GetOrderMakerOrdersByClientAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of tblOrderMakerOrder()) Implements ITelteNex.GetOrderMakerOrdersByClientAsync
            Return MyBase.Channel.GetOrderMakerOrdersByClientAsync(ClientID)
        End Function
        
        ''' <summary>
        ''' Returns only an Integer, so callers that need just the number receive no
        ''' tblOrderMakerOrder array.
        ''' </summary>
        Public Function GetOrderMakerOrdersCountByClient(ByVal ClientID As Integer) As Integer Implements ITelteNex.GetOrderMakerOrdersCountByClient
            Return MyBase.Channel.GetOrderMakerOrdersCountByClient(ClientID)
        End Function
        
        ''' <summary>
        ''' Task(Of Integer) form of the client order count.
        ''' </summary>
        Public Function GetOrderMakerOrdersCountByClientAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Integer) Implements ITelteNex.GetOrderMakerOrdersCountByClientAsync
            Return MyBase.Channel.GetOrderMakerOrdersCountByClientAsync(ClientID)
        End Function
        
        ''' <summary>
        ''' Takes no arguments and returns the Integer count from the service directly.
        ''' </summary>
        Public Function Get1099FileCount() As Integer Implements ITelteNex.Get1099FileCount
            Return MyBase.Channel.Get1099FileCount()
        End Function
        
        ''' <summary>
        ''' Asynchronous 1099 file count.
        ''' </summary>
        Public Function Get1099FileCountAsync() As System.Threading.Tasks.Task(Of Integer) Implements ITelteNex.Get1099FileCountAsync
            Return MyBase.Channel.Get1099FileCountAsync()
        End Function
        
        ''' <summary>
        ''' Thirteen arguments ending with the Boolean isQuote; with Option Strict Off, passing
        ''' "False" there converts to False, while text that is not a Boolean throws
        ''' InvalidCastException when the call runs.
        ''' </summary>
        Public Function SaveSurveyOrderForACCMasterID(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal surveyRequestContent As String, ByVal isQuote As Boolean) As Boolean Implements ITelteNex.SaveSurveyOrderForACCMasterID
            Return MyBase.Channel.SaveSurveyOrderForACCMasterID(FileNo, ClientNo, ccMasterID, orderID, status, userEmail, partner, docType, docIdentifier, userNote, needByDate, surveyRequestContent, isQuote)
        End Function
        
        ''' <summary>
        ''' Task form of the survey save, with the same thirteen positions.
        ''' </summary>
        Public Function SaveSurveyOrderForACCMasterIDAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal surveyRequestContent As String, ByVal isQuote As Boolean) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.SaveSurveyOrderForACCMasterIDAsync
            Return MyBase.Channel.SaveSurveyOrderForACCMasterIDAsync(FileNo, ClientNo, ccMasterID, orderID, status, userEmail, partner, docType, docIdentifier, userNote, needByDate, surveyRequestContent, isQuote)
        End Function
        
        ''' <summary>
        ''' propAddress comes fourteenth, after isQuote, unlike the lien, tax and HOA saves, where
        ''' the address directly follows the content String.
        ''' </summary>
        Public Function SaveSurveyOrderWithPropertyAddressForACCMasterID(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal surveyRequestContent As String, ByVal isQuote As Boolean, ByVal propAddress As String) As Boolean Implements ITelteNex.SaveSurveyOrderWithPropertyAddressForACCMasterID
            Return MyBase.Channel.SaveSurveyOrderWithPropertyAddressForACCMasterID(FileNo, ClientNo, ccMasterID, orderID, status, userEmail, partner, docType, docIdentifier, userNote, needByDate, surveyRequestContent, isQuote, propAddress)
        End Function
    End Class
End Namespace
