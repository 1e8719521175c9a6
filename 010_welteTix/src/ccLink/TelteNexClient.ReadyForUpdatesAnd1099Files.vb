' Makes the operations of an ITelteNex service callable as ordinary methods by deriving from WCF's
' ClientBase and passing each call to the typed channel that the base class holds. Most operations
' come as a blocking method and a Task-returning Async method with the same parameter list, and
' both reach the same channel operation, so choosing between them affects threading but not the
' request sent. That channel is the only state the methods share. The methods never call each
' other and need no particular call order. Update, insert, save and delete operations return a
' Boolean, while the rest return records, arrays, Booleans, strings or, in one case, an Integer.
Namespace ccLink
Partial Public Class TelteNexClient
    Inherits System.ServiceModel.ClientBase(Of welteTix.ccLink.ITelteNex)
    Implements welteTix.ccLink.ITelteNex

    ''' <summary>
    ''' Every member of this client forwards its arguments to MyBase.Channel unchanged and in the
    ''' same order, then returns whatever the service sends back. No member checks input, catches
    ''' errors or retries. Each member implements the matching ITelteNex operation, so any signature
    ''' change here must match the interface. The blocking forms hold the calling thread for the
    ''' whole round trip. On a Windows Forms UI thread that freezes the form until the service
    ''' answers, so the Async form suits UI code. Communication failures come out as exceptions from
    ''' the blocking form. Once the channel has faulted, later calls on the same client instance
    ''' fail as well, and a new client is needed.
    ''' </summary>
    Public Function GetTIOwnerForACCMasterID(ByVal ccmasterid As Long) As welteTix.ccLink.TIOWNER Implements welteTix.ccLink.ITelteNex.GetTIOwnerForACCMasterID
        ' The Implements clause, not the method name, binds this member to the interface
        ' operation, so renaming the local method in VB keeps the contract as long as the clause
        ' still names GetTIOwnerForACCMasterID. Only the Long id is sent, with no client id beside
        ' it, unlike most lookups below that pair an id with ClientID.
        Return MyBase.Channel.GetTIOwnerForACCMasterID(ccmasterid)
    End Function

    Public Function GetTIOwnerForACCMasterIDAsync(ByVal ccmasterid As Long) As System.Threading.Tasks.Task(Of welteTix.ccLink.TIOWNER) Implements welteTix.ccLink.ITelteNex.GetTIOwnerForACCMasterIDAsync
        ' Returns the channel's Task without awaiting it, so no continuation runs inside this
        ' method and no context is captured here. The caller decides where to await the Task and
        ' where a failure gets observed.
        Return MyBase.Channel.GetTIOwnerForACCMasterIDAsync(ccmasterid)
    End Function

    Public Function GetCountyNamesByState(ByVal state As String) As String() Implements welteTix.ccLink.ITelteNex.GetCountyNamesByState
        ' The state string reaches the service exactly as typed. Nothing here trims it or changes
        ' its case, so any normalisation the service expects must be done by the caller.
        Return MyBase.Channel.GetCountyNamesByState(state)
    End Function

    Public Function GetCountyNamesByStateAsync(ByVal state As String) As System.Threading.Tasks.Task(Of String()) Implements welteTix.ccLink.ITelteNex.GetCountyNamesByStateAsync
        Return MyBase.Channel.GetCountyNamesByStateAsync(state)
    End Function

    ''' <summary>
    ''' The argument array and the result array share one element type, so a result can be passed
    ''' back in as resList without conversion. Which elements come back, and in what order, is
    ''' decided by the service from resList and userEmail.
    ''' </summary>
    Public Function filterInformantFileListByAccess(ByVal resList() As welteTix.ccLink.uspGetCCMasterIDAndClientIDandFileNoAndSettlementAgencyByEmail_Result, ByVal userEmail As String) As welteTix.ccLink.uspGetCCMasterIDAndClientIDandFileNoAndSettlementAgencyByEmail_Result() Implements welteTix.ccLink.ITelteNex.filterInformantFileListByAccess
        Return MyBase.Channel.filterInformantFileListByAccess(resList, userEmail)
    End Function

    Public Function filterInformantFileListByAccessAsync(ByVal resList() As welteTix.ccLink.uspGetCCMasterIDAndClientIDandFileNoAndSettlementAgencyByEmail_Result, ByVal userEmail As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.uspGetCCMasterIDAndClientIDandFileNoAndSettlementAgencyByEmail_Result()) Implements welteTix.ccLink.ITelteNex.filterInformantFileListByAccessAsync
        ' The Task's result has the same element type as the blocking form's return value, so code
        ' can move between the two forms without touching how it reads the array.
        Return MyBase.Channel.filterInformantFileListByAccessAsync(resList, userEmail)
    End Function

    ''' <summary>
    ''' Seven positional arguments, and five of them are Strings (orderID, OrderStatus, FileName,
    ''' price, partnerInvoiceNumber), so swapping two of them still compiles. VB named arguments
    ''' such as price:=... guard against that. The price goes out as text in whatever format the
    ''' caller built, not as a number.
    ''' </summary>
    Public Function updateTblLienSearchDocumentNameAndOrderStatusWithStorageID(ByVal storageID As Long, ByVal orderID As String, ByVal OrderStatus As String, ByVal FileName As String, ByVal price As String, ByVal partnerInvoiceNumber As String, ByVal ClientID As Integer) As Boolean Implements welteTix.ccLink.ITelteNex.updateTblLienSearchDocumentNameAndOrderStatusWithStorageID
        Return MyBase.Channel.updateTblLienSearchDocumentNameAndOrderStatusWithStorageID(storageID, orderID, OrderStatus, FileName, price, partnerInvoiceNumber, ClientID)
    End Function

    ''' <summary>
    ''' Takes the same seven parameters in the same order as the blocking form. A change to one
    ''' signature must be matched in the other and in both interface members.
    ''' </summary>
    Public Function updateTblLienSearchDocumentNameAndOrderStatusWithStorageIDAsync(ByVal storageID As Long, ByVal orderID As String, ByVal OrderStatus As String, ByVal FileName As String, ByVal price As String, ByVal partnerInvoiceNumber As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.updateTblLienSearchDocumentNameAndOrderStatusWithStorageIDAsync
        Return MyBase.Channel.updateTblLienSearchDocumentNameAndOrderStatusWithStorageIDAsync(storageID, orderID, OrderStatus, FileName, price, partnerInvoiceNumber, ClientID)
    End Function

    ''' <summary>
    ''' This method and the three after it share one signature of (orderID As String, OrderStatus As
    ''' String, ClientID As Integer). Calling the wrong one of the four compiles and runs, and only
    ''' the method chosen decides which record set the service updates.
    ''' </summary>
    Public Function UpdateTblLienSearchStatusByOrderIDandClientID(ByVal orderID As String, ByVal OrderStatus As String, ByVal ClientID As Integer) As Boolean Implements welteTix.ccLink.ITelteNex.UpdateTblLienSearchStatusByOrderIDandClientID
        Return MyBase.Channel.UpdateTblLienSearchStatusByOrderIDandClientID(orderID, OrderStatus, ClientID)
    End Function

    Public Function UpdateTblLienSearchStatusByOrderIDandClientIDAsync(ByVal orderID As String, ByVal OrderStatus As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.UpdateTblLienSearchStatusByOrderIDandClientIDAsync
        Return MyBase.Channel.UpdateTblLienSearchStatusByOrderIDandClientIDAsync(orderID, OrderStatus, ClientID)
    End Function

    ''' <summary>
    ''' Same argument shape as UpdateTblLienSearchStatusByOrderIDandClientID. Only the method chosen
    ''' sets the target of the status change.
    ''' </summary>
    Public Function UpdateTblPayoffTrackingStatusByOrderIDandClientID(ByVal orderID As String, ByVal OrderStatus As String, ByVal ClientID As Integer) As Boolean Implements welteTix.ccLink.ITelteNex.UpdateTblPayoffTrackingStatusByOrderIDandClientID
        Return MyBase.Channel.UpdateTblPayoffTrackingStatusByOrderIDandClientID(orderID, OrderStatus, ClientID)
    End Function

    Public Function UpdateTblPayoffTrackingStatusByOrderIDandClientIDAsync(ByVal orderID As String, ByVal OrderStatus As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.UpdateTblPayoffTrackingStatusByOrderIDandClientIDAsync
        Return MyBase.Channel.UpdateTblPayoffTrackingStatusByOrderIDandClientIDAsync(orderID, OrderStatus, ClientID)
    End Function

    ''' <summary>
    ''' Same argument shape as the other status updates around it. An orderID valid for one of them
    ''' goes to this method unchanged, because nothing here translates ids between record kinds.
    ''' </summary>
    Public Function UpdateTblTaxCertificateStatusByOrderIDandClientID(ByVal orderID As String, ByVal OrderStatus As String, ByVal ClientID As Integer) As Boolean Implements welteTix.ccLink.ITelteNex.UpdateTblTaxCertificateStatusByOrderIDandClientID
        Return MyBase.Channel.UpdateTblTaxCertificateStatusByOrderIDandClientID(orderID, OrderStatus, ClientID)
    End Function

    Public Function UpdateTblTaxCertificateStatusByOrderIDandClientIDAsync(ByVal orderID As String, ByVal OrderStatus As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.UpdateTblTaxCertificateStatusByOrderIDandClientIDAsync
        Return MyBase.Channel.UpdateTblTaxCertificateStatusByOrderIDandClientIDAsync(orderID, OrderStatus, ClientID)
    End Function

    ''' <summary>
    ''' Same argument shape as the three status updates above it. The Async twin below keeps the
    ''' same parameter order.
    ''' </summary>
    Public Function UpdateTblHOAIDStatusByOrderIDandClientID(ByVal orderID As String, ByVal OrderStatus As String, ByVal ClientID As Integer) As Boolean Implements welteTix.ccLink.ITelteNex.UpdateTblHOAIDStatusByOrderIDandClientID
        Return MyBase.Channel.UpdateTblHOAIDStatusByOrderIDandClientID(orderID, OrderStatus, ClientID)
    End Function

    Public Function UpdateTblHOAIDStatusByOrderIDandClientIDAsync(ByVal orderID As String, ByVal OrderStatus As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.UpdateTblHOAIDStatusByOrderIDandClientIDAsync
        Return MyBase.Channel.UpdateTblHOAIDStatusByOrderIDandClientIDAsync(orderID, OrderStatus, ClientID)
    End Function

    ''' <summary>
    ''' The argument order differs from the four status updates above: ccmasterid comes second and
    ''' orderStatus comes last. For example, a call written as (orderID, status, clientId) for
    ''' UpdateTblLienSearchStatusByOrderIDandClientID must be reordered to (orderID, ccMasterId,
    ''' clientId, status) here. A Long ccmasterid also goes out with the call, which those four do
    ''' not send.
    ''' </summary>
    Public Function UpdateTblFloridaHomesteadCheck(ByVal orderID As String, ByVal ccmasterid As Long, ByVal ClientID As Integer, ByVal orderStatus As String) As Boolean Implements welteTix.ccLink.ITelteNex.UpdateTblFloridaHomesteadCheck
        Return MyBase.Channel.UpdateTblFloridaHomesteadCheck(orderID, ccmasterid, ClientID, orderStatus)
    End Function

    Public Function UpdateTblFloridaHomesteadCheckAsync(ByVal orderID As String, ByVal ccmasterid As Long, ByVal ClientID As Integer, ByVal orderStatus As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.UpdateTblFloridaHomesteadCheckAsync
        ' Parameter order matches the blocking form, with orderStatus last. Keep the two in step
        ' whenever either changes.
        Return MyBase.Channel.UpdateTblFloridaHomesteadCheckAsync(orderID, ccmasterid, ClientID, orderStatus)
    End Function

    ''' <summary>
    ''' critItemID is a Long and clientID an Integer. An Integer argument widens silently into a
    ''' Long parameter, so passing clientID and critItemID in swapped positions can compile without
    ''' a warning, depending on Option Strict.
    ''' </summary>
    Public Function InsertCriticalItemReadyForUpdate(ByVal critItemID As Long, ByVal orderID As String, ByVal clientID As Integer) As Boolean Implements welteTix.ccLink.ITelteNex.InsertCriticalItemReadyForUpdate
        Return MyBase.Channel.InsertCriticalItemReadyForUpdate(critItemID, orderID, clientID)
    End Function

    Public Function InsertCriticalItemReadyForUpdateAsync(ByVal critItemID As Long, ByVal orderID As String, ByVal clientID As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.InsertCriticalItemReadyForUpdateAsync
        Return MyBase.Channel.InsertCriticalItemReadyForUpdateAsync(critItemID, orderID, clientID)
    End Function

    ''' <summary>
    ''' ccMasterID is a String here but a Long in most other members,
    ''' UpdatePolicyNumberReadyForUpdates included. A Long id held by the caller must be turned into
    ''' text first, for example 12345L becomes "12345" through ToString, before it fits this
    ''' parameter.
    ''' </summary>
    Public Function InsertPolicyNumberReadyForUpdate(ByVal policyNumber As String, ByVal ccMasterID As String, ByVal clientID As Integer, ByVal policyType As String) As Boolean Implements welteTix.ccLink.ITelteNex.InsertPolicyNumberReadyForUpdate
        Return MyBase.Channel.InsertPolicyNumberReadyForUpdate(policyNumber, ccMasterID, clientID, policyType)
    End Function

    ''' <summary>
    ''' Shares the String ccMasterID of the blocking form, so the same ToString step applies before
    ''' awaiting this call.
    ''' </summary>
    Public Function InsertPolicyNumberReadyForUpdateAsync(ByVal policyNumber As String, ByVal ccMasterID As String, ByVal clientID As Integer, ByVal policyType As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.InsertPolicyNumberReadyForUpdateAsync
        Return MyBase.Channel.InsertPolicyNumberReadyForUpdateAsync(policyNumber, ccMasterID, clientID, policyType)
    End Function

    ''' <summary>
    ''' Takes the same first four parameters as InsertPolicyNumberReadyForUpdate, plus two
    ''' Nullable(Of Date) values. Either date can be Nothing, which passes no date at all. A plain
    ''' Date parameter cannot express that and would carry Date.MinValue instead.
    ''' </summary>
    Public Function InsertPolicyNumberReadyForUpdateWithIssuedAndEffectiveDates(ByVal policyNumber As String, ByVal ccMasterID As String, ByVal clientID As Integer, ByVal policyType As String, ByVal issuedDate As System.Nullable(Of Date), ByVal effectiveDate As System.Nullable(Of Date)) As Boolean Implements welteTix.ccLink.ITelteNex.InsertPolicyNumberReadyForUpdateWithIssuedAndEffectiveDates
        Return MyBase.Channel.InsertPolicyNumberReadyForUpdateWithIssuedAndEffectiveDates(policyNumber, ccMasterID, clientID, policyType, issuedDate, effectiveDate)
    End Function

    ''' <summary>
    ''' The two nullable dates keep the order issuedDate and then effectiveDate. Both have the same
    ''' type, so swapping them compiles, and only the position decides which is which.
    ''' </summary>
    Public Function InsertPolicyNumberReadyForUpdateWithIssuedAndEffectiveDatesAsync(ByVal policyNumber As String, ByVal ccMasterID As String, ByVal clientID As Integer, ByVal policyType As String, ByVal issuedDate As System.Nullable(Of Date), ByVal effectiveDate As System.Nullable(Of Date)) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.InsertPolicyNumberReadyForUpdateWithIssuedAndEffectiveDatesAsync
        Return MyBase.Channel.InsertPolicyNumberReadyForUpdateWithIssuedAndEffectiveDatesAsync(policyNumber, ccMasterID, clientID, policyType, issuedDate, effectiveDate)
    End Function

    ''' <summary>
    ''' sameAs is sent as a String, not as a Boolean. The caller must send whatever text form the
    ''' service reads, since nothing here converts or validates it.
    ''' </summary>
    Public Function UpdateCCMasterPropertyAddressSameAs(ByVal CCMasterID As Long, ByVal clientID As Integer, ByVal sameAs As String) As Boolean Implements welteTix.ccLink.ITelteNex.UpdateCCMasterPropertyAddressSameAs
        Return MyBase.Channel.UpdateCCMasterPropertyAddressSameAs(CCMasterID, clientID, sameAs)
    End Function

    Public Function UpdateCCMasterPropertyAddressSameAsAsync(ByVal CCMasterID As Long, ByVal clientID As Integer, ByVal sameAs As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.UpdateCCMasterPropertyAddressSameAsAsync
        Return MyBase.Channel.UpdateCCMasterPropertyAddressSameAsAsync(CCMasterID, clientID, sameAs)
    End Function

    ''' <summary>
    ''' Unlike InsertPolicyNumberReadyForUpdate, ClientID comes first here and CCMasterID is a Long,
    ''' so arguments copied from an insert call must be reordered and the String id parsed back to
    ''' Long. rowId is a second Long next to CCMasterID, and swapping the two compiles.
    ''' </summary>
    Public Function UpdatePolicyNumberReadyForUpdates(ByVal ClientID As Integer, ByVal CCMasterID As Long, ByVal status As Boolean, ByVal policyType As String, ByVal rowId As Long) As Boolean Implements welteTix.ccLink.ITelteNex.UpdatePolicyNumberReadyForUpdates
        Return MyBase.Channel.UpdatePolicyNumberReadyForUpdates(ClientID, CCMasterID, status, policyType, rowId)
    End Function

    Public Function UpdatePolicyNumberReadyForUpdatesAsync(ByVal ClientID As Integer, ByVal CCMasterID As Long, ByVal status As Boolean, ByVal policyType As String, ByVal rowId As Long) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.UpdatePolicyNumberReadyForUpdatesAsync
        Return MyBase.Channel.UpdatePolicyNumberReadyForUpdatesAsync(ClientID, CCMasterID, status, policyType, rowId)
    End Function

    ''' <summary>
    ''' Only the policy number is sent, with no client id or policy type, unlike the other
    ''' policy-number members. Whatever scoping the service applies rests on that single string.
    ''' </summary>
    Public Function UpdatePolicyNumberReadyForUpdatesForVoid(ByVal policyNumber As String) As Boolean Implements welteTix.ccLink.ITelteNex.UpdatePolicyNumberReadyForUpdatesForVoid
        Return MyBase.Channel.UpdatePolicyNumberReadyForUpdatesForVoid(policyNumber)
    End Function

    Public Function UpdatePolicyNumberReadyForUpdatesForVoidAsync(ByVal policyNumber As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.UpdatePolicyNumberReadyForUpdatesForVoidAsync
        Return MyBase.Channel.UpdatePolicyNumberReadyForUpdatesForVoidAsync(policyNumber)
    End Function

    ''' <summary>
    ''' Takes the arguments of InsertCriticalItemReadyForUpdate in the same order, with a Boolean
    ''' status added at the end. A call can move from insert to update by adding that final
    ''' argument.
    ''' </summary>
    Public Function UpdateCriticalItemReadyForUpdates(ByVal critItemID As Long, ByVal orderID As String, ByVal clientID As Integer, ByVal status As Boolean) As Boolean Implements welteTix.ccLink.ITelteNex.UpdateCriticalItemReadyForUpdates
        Return MyBase.Channel.UpdateCriticalItemReadyForUpdates(critItemID, orderID, clientID, status)
    End Function

    Public Function UpdateCriticalItemReadyForUpdatesAsync(ByVal critItemID As Long, ByVal orderID As String, ByVal clientID As Integer, ByVal status As Boolean) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.UpdateCriticalItemReadyForUpdatesAsync
        Return MyBase.Channel.UpdateCriticalItemReadyForUpdatesAsync(critItemID, orderID, clientID, status)
    End Function

    ''' <summary>
    ''' orderID is an Integer here, while the status updates above take it as a String. A String id
    ''' such as "1024" must be parsed first, and ids above Integer.MaxValue (2147483647) cannot be
    ''' passed at all.
    ''' </summary>
    Public Function UpdateOrderExpressReadyForUpdates(ByVal orderID As Integer, ByVal clientID As Integer, ByVal status As Boolean, ByVal acceptedFileNo As String) As Boolean Implements welteTix.ccLink.ITelteNex.UpdateOrderExpressReadyForUpdates
        Return MyBase.Channel.UpdateOrderExpressReadyForUpdates(orderID, clientID, status, acceptedFileNo)
    End Function

    ''' <summary>
    ''' Shares the Integer orderID of the blocking form, with the same parsing and range limit
    ''' before the call.
    ''' </summary>
    Public Function UpdateOrderExpressReadyForUpdatesAsync(ByVal orderID As Integer, ByVal clientID As Integer, ByVal status As Boolean, ByVal acceptedFileNo As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.UpdateOrderExpressReadyForUpdatesAsync
        Return MyBase.Channel.UpdateOrderExpressReadyForUpdatesAsync(orderID, clientID, status, acceptedFileNo)
    End Function

    ''' <summary>
    ''' All three parameters are Strings, in the order seed, documentAddress and docName. Reordering
    ''' them compiles without warning, and the service alone would notice the mix-up.
    ''' </summary>
    Public Function InsertAtomDocumentInfo(ByVal seed As String, ByVal documentAddress As String, ByVal docName As String) As Boolean Implements welteTix.ccLink.ITelteNex.InsertAtomDocumentInfo
        Return MyBase.Channel.InsertAtomDocumentInfo(seed, documentAddress, docName)
    End Function

    Public Function InsertAtomDocumentInfoAsync(ByVal seed As String, ByVal documentAddress As String, ByVal docName As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.InsertAtomDocumentInfoAsync
        Return MyBase.Channel.InsertAtomDocumentInfoAsync(seed, documentAddress, docName)
    End Function

    ''' <summary>
    ''' Takes only the seed string, which is also the first argument of InsertAtomDocumentInfo. A
    ''' single tblDocumentsForAtomView comes back, not an array.
    ''' </summary>
    Public Function getAtomDocumentInfo(ByVal seed As String) As welteTix.ccLink.tblDocumentsForAtomView Implements welteTix.ccLink.ITelteNex.getAtomDocumentInfo
        Return MyBase.Channel.getAtomDocumentInfo(seed)
    End Function

    Public Function getAtomDocumentInfoAsync(ByVal seed As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblDocumentsForAtomView) Implements welteTix.ccLink.ITelteNex.getAtomDocumentInfoAsync
        Return MyBase.Channel.getAtomDocumentInfoAsync(seed)
    End Function

    ''' <summary>
    ''' Same parameter types and order as UpdateOrderExpressReadyForUpdates, (Integer, Integer,
    ''' Boolean, String). Calling one in place of the other compiles, so a rejection reason could
    ''' end up sent as acceptedFileNo if the wrong method is picked.
    ''' </summary>
    Public Function UpdateOrderExpressWithRejectionReason(ByVal orderID As Integer, ByVal clientID As Integer, ByVal status As Boolean, ByVal rejectionReason As String) As Boolean Implements welteTix.ccLink.ITelteNex.UpdateOrderExpressWithRejectionReason
        Return MyBase.Channel.UpdateOrderExpressWithRejectionReason(orderID, clientID, status, rejectionReason)
    End Function

    Public Function UpdateOrderExpressWithRejectionReasonAsync(ByVal orderID As Integer, ByVal clientID As Integer, ByVal status As Boolean, ByVal rejectionReason As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.UpdateOrderExpressWithRejectionReasonAsync
        Return MyBase.Channel.UpdateOrderExpressWithRejectionReasonAsync(orderID, clientID, status, rejectionReason)
    End Function

    ''' <summary>
    ''' Keyed by ccMasterID and ClientID, whereas the insert and update of critical items above are
    ''' keyed by critItemID, orderID and clientID. A caller that only holds an orderID cannot use
    ''' this lookup directly.
    ''' </summary>
    Public Function GetCriticalItemsReadyForUpdateByCCMasterIDAndClientID(ByVal ccMasterID As Long, ByVal ClientID As Integer) As welteTix.ccLink.tblCritItemsReadyForUpdate() Implements welteTix.ccLink.ITelteNex.GetCriticalItemsReadyForUpdateByCCMasterIDAndClientID
        Return MyBase.Channel.GetCriticalItemsReadyForUpdateByCCMasterIDAndClientID(ccMasterID, ClientID)
    End Function

    Public Function GetCriticalItemsReadyForUpdateByCCMasterIDAndClientIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblCritItemsReadyForUpdate()) Implements welteTix.ccLink.ITelteNex.GetCriticalItemsReadyForUpdateByCCMasterIDAndClientIDAsync
        Return MyBase.Channel.GetCriticalItemsReadyForUpdateByCCMasterIDAndClientIDAsync(ccMasterID, ClientID)
    End Function

    ''' <summary>
    ''' Sends three identifiers, CCMasterID, ClientID and FileNo, even though the name mentions only
    ''' two. All three go to the service as given, and the Boolean reply is not checked here, so the
    ''' caller must test it before treating the data as gone.
    ''' </summary>
    Public Function deleteFullFileInfoByClientIDAndFileNo(ByVal CCMasterID As Long, ByVal ClientID As Integer, ByVal FileNo As String) As Boolean Implements welteTix.ccLink.ITelteNex.deleteFullFileInfoByClientIDAndFileNo
        Return MyBase.Channel.deleteFullFileInfoByClientIDAndFileNo(CCMasterID, ClientID, FileNo)
    End Function

    Public Function deleteFullFileInfoByClientIDAndFileNoAsync(ByVal CCMasterID As Long, ByVal ClientID As Integer, ByVal FileNo As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.deleteFullFileInfoByClientIDAndFileNoAsync
        Return MyBase.Channel.deleteFullFileInfoByClientIDAndFileNoAsync(CCMasterID, ClientID, FileNo)
    End Function

    ''' <summary>
    ''' Filters by ClientID only. Get1099FileListBetweenDatesByClientID below adds a date range to
    ''' the same kind of lookup and returns the same tbl1099File array type.
    ''' </summary>
    Public Function Get1099FilesByClientID(ByVal ClientID As Integer) As welteTix.ccLink.tbl1099File() Implements welteTix.ccLink.ITelteNex.Get1099FilesByClientID
        Return MyBase.Channel.Get1099FilesByClientID(ClientID)
    End Function

    Public Function Get1099FilesByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.tbl1099File()) Implements welteTix.ccLink.ITelteNex.Get1099FilesByClientIDAsync
        Return MyBase.Channel.Get1099FilesByClientIDAsync(ClientID)
    End Function

    ''' <summary>
    ''' Returns tbl1099IndividualFiles records, a different type from the tbl1099File records of
    ''' Get1099FilesByClientID, so the two results cannot share a typed list without conversion.
    ''' </summary>
    Public Function Get1099IndividualFilesByClientID(ByVal ClientID As Integer) As welteTix.ccLink.tbl1099IndividualFiles() Implements welteTix.ccLink.ITelteNex.Get1099IndividualFilesByClientID
        Return MyBase.Channel.Get1099IndividualFilesByClientID(ClientID)
    End Function

    Public Function Get1099IndividualFilesByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.tbl1099IndividualFiles()) Implements welteTix.ccLink.ITelteNex.Get1099IndividualFilesByClientIDAsync
        Return MyBase.Channel.Get1099IndividualFilesByClientIDAsync(ClientID)
    End Function

    ''' <summary>
    ''' Takes no arguments and returns an Integer, not a list of records, despite the name it shares
    ''' with Get1099IndividualFilesByClientID. Because VB identifiers ignore case, no new member can
    ''' differ from this one by letter case alone.
    ''' </summary>
    Public Function get1099IndividualFiles() As Integer Implements welteTix.ccLink.ITelteNex.get1099IndividualFiles
        Return MyBase.Channel.get1099IndividualFiles()
    End Function

    Public Function get1099IndividualFilesAsync() As System.Threading.Tasks.Task(Of Integer) Implements welteTix.ccLink.ITelteNex.get1099IndividualFilesAsync
        Return MyBase.Channel.get1099IndividualFilesAsync()
    End Function

    ''' <summary>
    ''' Takes no client id, so the reply is not narrowed to one client on this side. This method and
    ''' GetAllInActive1099Files below differ only in name, and both return tbl1099File arrays.
    ''' </summary>
    Public Function GetAllActive1099Files() As welteTix.ccLink.tbl1099File() Implements welteTix.ccLink.ITelteNex.GetAllActive1099Files
        Return MyBase.Channel.GetAllActive1099Files()
    End Function

    Public Function GetAllActive1099FilesAsync() As System.Threading.Tasks.Task(Of welteTix.ccLink.tbl1099File()) Implements welteTix.ccLink.ITelteNex.GetAllActive1099FilesAsync
        Return MyBase.Channel.GetAllActive1099FilesAsync()
    End Function

    ''' <summary>
    ''' Returns the same tbl1099File element type as GetAllActive1099Files, so both results can be
    ''' merged into one list if a caller needs the full set.
    ''' </summary>
    Public Function GetAllInActive1099Files() As welteTix.ccLink.tbl1099File() Implements welteTix.ccLink.ITelteNex.GetAllInActive1099Files
        Return MyBase.Channel.GetAllInActive1099Files()
    End Function

    Public Function GetAllInActive1099FilesAsync() As System.Threading.Tasks.Task(Of welteTix.ccLink.tbl1099File()) Implements welteTix.ccLink.ITelteNex.GetAllInActive1099FilesAsync
        Return MyBase.Channel.GetAllInActive1099FilesAsync()
    End Function

    ''' <summary>
    ''' fromDate and toDate are both Date, so swapping them compiles. Passing Nothing to a Date
    ''' parameter in VB yields Date.MinValue rather than an absent value, so an open-ended range
    ''' cannot be expressed through these parameters.
    ''' </summary>
    Public Function GetAllActive1099FilesByDate(ByVal fromDate As Date, ByVal toDate As Date) As welteTix.ccLink.tbl1099File() Implements welteTix.ccLink.ITelteNex.GetAllActive1099FilesByDate
        Return MyBase.Channel.GetAllActive1099FilesByDate(fromDate, toDate)
    End Function

    Public Function GetAllActive1099FilesByDateAsync(ByVal fromDate As Date, ByVal toDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.tbl1099File()) Implements welteTix.ccLink.ITelteNex.GetAllActive1099FilesByDateAsync
        Return MyBase.Channel.GetAllActive1099FilesByDateAsync(fromDate, toDate)
    End Function

    ''' <summary>
    ''' Same parameter pair as GetAllActive1099FilesByDate, with the same Date.MinValue outcome for
    ''' Nothing and the same risk of a silent swap.
    ''' </summary>
    Public Function GetAllInActive1099FilesByDate(ByVal fromDate As Date, ByVal toDate As Date) As welteTix.ccLink.tbl1099File() Implements welteTix.ccLink.ITelteNex.GetAllInActive1099FilesByDate
        Return MyBase.Channel.GetAllInActive1099FilesByDate(fromDate, toDate)
    End Function

    Public Function GetAllInActive1099FilesByDateAsync(ByVal fromDate As Date, ByVal toDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.tbl1099File()) Implements welteTix.ccLink.ITelteNex.GetAllInActive1099FilesByDateAsync
        Return MyBase.Channel.GetAllInActive1099FilesByDateAsync(fromDate, toDate)
    End Function

    ''' <summary>
    ''' ClientID and id are both Integers, so passing them in swapped order compiles and runs. Only
    ''' the service could notice the mistake. Named arguments (ClientID:=, id:=) make the intent
    ''' explicit.
    ''' </summary>
    Public Function UpdateTbl1099FileStatus(ByVal ClientID As Integer, ByVal id As Integer) As Boolean Implements welteTix.ccLink.ITelteNex.UpdateTbl1099FileStatus
        Return MyBase.Channel.UpdateTbl1099FileStatus(ClientID, id)
    End Function

    Public Function UpdateTbl1099FileStatusAsync(ByVal ClientID As Integer, ByVal id As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.UpdateTbl1099FileStatusAsync
        Return MyBase.Channel.UpdateTbl1099FileStatusAsync(ClientID, id)
    End Function

    ''' <summary>
    ''' CCOrderId is a Long here but a String in SaveRennoMexBillingInfo, so a value prepared for one
    ''' call may need converting for the other.
    ''' </summary>
    Public Function SaveBillingInfoforCPLJacket(ByVal company As String, ByVal orderType As String, ByVal clientId As Integer, ByVal ccMasterID As Long, ByVal CCOrderId As Long, ByVal companyOrderID As String, ByVal status As String, ByVal Createdby As String) As Boolean Implements welteTix.ccLink.ITelteNex.SaveBillingInfoforCPLJacket
        ' Apart from CCOrderId, the eight parameters match SaveRennoMexBillingInfo in name, type
        ' and order, so the two calls can share argument preparation except for the fifth
        ' argument.
        Return MyBase.Channel.SaveBillingInfoforCPLJacket(company, orderType, clientId, ccMasterID, CCOrderId, companyOrderID, status, Createdby)
    End Function

    Public Function SaveBillingInfoforCPLJacketAsync(ByVal company As String, ByVal orderType As String, ByVal clientId As Integer, ByVal ccMasterID As Long, ByVal CCOrderId As Long, ByVal companyOrderID As String, ByVal status As String, ByVal Createdby As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.SaveBillingInfoforCPLJacketAsync
        ' Keeps CCOrderId as a Long, like the blocking form, so the Async and blocking calls take
        ' identical arguments.
        Return MyBase.Channel.SaveBillingInfoforCPLJacketAsync(company, orderType, clientId, ccMasterID, CCOrderId, companyOrderID, status, Createdby)
    End Function

    Public Function SaveRennoMexBillingInfo(ByVal company As String, ByVal orderType As String, ByVal clientId As Integer, ByVal ccMasterID As Long, ByVal CCOrderId As String, ByVal companyOrderID As String, ByVal status As String, ByVal Createdby As String) As Boolean Implements welteTix.ccLink.ITelteNex.SaveRennoMexBillingInfo
        ' Five of the eight parameters are Strings, including CCOrderId, companyOrderID, status
        ' and Createdby. A swap among them compiles, so named arguments are the practical guard
        ' here.
        Return MyBase.Channel.SaveRennoMexBillingInfo(company, orderType, clientId, ccMasterID, CCOrderId, companyOrderID, status, Createdby)
    End Function

    Public Function SaveRennoMexBillingInfoAsync(ByVal company As String, ByVal orderType As String, ByVal clientId As Integer, ByVal ccMasterID As Long, ByVal CCOrderId As String, ByVal companyOrderID As String, ByVal status As String, ByVal Createdby As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.SaveRennoMexBillingInfoAsync
        Return MyBase.Channel.SaveRennoMexBillingInfoAsync(company, orderType, clientId, ccMasterID, CCOrderId, companyOrderID, status, Createdby)
    End Function

    ''' <summary>
    ''' documentID is a Long and ClientID an Integer. notes and createdBy are both Strings in
    ''' adjacent positions, so they can be swapped without a compile error.
    ''' </summary>
    Public Function InsertIntoTbl1099Files(ByVal ClientID As Integer, ByVal notes As String, ByVal createdBy As String, ByVal documentID As Long) As Boolean Implements welteTix.ccLink.ITelteNex.InsertIntoTbl1099Files
        Return MyBase.Channel.InsertIntoTbl1099Files(ClientID, notes, createdBy, documentID)
    End Function

    Public Function InsertIntoTbl1099FilesAsync(ByVal ClientID As Integer, ByVal notes As String, ByVal createdBy As String, ByVal documentID As Long) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.InsertIntoTbl1099FilesAsync
        Return MyBase.Channel.InsertIntoTbl1099FilesAsync(ClientID, notes, createdBy, documentID)
    End Function

    ''' <summary>
    ''' Eight parameters, with two Longs (ccMasterID and zipDocumentID) and two Integers (ClientID
    ''' and numOfPayees) that can be interchanged without a compile error. numOfPayees is a plain
    ''' Integer, and nothing here rejects zero or negative counts.
    ''' </summary>
    Public Function InsertIntoTbl1099IndividualFiles(ByVal ClientID As Integer, ByVal ccMasterID As Long, ByVal specialNotes As String, ByVal createdBy As String, ByVal zipDocumentID As Long, ByVal fileNo As String, ByVal numOfPayees As Integer, ByVal actionType As String) As Boolean Implements welteTix.ccLink.ITelteNex.InsertIntoTbl1099IndividualFiles
        Return MyBase.Channel.InsertIntoTbl1099IndividualFiles(ClientID, ccMasterID, specialNotes, createdBy, zipDocumentID, fileNo, numOfPayees, actionType)
    End Function

    Public Function InsertIntoTbl1099IndividualFilesAsync(ByVal ClientID As Integer, ByVal ccMasterID As Long, ByVal specialNotes As String, ByVal createdBy As String, ByVal zipDocumentID As Long, ByVal fileNo As String, ByVal numOfPayees As Integer, ByVal actionType As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.InsertIntoTbl1099IndividualFilesAsync
        Return MyBase.Channel.InsertIntoTbl1099IndividualFilesAsync(ClientID, ccMasterID, specialNotes, createdBy, zipDocumentID, fileNo, numOfPayees, actionType)
    End Function

    ''' <summary>
    ''' Returns an array of FullFile for one client. For a single file, use
    ''' GetFullFileInfoByClientIDAndFileNo or GetFullFileInfoByClientIDAndCCMasterID, which return
    ''' one FullFile each.
    ''' </summary>
    Public Function GetAllFilesFullFileInfoByClientID(ByVal ClientID As Integer) As welteTix.ccLink.FullFile() Implements welteTix.ccLink.ITelteNex.GetAllFilesFullFileInfoByClientID
        Return MyBase.Channel.GetAllFilesFullFileInfoByClientID(ClientID)
    End Function

    Public Function GetAllFilesFullFileInfoByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.FullFile()) Implements welteTix.ccLink.ITelteNex.GetAllFilesFullFileInfoByClientIDAsync
        Return MyBase.Channel.GetAllFilesFullFileInfoByClientIDAsync(ClientID)
    End Function

    ''' <summary>
    ''' The client is identified by a String clientno here, while
    ''' GetFullFileInfoByClientIDAndCCMasterID takes an Integer ClientID. An Integer client id must
    ''' be turned into text first, for example 42 becomes "42", and the service decides how it
    ''' matches.
    ''' </summary>
    Public Function GetFullFileInfoByClientIDAndFileNo(ByVal clientno As String, ByVal FileNo As String) As welteTix.ccLink.FullFile Implements welteTix.ccLink.ITelteNex.GetFullFileInfoByClientIDAndFileNo
        Return MyBase.Channel.GetFullFileInfoByClientIDAndFileNo(clientno, FileNo)
    End Function

    Public Function GetFullFileInfoByClientIDAndFileNoAsync(ByVal clientno As String, ByVal FileNo As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.FullFile) Implements welteTix.ccLink.ITelteNex.GetFullFileInfoByClientIDAndFileNoAsync
        Return MyBase.Channel.GetFullFileInfoByClientIDAndFileNoAsync(clientno, FileNo)
    End Function

    ''' <summary>
    ''' Takes ClientID first and ccMasterID second. GetTIOwnerForACCMasterID uses the same Long id
    ''' on its own, so a caller holding only a ccMasterID can use that lookup but not this one.
    ''' </summary>
    Public Function GetFullFileInfoByClientIDAndCCMasterID(ByVal ClientID As Integer, ByVal ccMasterID As Long) As welteTix.ccLink.FullFile Implements welteTix.ccLink.ITelteNex.GetFullFileInfoByClientIDAndCCMasterID
        Return MyBase.Channel.GetFullFileInfoByClientIDAndCCMasterID(ClientID, ccMasterID)
    End Function

    Public Function GetFullFileInfoByClientIDAndCCMasterIDAsync(ByVal ClientID As Integer, ByVal ccMasterID As Long) As System.Threading.Tasks.Task(Of welteTix.ccLink.FullFile) Implements welteTix.ccLink.ITelteNex.GetFullFileInfoByClientIDAndCCMasterIDAsync
        Return MyBase.Channel.GetFullFileInfoByClientIDAndCCMasterIDAsync(ClientID, ccMasterID)
    End Function

    ''' <summary>
    ''' Takes ClientNo as a String, like GetFullFileInfoByClientIDAndFileNo, so a FullFile read by
    ''' that method can be saved back with the same two strings. SaveFullFileInFullOrParts takes an
    ''' Integer ClientID instead.
    ''' </summary>
    Public Function SaveFullFile(ByVal FileNo As String, ByVal ClientNo As String, ByVal fullFile As welteTix.ccLink.FullFile) As Boolean Implements welteTix.ccLink.ITelteNex.SaveFullFile
        Return MyBase.Channel.SaveFullFile(FileNo, ClientNo, fullFile)
    End Function

    Public Function SaveFullFileAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal fullFile As welteTix.ccLink.FullFile) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.SaveFullFileAsync
        Return MyBase.Channel.SaveFullFileAsync(FileNo, ClientNo, fullFile)
    End Function

    ''' <summary>
    ''' Partner is a free String, compared only by the service. Nothing here fixes its spelling or
    ''' case.
    ''' </summary>
    Public Function DidClientEverOrderLienSearchFromPartner(ByVal ClientID As Integer, ByVal Partner As String) As Boolean Implements welteTix.ccLink.ITelteNex.DidClientEverOrderLienSearchFromPartner
        Return MyBase.Channel.DidClientEverOrderLienSearchFromPartner(ClientID, Partner)
    End Function

    Public Function DidClientEverOrderLienSearchFromPartnerAsync(ByVal ClientID As Integer, ByVal Partner As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.DidClientEverOrderLienSearchFromPartnerAsync
        Return MyBase.Channel.DidClientEverOrderLienSearchFromPartnerAsync(ClientID, Partner)
    End Function

    ''' <summary>
    ''' isCompleteFile and partsOfFile travel together as given, and nothing here checks that the
    ''' array agrees with the flag. An array that is empty or Nothing is sent as it stands.
    ''' oldFileName and createdByUser are adjacent Strings, and swapping them compiles.
    ''' </summary>
    Public Function SaveFullFileInFullOrParts(ByVal FileNo As String, ByVal ClientID As Integer, ByVal fullFile As welteTix.ccLink.FullFile, ByVal isCompleteFile As Boolean, ByVal partsOfFile() As String, ByVal oldFileName As String, ByVal createdByUser As String) As Boolean Implements welteTix.ccLink.ITelteNex.SaveFullFileInFullOrParts
        Return MyBase.Channel.SaveFullFileInFullOrParts(FileNo, ClientID, fullFile, isCompleteFile, partsOfFile, oldFileName, createdByUser)
    End Function

    Public Function SaveFullFileInFullOrPartsAsync(ByVal FileNo As String, ByVal ClientID As Integer, ByVal fullFile As welteTix.ccLink.FullFile, ByVal isCompleteFile As Boolean, ByVal partsOfFile() As String, ByVal oldFileName As String, ByVal createdByUser As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.SaveFullFileInFullOrPartsAsync
        Return MyBase.Channel.SaveFullFileInFullOrPartsAsync(FileNo, ClientID, fullFile, isCompleteFile, partsOfFile, oldFileName, createdByUser)
    End Function

    ''' <summary>
    ''' This method and the five document members below all take documentID As Long and ClientID As
    ''' Integer in the first two positions. Only the trailing arguments differ.
    ''' </summary>
    Public Function UpdateTblDocumentChangeDocumentType(ByVal documentID As Long, ByVal ClientID As Integer, ByVal documentType As String) As Boolean Implements welteTix.ccLink.ITelteNex.UpdateTblDocumentChangeDocumentType
        Return MyBase.Channel.UpdateTblDocumentChangeDocumentType(documentID, ClientID, documentType)
    End Function

    Public Function UpdateTblDocumentChangeDocumentTypeAsync(ByVal documentID As Long, ByVal ClientID As Integer, ByVal documentType As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.UpdateTblDocumentChangeDocumentTypeAsync
        Return MyBase.Channel.UpdateTblDocumentChangeDocumentTypeAsync(documentID, ClientID, documentType)
    End Function

    ''' <summary>
    ''' A single Boolean sets visibility in both directions: True and False are each sent as given,
    ''' so there is no separate show or hide method.
    ''' </summary>
    Public Function UpdateTblDocumentShowDocumentToExternalUser(ByVal documentID As Long, ByVal ClientID As Integer, ByVal showDocumentToExternalUser As Boolean) As Boolean Implements welteTix.ccLink.ITelteNex.UpdateTblDocumentShowDocumentToExternalUser
        Return MyBase.Channel.UpdateTblDocumentShowDocumentToExternalUser(documentID, ClientID, showDocumentToExternalUser)
    End Function

    Public Function UpdateTblDocumentShowDocumentToExternalUserAsync(ByVal documentID As Long, ByVal ClientID As Integer, ByVal showDocumentToExternalUser As Boolean) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.UpdateTblDocumentShowDocumentToExternalUserAsync
        Return MyBase.Channel.UpdateTblDocumentShowDocumentToExternalUserAsync(documentID, ClientID, showDocumentToExternalUser)
    End Function

    ''' <summary>
    ''' The same method serves both directions: activeorinactive chooses the state, and the Boolean
    ''' return is the service's answer for that one change.
    ''' </summary>
    Public Function UpdateTblDocumentMakeDocumentActiveOrInactive(ByVal documentID As Long, ByVal ClientID As Integer, ByVal activeorinactive As Boolean) As Boolean Implements welteTix.ccLink.ITelteNex.UpdateTblDocumentMakeDocumentActiveOrInactive
        Return MyBase.Channel.UpdateTblDocumentMakeDocumentActiveOrInactive(documentID, ClientID, activeorinactive)
    End Function

    Public Function UpdateTblDocumentMakeDocumentActiveOrInactiveAsync(ByVal documentID As Long, ByVal ClientID As Integer, ByVal activeorinactive As Boolean) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.UpdateTblDocumentMakeDocumentActiveOrInactiveAsync
        Return MyBase.Channel.UpdateTblDocumentMakeDocumentActiveOrInactiveAsync(documentID, ClientID, activeorinactive)
    End Function

    ''' <summary>
    ''' The name and extension go out as two separate Strings. Whether the extension carries a
    ''' leading dot is decided by the caller, since nothing here adds or strips one.
    ''' </summary>
    Public Function UpdateTblDocumentChangeDocumentName(ByVal documentID As Long, ByVal ClientID As Integer, ByVal documentNewName As String, ByVal documentNewExtension As String) As Boolean Implements welteTix.ccLink.ITelteNex.UpdateTblDocumentChangeDocumentName
        Return MyBase.Channel.UpdateTblDocumentChangeDocumentName(documentID, ClientID, documentNewName, documentNewExtension)
    End Function

    Public Function UpdateTblDocumentChangeDocumentNameAsync(ByVal documentID As Long, ByVal ClientID As Integer, ByVal documentNewName As String, ByVal documentNewExtension As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.UpdateTblDocumentChangeDocumentNameAsync
        Return MyBase.Channel.UpdateTblDocumentChangeDocumentNameAsync(documentID, ClientID, documentNewName, documentNewExtension)
    End Function

    ''' <summary>
    ''' Changes only the secondary name. UpdateTblDocumentChangeDocumentName above handles the
    ''' primary name and the extension.
    ''' </summary>
    Public Function UpdateTblDocumentChangeSecondaryName(ByVal documentID As Long, ByVal ClientID As Integer, ByVal documentNewSecondaryName As String) As Boolean Implements welteTix.ccLink.ITelteNex.UpdateTblDocumentChangeSecondaryName
        Return MyBase.Channel.UpdateTblDocumentChangeSecondaryName(documentID, ClientID, documentNewSecondaryName)
    End Function

    Public Function UpdateTblDocumentChangeSecondaryNameAsync(ByVal documentID As Long, ByVal ClientID As Integer, ByVal documentNewSecondaryName As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.UpdateTblDocumentChangeSecondaryNameAsync
        Return MyBase.Channel.UpdateTblDocumentChangeSecondaryNameAsync(documentID, ClientID, documentNewSecondaryName)
    End Function

    ''' <summary>
    ''' Keyed by documentID, while markAsDeleteForADocumentByStorageID below is keyed by StorageID.
    ''' Both are Longs, so passing one id where the other belongs compiles without a warning.
    ''' </summary>
    Public Function DeleteTblDocument(ByVal documentID As Long, ByVal ClientID As Integer) As Boolean Implements welteTix.ccLink.ITelteNex.DeleteTblDocument
        Return MyBase.Channel.DeleteTblDocument(documentID, ClientID)
    End Function

    Public Function DeleteTblDocumentAsync(ByVal documentID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.DeleteTblDocumentAsync
        Return MyBase.Channel.DeleteTblDocumentAsync(documentID, ClientID)
    End Function

    ''' <summary>
    ''' Returns a plain String, not a typed record. Any structure in it has to be parsed by the
    ''' caller, because nothing here interprets the text.
    ''' </summary>
    Public Function GetClosingCostByID(ByVal ID As Long, ByVal ClientID As Integer) As String Implements welteTix.ccLink.ITelteNex.GetClosingCostByID
        Return MyBase.Channel.GetClosingCostByID(ID, ClientID)
    End Function

    Public Function GetClosingCostByIDAsync(ByVal ID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of String) Implements welteTix.ccLink.ITelteNex.GetClosingCostByIDAsync
        Return MyBase.Channel.GetClosingCostByIDAsync(ID, ClientID)
    End Function

    ''' <summary>
    ''' Nine parameters, four of them Strings (UserID, RefNum, AgentID and SponsoredUserID) and two
    ''' nullable dates, so a positional mix-up compiles easily. fromDate and toDate may each be
    ''' Nothing. SelectionType is an open Integer with no range check on this side.
    ''' </summary>
    Public Function GetRatesByUserID(ByVal UserID As String, ByVal RefNum As String, ByVal ClientID As Integer, ByVal fromDate As System.Nullable(Of Date), ByVal toDate As System.Nullable(Of Date), ByVal SelectionType As Integer, ByVal AgentID As String, ByVal SponsoredUserID As String, ByVal isAdmin As Boolean) As String Implements welteTix.ccLink.ITelteNex.GetRatesByUserID
        Return MyBase.Channel.GetRatesByUserID(UserID, RefNum, ClientID, fromDate, toDate, SelectionType, AgentID, SponsoredUserID, isAdmin)
    End Function

    Public Function GetRatesByUserIDAsync(ByVal UserID As String, ByVal RefNum As String, ByVal ClientID As Integer, ByVal fromDate As System.Nullable(Of Date), ByVal toDate As System.Nullable(Of Date), ByVal SelectionType As Integer, ByVal AgentID As String, ByVal SponsoredUserID As String, ByVal isAdmin As Boolean) As System.Threading.Tasks.Task(Of String) Implements welteTix.ccLink.ITelteNex.GetRatesByUserIDAsync
        Return MyBase.Channel.GetRatesByUserIDAsync(UserID, RefNum, ClientID, fromDate, toDate, SelectionType, AgentID, SponsoredUserID, isAdmin)
    End Function

    ''' <summary>
    ''' Takes only ClientID and returns a String, like GetRatesByUserID, so a caller can read both
    ''' replies through the same parsing.
    ''' </summary>
    Public Function GetRatesByClientID(ByVal ClientID As Integer) As String Implements welteTix.ccLink.ITelteNex.GetRatesByClientID
        Return MyBase.Channel.GetRatesByClientID(ClientID)
    End Function

    Public Function GetRatesByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of String) Implements welteTix.ccLink.ITelteNex.GetRatesByClientIDAsync
        Return MyBase.Channel.GetRatesByClientIDAsync(ClientID)
    End Function

    ''' <summary>
    ''' StorageID is a Long and ClientID an Integer. Because Integer widens to Long, swapping the
    ''' two can compile and send a client id where a storage id was meant.
    ''' </summary>
    Public Function markAsDeleteForADocumentByStorageID(ByVal StorageID As Long, ByVal ClientID As Integer) As Boolean Implements welteTix.ccLink.ITelteNex.markAsDeleteForADocumentByStorageID
        Return MyBase.Channel.markAsDeleteForADocumentByStorageID(StorageID, ClientID)
    End Function

    Public Function markAsDeleteForADocumentByStorageIDAsync(ByVal StorageID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.markAsDeleteForADocumentByStorageIDAsync
        Return MyBase.Channel.markAsDeleteForADocumentByStorageIDAsync(StorageID, ClientID)
    End Function

    ''' <summary>
    ''' fileNo comes before ClientID here, the reverse of the client-then-file order in
    ''' GetFullFileInfoByClientIDAndFileNo. The Boolean reply is the service's answer about that
    ''' pair.
    ''' </summary>
    Public Function findFilebyClientID(ByVal fileNo As String, ByVal ClientID As Integer) As Boolean Implements welteTix.ccLink.ITelteNex.findFilebyClientID
        Return MyBase.Channel.findFilebyClientID(fileNo, ClientID)
    End Function

    Public Function findFilebyClientIDAsync(ByVal fileNo As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.findFilebyClientIDAsync
        Return MyBase.Channel.findFilebyClientIDAsync(fileNo, ClientID)
    End Function

    ''' <summary>
    ''' ClientID comes first and ccMasterID second, the reverse of
    ''' deleteFullFileInfoByClientIDAndFileNo, which puts CCMasterID first. A single CCMASTER record
    ''' comes back.
    ''' </summary>
    Public Function GetCCMASTERByCCMasterID(ByVal ClientID As Integer, ByVal ccMasterID As Long) As welteTix.ccLink.CCMASTER Implements welteTix.ccLink.ITelteNex.GetCCMASTERByCCMasterID
        Return MyBase.Channel.GetCCMASTERByCCMasterID(ClientID, ccMasterID)
    End Function

    Public Function GetCCMASTERByCCMasterIDAsync(ByVal ClientID As Integer, ByVal ccMasterID As Long) As System.Threading.Tasks.Task(Of welteTix.ccLink.CCMASTER) Implements welteTix.ccLink.ITelteNex.GetCCMASTERByCCMasterIDAsync
        Return MyBase.Channel.GetCCMASTERByCCMasterIDAsync(ClientID, ccMasterID)
    End Function

    ''' <summary>
    ''' Returns every CCMASTER record the service hands back for the client. The date-range and
    ''' deadline variants below narrow the list on the service side, not here.
    ''' </summary>
    Public Function GetCCMASTERListByClientID(ByVal ClientID As Integer) As welteTix.ccLink.CCMASTER() Implements welteTix.ccLink.ITelteNex.GetCCMASTERListByClientID
        Return MyBase.Channel.GetCCMASTERListByClientID(ClientID)
    End Function

    Public Function GetCCMASTERListByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.CCMASTER()) Implements welteTix.ccLink.ITelteNex.GetCCMASTERListByClientIDAsync
        Return MyBase.Channel.GetCCMASTERListByClientIDAsync(ClientID)
    End Function

    ''' <summary>
    ''' FromDate and ToDate are plain Dates, so Nothing becomes Date.MinValue and swapped values
    ''' compile. The range is applied by the service, not checked here.
    ''' </summary>
    Public Function GetCCMASTERListBetweenDatesByClientID(ByVal ClientID As Integer, ByVal FromDate As Date, ByVal ToDate As Date) As welteTix.ccLink.CCMASTER() Implements welteTix.ccLink.ITelteNex.GetCCMASTERListBetweenDatesByClientID
        Return MyBase.Channel.GetCCMASTERListBetweenDatesByClientID(ClientID, FromDate, ToDate)
    End Function

    Public Function GetCCMASTERListBetweenDatesByClientIDAsync(ByVal ClientID As Integer, ByVal FromDate As Date, ByVal ToDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.CCMASTER()) Implements welteTix.ccLink.ITelteNex.GetCCMASTERListBetweenDatesByClientIDAsync
        Return MyBase.Channel.GetCCMASTERListBetweenDatesByClientIDAsync(ClientID, FromDate, ToDate)
    End Function

    ''' <summary>
    ''' Takes only ClientID. Any day window is applied by the service alone, since no parameter
    ''' carries a day count, so the window cannot be changed from this client.
    ''' </summary>
    Public Function GetCCMASTERListForPreClosingBy5DaysByClientID(ByVal ClientID As Integer) As welteTix.ccLink.CCMASTER() Implements welteTix.ccLink.ITelteNex.GetCCMASTERListForPreClosingBy5DaysByClientID
        Return MyBase.Channel.GetCCMASTERListForPreClosingBy5DaysByClientID(ClientID)
    End Function

    Public Function GetCCMASTERListForPreClosingBy5DaysByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.CCMASTER()) Implements welteTix.ccLink.ITelteNex.GetCCMASTERListForPreClosingBy5DaysByClientIDAsync
        Return MyBase.Channel.GetCCMASTERListForPreClosingBy5DaysByClientIDAsync(ClientID)
    End Function

    ''' <summary>
    ''' Same single-parameter shape as the preceding pre-closing query. The two differ only in which
    ''' interface operation they reach.
    ''' </summary>
    Public Function GetCCMASTERListForPreClosingWithin5DaysByClientID(ByVal ClientID As Integer) As welteTix.ccLink.CCMASTER() Implements welteTix.ccLink.ITelteNex.GetCCMASTERListForPreClosingWithin5DaysByClientID
        Return MyBase.Channel.GetCCMASTERListForPreClosingWithin5DaysByClientID(ClientID)
    End Function

    Public Function GetCCMASTERListForPreClosingWithin5DaysByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.CCMASTER()) Implements welteTix.ccLink.ITelteNex.GetCCMASTERListForPreClosingWithin5DaysByClientIDAsync
        Return MyBase.Channel.GetCCMASTERListForPreClosingWithin5DaysByClientIDAsync(ClientID)
    End Function

    ''' <summary>
    ''' Same single-parameter shape as the pre-closing queries above. No parameter carries the day
    ''' count.
    ''' </summary>
    Public Function GetCCMASTERListForPreClosingBy3DaysByClientID(ByVal ClientID As Integer) As welteTix.ccLink.CCMASTER() Implements welteTix.ccLink.ITelteNex.GetCCMASTERListForPreClosingBy3DaysByClientID
        Return MyBase.Channel.GetCCMASTERListForPreClosingBy3DaysByClientID(ClientID)
    End Function

    Public Function GetCCMASTERListForPreClosingBy3DaysByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.CCMASTER()) Implements welteTix.ccLink.ITelteNex.GetCCMASTERListForPreClosingBy3DaysByClientIDAsync
        Return MyBase.Channel.GetCCMASTERListForPreClosingBy3DaysByClientIDAsync(ClientID)
    End Function

    ''' <summary>
    ''' This method and the three deadline queries after it take only ClientID and return CCMASTER
    ''' arrays. They differ solely in which operation the service runs.
    ''' </summary>
    Public Function GetCCMASTERListForEscrowDepositDateBy2DaysByClientID(ByVal ClientID As Integer) As welteTix.ccLink.CCMASTER() Implements welteTix.ccLink.ITelteNex.GetCCMASTERListForEscrowDepositDateBy2DaysByClientID
        Return MyBase.Channel.GetCCMASTERListForEscrowDepositDateBy2DaysByClientID(ClientID)
    End Function

    Public Function GetCCMASTERListForEscrowDepositDateBy2DaysByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.CCMASTER()) Implements welteTix.ccLink.ITelteNex.GetCCMASTERListForEscrowDepositDateBy2DaysByClientIDAsync
        Return MyBase.Channel.GetCCMASTERListForEscrowDepositDateBy2DaysByClientIDAsync(ClientID)
    End Function

    ''' <summary>
    ''' Same shape as GetCCMASTERListForEscrowDepositDateBy2DaysByClientID, with a different target
    ''' operation.
    ''' </summary>
    Public Function GetCCMASTERListForSecondEscrowDepositDateBy2DaysByClientID(ByVal ClientID As Integer) As welteTix.ccLink.CCMASTER() Implements welteTix.ccLink.ITelteNex.GetCCMASTERListForSecondEscrowDepositDateBy2DaysByClientID
        Return MyBase.Channel.GetCCMASTERListForSecondEscrowDepositDateBy2DaysByClientID(ClientID)
    End Function

    Public Function GetCCMASTERListForSecondEscrowDepositDateBy2DaysByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.CCMASTER()) Implements welteTix.ccLink.ITelteNex.GetCCMASTERListForSecondEscrowDepositDateBy2DaysByClientIDAsync
        Return MyBase.Channel.GetCCMASTERListForSecondEscrowDepositDateBy2DaysByClientIDAsync(ClientID)
    End Function

    ''' <summary>
    ''' Same shape as the escrow deposit queries above. The Async twin below returns the same array
    ''' type wrapped in a Task.
    ''' </summary>
    Public Function GetCCMASTERListForInspectionDeadlineDateBy2DaysByClientID(ByVal ClientID As Integer) As welteTix.ccLink.CCMASTER() Implements welteTix.ccLink.ITelteNex.GetCCMASTERListForInspectionDeadlineDateBy2DaysByClientID
        Return MyBase.Channel.GetCCMASTERListForInspectionDeadlineDateBy2DaysByClientID(ClientID)
    End Function

    Public Function GetCCMASTERListForInspectionDeadlineDateBy2DaysByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.CCMASTER()) Implements welteTix.ccLink.ITelteNex.GetCCMASTERListForInspectionDeadlineDateBy2DaysByClientIDAsync
        Return MyBase.Channel.GetCCMASTERListForInspectionDeadlineDateBy2DaysByClientIDAsync(ClientID)
    End Function

    ''' <summary>
    ''' Same single-parameter shape as the other deadline queries. No parameter carries the day
    ''' window.
    ''' </summary>
    Public Function GetCCMASTERListForLoanCommitmentDeadlineDateBy2DaysByClientID(ByVal ClientID As Integer) As welteTix.ccLink.CCMASTER() Implements welteTix.ccLink.ITelteNex.GetCCMASTERListForLoanCommitmentDeadlineDateBy2DaysByClientID
        Return MyBase.Channel.GetCCMASTERListForLoanCommitmentDeadlineDateBy2DaysByClientID(ClientID)
    End Function

    Public Function GetCCMASTERListForLoanCommitmentDeadlineDateBy2DaysByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.CCMASTER()) Implements welteTix.ccLink.ITelteNex.GetCCMASTERListForLoanCommitmentDeadlineDateBy2DaysByClientIDAsync
        Return MyBase.Channel.GetCCMASTERListForLoanCommitmentDeadlineDateBy2DaysByClientIDAsync(ClientID)
    End Function

    ''' <summary>
    ''' Combines the ClientID filter of Get1099FilesByClientID with a FromDate and ToDate range. It
    ''' returns the same tbl1099File array, and the Date.MinValue rule for Nothing applies here too.
    ''' </summary>
    Public Function Get1099FileListBetweenDatesByClientID(ByVal ClientID As Integer, ByVal FromDate As Date, ByVal ToDate As Date) As welteTix.ccLink.tbl1099File() Implements welteTix.ccLink.ITelteNex.Get1099FileListBetweenDatesByClientID
        Return MyBase.Channel.Get1099FileListBetweenDatesByClientID(ClientID, FromDate, ToDate)
    End Function

    Public Function Get1099FileListBetweenDatesByClientIDAsync(ByVal ClientID As Integer, ByVal FromDate As Date, ByVal ToDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.tbl1099File()) Implements welteTix.ccLink.ITelteNex.Get1099FileListBetweenDatesByClientIDAsync
        Return MyBase.Channel.Get1099FileListBetweenDatesByClientIDAsync(ClientID, FromDate, ToDate)
    End Function

    ''' <summary>
    ''' Returns tblInformantFileBilling records, with the same ClientID, FromDate and ToDate
    ''' parameter pattern as Get1099FileListBetweenDatesByClientID.
    ''' </summary>
    Public Function GetInformantFileBillingBetweenDatesByClientID(ByVal ClientID As Integer, ByVal FromDate As Date, ByVal ToDate As Date) As welteTix.ccLink.tblInformantFileBilling() Implements welteTix.ccLink.ITelteNex.GetInformantFileBillingBetweenDatesByClientID
        Return MyBase.Channel.GetInformantFileBillingBetweenDatesByClientID(ClientID, FromDate, ToDate)
    End Function

    Public Function GetInformantFileBillingBetweenDatesByClientIDAsync(ByVal ClientID As Integer, ByVal FromDate As Date, ByVal ToDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblInformantFileBilling()) Implements welteTix.ccLink.ITelteNex.GetInformantFileBillingBetweenDatesByClientIDAsync
        Return MyBase.Channel.GetInformantFileBillingBetweenDatesByClientIDAsync(ClientID, FromDate, ToDate)
    End Function

    ''' <summary>
    ''' Unlike the members above, this operation is declared here only in blocking form, so a
    ''' UI-thread caller needs its own background task to keep the form responsive. orderID,
    ''' OrderStatus and documentName are all Strings, and swapping them compiles.
    ''' </summary>
    Public Function UpdateTblERecordingOrderStatusByDocumentName(ByVal orderID As String, ByVal OrderStatus As String, ByVal CCMasterID As Long, ByVal ClientID As Integer, ByVal documentName As String) As Boolean Implements welteTix.ccLink.ITelteNex.UpdateTblERecordingOrderStatusByDocumentName
        Return MyBase.Channel.UpdateTblERecordingOrderStatusByDocumentName(orderID, OrderStatus, CCMasterID, ClientID, documentName)
    End Function
End Class
End Namespace
