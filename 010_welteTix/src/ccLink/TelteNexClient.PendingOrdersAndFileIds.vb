' Forwards each ITelteNex operation to the WCF channel that ClientBase holds, so every method is
' one request/reply round trip to the service. The methods do no validation, caching or conversion
' of their own. Most operations come in pairs. The blocking form returns the deserialized reply.
' The Task form hands back the channel's task unawaited, so exceptions and completion are observed
' wherever that task is awaited. The one method with logic of its own is the
' GetCCMasterIdByClientNoAndFileNo overload, which packs three values into a request message,
' dispatches it through the interface and copies ClientId back to the caller by reference. All
' calls share the one channel of this ClientBase instance: it opens on first use, and once it
' enters the Faulted state it cannot carry further calls, so a new client is needed.
Option Strict On
Option Explicit On

Imports System
Imports System.Xml.Serialization

Namespace ccLink
    
    Partial Public Class TelteNexClient
        Inherits System.ServiceModel.ClientBase(Of welteTix.ccLink.ITelteNex)
        Implements welteTix.ccLink.ITelteNex
        
        ''' <summary>
        ''' The update is keyed by documentName together with orderID, CCMasterID and ClientID. The
        ''' five values go out positionally, and three of them are String, so swapping orderID and
        ''' documentName still compiles; naming the arguments at the call site guards against that.
        ''' The Task is returned before any reply exists, so a failed call only shows up when the
        ''' caller awaits it.
        ''' </summary>
        Public Function UpdateTblERecordingOrderStatusByDocumentNameAsync(ByVal orderID As String, ByVal OrderStatus As String, ByVal CCMasterID As Long, ByVal ClientID As Integer, ByVal documentName As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.UpdateTblERecordingOrderStatusByDocumentNameAsync
            Return MyBase.Channel.UpdateTblERecordingOrderStatusByDocumentNameAsync(orderID, OrderStatus, CCMasterID, ClientID, documentName)
        End Function
        
        ''' <summary>
        ''' Blocks the calling thread until the reply arrives, then returns its Boolean unchanged.
        ''' This form picks the row by orderID plus clientid. The ForAFile form below selects by
        ''' ccmasterid instead, so the two can touch different sets of rows for the same file.
        ''' </summary>
        Public Function UpdateTblERecordingResponseStatus(ByVal orderID As String, ByVal clientid As Integer, ByVal activeinactive As Boolean) As Boolean Implements welteTix.ccLink.ITelteNex.UpdateTblERecordingResponseStatus
            Return MyBase.Channel.UpdateTblERecordingResponseStatus(orderID, clientid, activeinactive)
        End Function
        
        ''' <summary>
        ''' Same operation and key as the blocking form; the flag and both keys pass straight
        ''' through, and the Task result is the service's Boolean.
        ''' </summary>
        Public Function UpdateTblERecordingResponseStatusAsync(ByVal orderID As String, ByVal clientid As Integer, ByVal activeinactive As Boolean) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.UpdateTblERecordingResponseStatusAsync
            Return MyBase.Channel.UpdateTblERecordingResponseStatusAsync(orderID, clientid, activeinactive)
        End Function
        
        ''' <summary>
        ''' Keyed by ccmasterid (Long) rather than by orderID, so a single call covers whatever the
        ''' service ties to that file for the given clientid. Under Option Strict On, a Long cannot
        ''' be passed to the Integer clientid slot without an explicit conversion, so swapping the
        ''' two keys fails to compile when the values are held in Long and Integer variables.
        ''' </summary>
        Public Function UpdateTblERecordingResponseStatusForAFile(ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal activeinactive As Boolean) As Boolean Implements welteTix.ccLink.ITelteNex.UpdateTblERecordingResponseStatusForAFile
            Return MyBase.Channel.UpdateTblERecordingResponseStatusForAFile(ccmasterid, clientid, activeinactive)
        End Function
        
        Public Function UpdateTblERecordingResponseStatusForAFileAsync(ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal activeinactive As Boolean) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.UpdateTblERecordingResponseStatusForAFileAsync
            Return MyBase.Channel.UpdateTblERecordingResponseStatusForAFileAsync(ccmasterid, clientid, activeinactive)
        End Function
        
        ''' <summary>
        ''' FromDate and ToDate travel as DateTime values, including their time part and Kind.
        ''' Whether the range is inclusive, and which date column it filters, is decided by the
        ''' service. The Sytato and Alliant National billing calls below follow the same pattern.
        ''' </summary>
        Public Function GetTheFundBillingBetweenDates(ByVal FromDate As Date, ByVal ToDate As Date) As tblTheFundBilling() Implements welteTix.ccLink.ITelteNex.GetTheFundBillingBetweenDates
            ' The two dates are not compared here, so a FromDate later than ToDate goes out
            ' exactly as given, and the reply decides what that yields.
            Return MyBase.Channel.GetTheFundBillingBetweenDates(FromDate, ToDate)
        End Function
        
        ''' <summary>
        ''' Task form of the same range query; the array arrives only when the task completes, and
        ''' awaiting it rethrows any communication exception from the call.
        ''' </summary>
        Public Function GetTheFundBillingBetweenDatesAsync(ByVal FromDate As Date, ByVal ToDate As Date) As System.Threading.Tasks.Task(Of tblTheFundBilling()) Implements welteTix.ccLink.ITelteNex.GetTheFundBillingBetweenDatesAsync
            Return MyBase.Channel.GetTheFundBillingBetweenDatesAsync(FromDate, ToDate)
        End Function
        
        ''' <summary>
        ''' The reply's array is returned as deserialized. The proxy does not turn Nothing into an
        ''' empty array, so callers that loop over the notes should test for Nothing first.
        ''' </summary>
        Public Function GetNotesForFileByCCMasterID(ByVal ccMasterID As Long) As FILENOTE() Implements welteTix.ccLink.ITelteNex.GetNotesForFileByCCMasterID
            Return MyBase.Channel.GetNotesForFileByCCMasterID(ccMasterID)
        End Function
        
        Public Function GetNotesForFileByCCMasterIDAsync(ByVal ccMasterID As Long) As System.Threading.Tasks.Task(Of FILENOTE()) Implements welteTix.ccLink.ITelteNex.GetNotesForFileByCCMasterIDAsync
            Return MyBase.Channel.GetNotesForFileByCCMasterIDAsync(ccMasterID)
        End Function
        
        ''' <summary>
        ''' The result is typed String and comes back exactly as the reply carries it; no decoding
        ''' into bytes happens in this method.
        ''' </summary>
        Public Function GetNoteBytesByFileNotesID(ByVal id As String) As String Implements welteTix.ccLink.ITelteNex.GetNoteBytesByFileNotesID
            Return MyBase.Channel.GetNoteBytesByFileNotesID(id)
        End Function
        
        Public Function GetNoteBytesByFileNotesIDAsync(ByVal id As String) As System.Threading.Tasks.Task(Of String) Implements welteTix.ccLink.ITelteNex.GetNoteBytesByFileNotesIDAsync
            Return MyBase.Channel.GetNoteBytesByFileNotesIDAsync(id)
        End Function
        
        Public Function GetSytatoBillingBetweenDates(ByVal FromDate As Date, ByVal ToDate As Date) As tblSytatoBilling() Implements welteTix.ccLink.ITelteNex.GetSytatoBillingBetweenDates
            Return MyBase.Channel.GetSytatoBillingBetweenDates(FromDate, ToDate)
        End Function
        
        Public Function GetSytatoBillingBetweenDatesAsync(ByVal FromDate As Date, ByVal ToDate As Date) As System.Threading.Tasks.Task(Of tblSytatoBilling()) Implements welteTix.ccLink.ITelteNex.GetSytatoBillingBetweenDatesAsync
            Return MyBase.Channel.GetSytatoBillingBetweenDatesAsync(FromDate, ToDate)
        End Function
        
        Public Function GetAlliantNationalBillingBetweenDates(ByVal FromDate As Date, ByVal ToDate As Date) As tblAlliantNationalBilling() Implements welteTix.ccLink.ITelteNex.GetAlliantNationalBillingBetweenDates
            Return MyBase.Channel.GetAlliantNationalBillingBetweenDates(FromDate, ToDate)
        End Function
        
        Public Function GetAlliantNationalBillingBetweenDatesAsync(ByVal FromDate As Date, ByVal ToDate As Date) As System.Threading.Tasks.Task(Of tblAlliantNationalBilling()) Implements welteTix.ccLink.ITelteNex.GetAlliantNationalBillingBetweenDatesAsync
            Return MyBase.Channel.GetAlliantNationalBillingBetweenDatesAsync(FromDate, ToDate)
        End Function
        
        ''' <summary>
        ''' ClientID comes first and the range follows, so every client-scoped file query in this
        ''' group shares one argument order: an Integer, then two Dates.
        ''' </summary>
        Public Function GetInformantFilesBetweenDatesByClientID(ByVal ClientID As Integer, ByVal FromDate As Date, ByVal ToDate As Date) As CCMASTER() Implements welteTix.ccLink.ITelteNex.GetInformantFilesBetweenDatesByClientID
            Return MyBase.Channel.GetInformantFilesBetweenDatesByClientID(ClientID, FromDate, ToDate)
        End Function
        
        Public Function GetInformantFilesBetweenDatesByClientIDAsync(ByVal ClientID As Integer, ByVal FromDate As Date, ByVal ToDate As Date) As System.Threading.Tasks.Task(Of CCMASTER()) Implements welteTix.ccLink.ITelteNex.GetInformantFilesBetweenDatesByClientIDAsync
            Return MyBase.Channel.GetInformantFilesBetweenDatesByClientIDAsync(ClientID, FromDate, ToDate)
        End Function
        
        Public Function GetFloridaHomesteadCheckFilesBetweenDatesByClientID(ByVal ClientID As Integer, ByVal FromDate As Date, ByVal ToDate As Date) As CCMASTER() Implements welteTix.ccLink.ITelteNex.GetFloridaHomesteadCheckFilesBetweenDatesByClientID
            Return MyBase.Channel.GetFloridaHomesteadCheckFilesBetweenDatesByClientID(ClientID, FromDate, ToDate)
        End Function
        
        Public Function GetFloridaHomesteadCheckFilesBetweenDatesByClientIDAsync(ByVal ClientID As Integer, ByVal FromDate As Date, ByVal ToDate As Date) As System.Threading.Tasks.Task(Of CCMASTER()) Implements welteTix.ccLink.ITelteNex.GetFloridaHomesteadCheckFilesBetweenDatesByClientIDAsync
            Return MyBase.Channel.GetFloridaHomesteadCheckFilesBetweenDatesByClientIDAsync(ClientID, FromDate, ToDate)
        End Function
        
        ''' <summary>
        ''' Takes the same three arguments as the NotClosedYet variant below, and both return
        ''' CCMASTER(). Only the operation name tells them apart, so the compiler cannot catch a
        ''' call to the wrong one.
        ''' </summary>
        Public Function GetClosedFileListBetweenDatesByClientID(ByVal ClientID As Integer, ByVal FromDate As Date, ByVal ToDate As Date) As CCMASTER() Implements welteTix.ccLink.ITelteNex.GetClosedFileListBetweenDatesByClientID
            Return MyBase.Channel.GetClosedFileListBetweenDatesByClientID(ClientID, FromDate, ToDate)
        End Function
        
        Public Function GetClosedFileListBetweenDatesByClientIDAsync(ByVal ClientID As Integer, ByVal FromDate As Date, ByVal ToDate As Date) As System.Threading.Tasks.Task(Of CCMASTER()) Implements welteTix.ccLink.ITelteNex.GetClosedFileListBetweenDatesByClientIDAsync
            Return MyBase.Channel.GetClosedFileListBetweenDatesByClientIDAsync(ClientID, FromDate, ToDate)
        End Function
        
        ''' <summary>
        ''' Identical signature to GetClosedFileListBetweenDatesByClientID. The choice of method
        ''' alone selects which server operation runs.
        ''' </summary>
        Public Function GetClosedFileListBetweenDatesByClientIDNotClosedYet(ByVal ClientID As Integer, ByVal FromDate As Date, ByVal ToDate As Date) As CCMASTER() Implements welteTix.ccLink.ITelteNex.GetClosedFileListBetweenDatesByClientIDNotClosedYet
            Return MyBase.Channel.GetClosedFileListBetweenDatesByClientIDNotClosedYet(ClientID, FromDate, ToDate)
        End Function
        
        Public Function GetClosedFileListBetweenDatesByClientIDNotClosedYetAsync(ByVal ClientID As Integer, ByVal FromDate As Date, ByVal ToDate As Date) As System.Threading.Tasks.Task(Of CCMASTER()) Implements welteTix.ccLink.ITelteNex.GetClosedFileListBetweenDatesByClientIDNotClosedYetAsync
            Return MyBase.Channel.GetClosedFileListBetweenDatesByClientIDNotClosedYetAsync(ClientID, FromDate, ToDate)
        End Function
        
        ''' <summary>
        ''' The count comes from its own round trip. If rows change between this call and a later
        ''' list query, the count and the list's length can differ, because the proxy holds no
        ''' snapshot across calls.
        ''' </summary>
        Public Function GetCCMasterCountByClientID(ByVal ClientID As Integer) As Integer Implements welteTix.ccLink.ITelteNex.GetCCMasterCountByClientID
            Return MyBase.Channel.GetCCMasterCountByClientID(ClientID)
        End Function
        
        Public Function GetCCMasterCountByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Integer) Implements welteTix.ccLink.ITelteNex.GetCCMasterCountByClientIDAsync
            Return MyBase.Channel.GetCCMasterCountByClientIDAsync(ClientID)
        End Function
        
        ''' <summary>
        ''' Eight positional arguments, four of them consecutive Strings (orderID, propertyAddress,
        ''' URI, Partner). A transposition among those compiles silently, so callers should pass
        ''' them by name, for example URI:=..., Partner:=....
        ''' </summary>
        Public Function InsertIntoTblNextDeal(ByVal orderID As String, ByVal propertyAddress As String, ByVal URI As String, ByVal Partner As String, ByVal ccmasterid As Long, ByVal ClientID As Integer, ByVal status As String, ByVal dealType As Integer) As Boolean Implements welteTix.ccLink.ITelteNex.InsertIntoTblNextDeal
            Return MyBase.Channel.InsertIntoTblNextDeal(orderID, propertyAddress, URI, Partner, ccmasterid, ClientID, status, dealType)
        End Function
        
        Public Function InsertIntoTblNextDealAsync(ByVal orderID As String, ByVal propertyAddress As String, ByVal URI As String, ByVal Partner As String, ByVal ccmasterid As Long, ByVal ClientID As Integer, ByVal status As String, ByVal dealType As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.InsertIntoTblNextDealAsync
            Return MyBase.Channel.InsertIntoTblNextDealAsync(orderID, propertyAddress, URI, Partner, ccmasterid, ClientID, status, dealType)
        End Function
        
        ''' <summary>
        ''' createdBy and checkType are free-form Strings passed through untouched; no trimming or
        ''' case folding happens on this side.
        ''' </summary>
        Public Function InsertIntoTblFloridaHomesteadCheck(ByVal orderID As String, ByVal ccmasterid As Long, ByVal ClientID As Integer, ByVal status As String, ByVal createdBy As String, ByVal checkType As String) As Boolean Implements welteTix.ccLink.ITelteNex.InsertIntoTblFloridaHomesteadCheck
            Return MyBase.Channel.InsertIntoTblFloridaHomesteadCheck(orderID, ccmasterid, ClientID, status, createdBy, checkType)
        End Function
        
        Public Function InsertIntoTblFloridaHomesteadCheckAsync(ByVal orderID As String, ByVal ccmasterid As Long, ByVal ClientID As Integer, ByVal status As String, ByVal createdBy As String, ByVal checkType As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.InsertIntoTblFloridaHomesteadCheckAsync
            Return MyBase.Channel.InsertIntoTblFloridaHomesteadCheckAsync(orderID, ccmasterid, ClientID, status, createdBy, checkType)
        End Function
        
        ''' <summary>
        ''' Requires both the file id and the client id; there is no overload here that looks up
        ''' homestead orders by ccmasterid alone.
        ''' </summary>
        Public Function GetTblFloridaHomesteadCheckOrdersForAFile(ByVal ccmasterid As Long, ByVal ClientID As Integer) As tblFloridaHomesteadCheck() Implements welteTix.ccLink.ITelteNex.GetTblFloridaHomesteadCheckOrdersForAFile
            Return MyBase.Channel.GetTblFloridaHomesteadCheckOrdersForAFile(ccmasterid, ClientID)
        End Function
        
        Public Function GetTblFloridaHomesteadCheckOrdersForAFileAsync(ByVal ccmasterid As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of tblFloridaHomesteadCheck()) Implements welteTix.ccLink.ITelteNex.GetTblFloridaHomesteadCheckOrdersForAFileAsync
            Return MyBase.Channel.GetTblFloridaHomesteadCheckOrdersForAFileAsync(ccmasterid, ClientID)
        End Function
        
        ''' <summary>
        ''' The result is a Long value type, so it can never be Nothing. A not-found outcome can
        ''' only arrive as some number or as an exception from the channel, and this method adds no
        ''' check of its own.
        ''' </summary>
        Public Function GetCCMasterIDFromNextDealOrderID(ByVal OrderID As String) As Long Implements welteTix.ccLink.ITelteNex.GetCCMasterIDFromNextDealOrderID
            Return MyBase.Channel.GetCCMasterIDFromNextDealOrderID(OrderID)
        End Function
        
        Public Function GetCCMasterIDFromNextDealOrderIDAsync(ByVal OrderID As String) As System.Threading.Tasks.Task(Of Long) Implements welteTix.ccLink.ITelteNex.GetCCMasterIDFromNextDealOrderIDAsync
            Return MyBase.Channel.GetCCMasterIDFromNextDealOrderIDAsync(OrderID)
        End Function
        
        ''' <summary>
        ''' Scoped by both ccmasterid and ClientID, unlike the Sytato lookups described above that
        ''' take CCMasterID only.
        ''' </summary>
        Public Function GetNextDealOrders(ByVal ccmasterid As Long, ByVal ClientID As Integer) As tblNextDeal() Implements welteTix.ccLink.ITelteNex.GetNextDealOrders
            Return MyBase.Channel.GetNextDealOrders(ccmasterid, ClientID)
        End Function
        
        Public Function GetNextDealOrdersAsync(ByVal ccmasterid As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of tblNextDeal()) Implements welteTix.ccLink.ITelteNex.GetNextDealOrdersAsync
            Return MyBase.Channel.GetNextDealOrdersAsync(ccmasterid, ClientID)
        End Function
        
        ''' <summary>
        ''' The Sytato calls take only CCMasterID, while the NextDeal and homestead lookups also
        ''' take ClientID. Scoping to a client is therefore left to the service here.
        ''' </summary>
        Public Function GetSytatoOrderRequestCountByCCMasterID(ByVal CCMasterID As Long) As Integer Implements welteTix.ccLink.ITelteNex.GetSytatoOrderRequestCountByCCMasterID
            ' The count and the pending-order list below are separate round trips. A count read
            ' first can be stale by the time the list is fetched.
            Return MyBase.Channel.GetSytatoOrderRequestCountByCCMasterID(CCMasterID)
        End Function
        
        Public Function GetSytatoOrderRequestCountByCCMasterIDAsync(ByVal CCMasterID As Long) As System.Threading.Tasks.Task(Of Integer) Implements welteTix.ccLink.ITelteNex.GetSytatoOrderRequestCountByCCMasterIDAsync
            Return MyBase.Channel.GetSytatoOrderRequestCountByCCMasterIDAsync(CCMasterID)
        End Function
        
        ''' <summary>
        ''' Returns the deserialized array of log rows. As with the other array results, Nothing is
        ''' passed through unchanged.
        ''' </summary>
        Public Function GetSytatoPendingOrdersByCCMasterID(ByVal CCMasterID As Long) As tblSytatoAtomOrderLog() Implements welteTix.ccLink.ITelteNex.GetSytatoPendingOrdersByCCMasterID
            Return MyBase.Channel.GetSytatoPendingOrdersByCCMasterID(CCMasterID)
        End Function
        
        Public Function GetSytatoPendingOrdersByCCMasterIDAsync(ByVal CCMasterID As Long) As System.Threading.Tasks.Task(Of tblSytatoAtomOrderLog()) Implements welteTix.ccLink.ITelteNex.GetSytatoPendingOrdersByCCMasterIDAsync
            Return MyBase.Channel.GetSytatoPendingOrdersByCCMasterIDAsync(CCMasterID)
        End Function
        
        ''' <summary>
        ''' RefNo is a String for Sytato, while the GarbeTix counterpart below takes an
        ''' Integer. Callers cannot share one reference variable between the two without converting
        ''' it.
        ''' </summary>
        Public Function UpdateSytatoPendingOrderByCCMasterIDandRefNo(ByVal CCMasterID As Long, ByVal RefNo As String, ByVal seed As Long) As Boolean Implements welteTix.ccLink.ITelteNex.UpdateSytatoPendingOrderByCCMasterIDandRefNo
            ' The Insert form takes referenceNo as an Integer, but this update takes RefNo as a
            ' String. Under Option Strict On the caller must convert explicitly: CStr(42) gives
            ' "42". The text is sent as is, so "042" and "42" are different arguments.
            Return MyBase.Channel.UpdateSytatoPendingOrderByCCMasterIDandRefNo(CCMasterID, RefNo, seed)
        End Function
        
        Public Function UpdateSytatoPendingOrderByCCMasterIDandRefNoAsync(ByVal CCMasterID As Long, ByVal RefNo As String, ByVal seed As Long) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.UpdateSytatoPendingOrderByCCMasterIDandRefNoAsync
            Return MyBase.Channel.UpdateSytatoPendingOrderByCCMasterIDandRefNoAsync(CCMasterID, RefNo, seed)
        End Function
        
        ''' <summary>
        ''' referenceNo is an Integer here. Pairing this call with
        ''' UpdateSytatoPendingOrderByCCMasterIDandRefNo needs the String conversion shown there.
        ''' </summary>
        Public Function InsertSytatoAtomLogRecord(ByVal CCMasterID As Long, ByVal ClientID As Integer, ByVal UserName As String, ByVal FileNo As String, ByVal referenceNo As Integer, ByVal OrderType As String) As Boolean Implements welteTix.ccLink.ITelteNex.InsertSytatoAtomLogRecord
            Return MyBase.Channel.InsertSytatoAtomLogRecord(CCMasterID, ClientID, UserName, FileNo, referenceNo, OrderType)
        End Function
        
        Public Function InsertSytatoAtomLogRecordAsync(ByVal CCMasterID As Long, ByVal ClientID As Integer, ByVal UserName As String, ByVal FileNo As String, ByVal referenceNo As Integer, ByVal OrderType As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.InsertSytatoAtomLogRecordAsync
            Return MyBase.Channel.InsertSytatoAtomLogRecordAsync(CCMasterID, ClientID, UserName, FileNo, referenceNo, OrderType)
        End Function
        
        ''' <summary>
        ''' Carries seed and documentRecieved together with the log fields in one round trip. By
        ''' contrast, InsertSytatoAtomLogRecord followed by
        ''' UpdateSytatoPendingOrderByCCMasterIDandRefNo takes two round trips.
        ''' </summary>
        Public Function InsertSytatoAtomLogRecordComplete(ByVal CCMasterID As Long, ByVal ClientID As Integer, ByVal UserName As String, ByVal FileNo As String, ByVal referenceNo As Integer, ByVal OrderType As String, ByVal seed As Long, ByVal documentRecieved As Boolean) As Boolean Implements welteTix.ccLink.ITelteNex.InsertSytatoAtomLogRecordComplete
            ' Ordering matters for the numeric tail. Passing a Long seed into the Integer
            ' referenceNo slot is a narrowing conversion and is rejected under Option Strict On.
            ' Passing an Integer reference into the Long seed slot widens silently and compiles,
            ' so named arguments are the safer habit here.
            Return MyBase.Channel.InsertSytatoAtomLogRecordComplete(CCMasterID, ClientID, UserName, FileNo, referenceNo, OrderType, seed, documentRecieved)
        End Function
        
        Public Function InsertSytatoAtomLogRecordCompleteAsync(ByVal CCMasterID As Long, ByVal ClientID As Integer, ByVal UserName As String, ByVal FileNo As String, ByVal referenceNo As Integer, ByVal OrderType As String, ByVal seed As Long, ByVal documentRecieved As Boolean) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.InsertSytatoAtomLogRecordCompleteAsync
            Return MyBase.Channel.InsertSytatoAtomLogRecordCompleteAsync(CCMasterID, ClientID, UserName, FileNo, referenceNo, OrderType, seed, documentRecieved)
        End Function
        
        ''' <summary>
        ''' The GarbeTix calls mirror the Sytato ones. The Insert forms also take transRef,
        ''' and the reference number is typed Integer throughout.
        ''' </summary>
        Public Function GetGarbeTixOrderRequestCountByCCMasterID(ByVal CCMasterID As Long) As Integer Implements welteTix.ccLink.ITelteNex.GetGarbeTixOrderRequestCountByCCMasterID
            ' Separate round trip from GetGarbeTixPendingOrdersByCCMasterID, so a count taken
            ' first may not match the length of a list fetched afterwards.
            Return MyBase.Channel.GetGarbeTixOrderRequestCountByCCMasterID(CCMasterID)
        End Function
        
        Public Function GetGarbeTixOrderRequestCountByCCMasterIDAsync(ByVal CCMasterID As Long) As System.Threading.Tasks.Task(Of Integer) Implements welteTix.ccLink.ITelteNex.GetGarbeTixOrderRequestCountByCCMasterIDAsync
            Return MyBase.Channel.GetGarbeTixOrderRequestCountByCCMasterIDAsync(CCMasterID)
        End Function
        
        Public Function GetGarbeTixPendingOrdersByCCMasterID(ByVal CCMasterID As Long) As tblGarbeTixOrderLog() Implements welteTix.ccLink.ITelteNex.GetGarbeTixPendingOrdersByCCMasterID
            ' The array is returned as the reply deserializes it; the proxy keeps no copy, so each
            ' call yields fresh row objects.
            Return MyBase.Channel.GetGarbeTixPendingOrdersByCCMasterID(CCMasterID)
        End Function
        
        Public Function GetGarbeTixPendingOrdersByCCMasterIDAsync(ByVal CCMasterID As Long) As System.Threading.Tasks.Task(Of tblGarbeTixOrderLog()) Implements welteTix.ccLink.ITelteNex.GetGarbeTixPendingOrdersByCCMasterIDAsync
            Return MyBase.Channel.GetGarbeTixPendingOrdersByCCMasterIDAsync(CCMasterID)
        End Function
        
        ''' <summary>
        ''' Returns a single tblGarbeTixOrderLog rather than an array. The row is identified
        ''' by all three of CCMasterID, fileNo and refNo.
        ''' </summary>
        Public Function GetGarbeTixOrderByCCMasterIDFileNoRefNo(ByVal CCMasterID As Long, ByVal fileNo As String, ByVal refNo As Integer) As tblGarbeTixOrderLog Implements welteTix.ccLink.ITelteNex.GetGarbeTixOrderByCCMasterIDFileNoRefNo
            ' The result is a single reference, so callers should be ready for Nothing before
            ' reading its fields; the proxy does not substitute an empty row.
            Return MyBase.Channel.GetGarbeTixOrderByCCMasterIDFileNoRefNo(CCMasterID, fileNo, refNo)
        End Function
        
        Public Function GetGarbeTixOrderByCCMasterIDFileNoRefNoAsync(ByVal CCMasterID As Long, ByVal fileNo As String, ByVal refNo As Integer) As System.Threading.Tasks.Task(Of tblGarbeTixOrderLog) Implements welteTix.ccLink.ITelteNex.GetGarbeTixOrderByCCMasterIDFileNoRefNoAsync
            Return MyBase.Channel.GetGarbeTixOrderByCCMasterIDFileNoRefNoAsync(CCMasterID, fileNo, refNo)
        End Function
        
        ''' <summary>
        ''' Unlike the per-client date queries above, this one takes no ClientID; its scope is the
        ''' date range alone, as the service applies it.
        ''' </summary>
        Public Function GetGarbeTixCPLJacketOrdersBetweenDates(ByVal FromDate As Date, ByVal ToDate As Date) As tblGarbeTixOrderLog() Implements welteTix.ccLink.ITelteNex.GetGarbeTixCPLJacketOrdersBetweenDates
            Return MyBase.Channel.GetGarbeTixCPLJacketOrdersBetweenDates(FromDate, ToDate)
        End Function
        
        Public Function GetGarbeTixCPLJacketOrdersBetweenDatesAsync(ByVal FromDate As Date, ByVal ToDate As Date) As System.Threading.Tasks.Task(Of tblGarbeTixOrderLog()) Implements welteTix.ccLink.ITelteNex.GetGarbeTixCPLJacketOrdersBetweenDatesAsync
            Return MyBase.Channel.GetGarbeTixCPLJacketOrdersBetweenDatesAsync(FromDate, ToDate)
        End Function
        
        Public Function UpdateGarbeTixPendingOrderByCCMasterIDandRefNo(ByVal CCMasterID As Long, ByVal RefNo As Integer, ByVal seed As Long) As Boolean Implements welteTix.ccLink.ITelteNex.UpdateGarbeTixPendingOrderByCCMasterIDandRefNo
            ' RefNo is an Integer here, so the value from InsertGarbeTixAtomLogRecord's
            ' referenceNo can be passed straight through with no conversion.
            Return MyBase.Channel.UpdateGarbeTixPendingOrderByCCMasterIDandRefNo(CCMasterID, RefNo, seed)
        End Function
        
        Public Function UpdateGarbeTixPendingOrderByCCMasterIDandRefNoAsync(ByVal CCMasterID As Long, ByVal RefNo As Integer, ByVal seed As Long) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.UpdateGarbeTixPendingOrderByCCMasterIDandRefNoAsync
            Return MyBase.Channel.UpdateGarbeTixPendingOrderByCCMasterIDandRefNoAsync(CCMasterID, RefNo, seed)
        End Function
        
        ''' <summary>
        ''' Sending transRef is the only difference from the Sytato InsertSytatoAtomLogRecord
        ''' shape.
        ''' </summary>
        Public Function InsertGarbeTixAtomLogRecord(ByVal CCMasterID As Long, ByVal ClientID As Integer, ByVal UserName As String, ByVal FileNo As String, ByVal referenceNo As Integer, ByVal OrderType As String, ByVal transRef As String) As Boolean Implements welteTix.ccLink.ITelteNex.InsertGarbeTixAtomLogRecord
            ' transRef sits between OrderType and the end of the list. Both are Strings, so
            ' swapping them compiles; naming the arguments avoids that.
            Return MyBase.Channel.InsertGarbeTixAtomLogRecord(CCMasterID, ClientID, UserName, FileNo, referenceNo, OrderType, transRef)
        End Function
        
        Public Function InsertGarbeTixAtomLogRecordAsync(ByVal CCMasterID As Long, ByVal ClientID As Integer, ByVal UserName As String, ByVal FileNo As String, ByVal referenceNo As Integer, ByVal OrderType As String, ByVal transRef As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.InsertGarbeTixAtomLogRecordAsync
            Return MyBase.Channel.InsertGarbeTixAtomLogRecordAsync(CCMasterID, ClientID, UserName, FileNo, referenceNo, OrderType, transRef)
        End Function
        
        Public Function InsertGarbeTixAtomLogRecordComplete(ByVal CCMasterID As Long, ByVal ClientID As Integer, ByVal UserName As String, ByVal FileNo As String, ByVal referenceNo As Integer, ByVal OrderType As String, ByVal transRef As String, ByVal seed As Long, ByVal documentRecieved As Boolean) As Boolean Implements welteTix.ccLink.ITelteNex.InsertGarbeTixAtomLogRecordComplete
            ' Nine arguments in this order: transRef (String), then seed (Long), then
            ' documentRecieved (Boolean). This is the GarbeTix counterpart of the one-round-trip
            ' Sytato Complete call.
            Return MyBase.Channel.InsertGarbeTixAtomLogRecordComplete(CCMasterID, ClientID, UserName, FileNo, referenceNo, OrderType, transRef, seed, documentRecieved)
        End Function
        
        Public Function InsertGarbeTixAtomLogRecordCompleteAsync(ByVal CCMasterID As Long, ByVal ClientID As Integer, ByVal UserName As String, ByVal FileNo As String, ByVal referenceNo As Integer, ByVal OrderType As String, ByVal transRef As String, ByVal seed As Long, ByVal documentRecieved As Boolean) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.InsertGarbeTixAtomLogRecordCompleteAsync
            Return MyBase.Channel.InsertGarbeTixAtomLogRecordCompleteAsync(CCMasterID, ClientID, UserName, FileNo, referenceNo, OrderType, transRef, seed, documentRecieved)
        End Function
        
        Public Function GetCCMASTERListForAllClients() As CCMASTER() Implements welteTix.ccLink.ITelteNex.GetCCMASTERListForAllClients
            ' Has no filter, so the whole list comes back in a single reply. A reply larger than
            ' the binding's MaxReceivedMessageSize fails with a communication exception instead of
            ' returning a partial array.
            Return MyBase.Channel.GetCCMASTERListForAllClients()
        End Function
        
        Public Function GetCCMASTERListForAllClientsAsync() As System.Threading.Tasks.Task(Of CCMASTER()) Implements welteTix.ccLink.ITelteNex.GetCCMASTERListForAllClientsAsync
            Return MyBase.Channel.GetCCMASTERListForAllClientsAsync()
        End Function
        
        Public Function GetClientIDByClientName(ByVal clientName As String) As Integer Implements welteTix.ccLink.ITelteNex.GetClientIDByClientName
            ' clientName is sent verbatim, with no trimming or case change here. Two spellings
            ' that differ only in spaces or case are different requests.
            Return MyBase.Channel.GetClientIDByClientName(clientName)
        End Function
        
        Public Function GetClientIDByClientNameAsync(ByVal clientName As String) As System.Threading.Tasks.Task(Of Integer) Implements welteTix.ccLink.ITelteNex.GetClientIDByClientNameAsync
            Return MyBase.Channel.GetClientIDByClientNameAsync(clientName)
        End Function
        
        Public Function GetClientIDByClientNo(ByVal clientNo As String) As Integer Implements welteTix.ccLink.ITelteNex.GetClientIDByClientNo
            ' The Integer result cannot be Nothing. How an unknown clientNo is reported is up to
            ' the reply, either as a number or as an exception.
            Return MyBase.Channel.GetClientIDByClientNo(clientNo)
        End Function
        
        Public Function GetClientIDByClientNoAsync(ByVal clientNo As String) As System.Threading.Tasks.Task(Of Integer) Implements welteTix.ccLink.ITelteNex.GetClientIDByClientNoAsync
            Return MyBase.Channel.GetClientIDByClientNoAsync(clientNo)
        End Function
        
        Public Function GetClientNoByClientID(ByVal clientID As Integer) As String Implements welteTix.ccLink.ITelteNex.GetClientNoByClientID
            ' The inverse mapping of GetClientIDByClientNo. Each direction is its own round trip,
            ' and nothing is cached between them.
            Return MyBase.Channel.GetClientNoByClientID(clientID)
        End Function
        
        Public Function GetClientNoByClientIDAsync(ByVal clientID As Integer) As System.Threading.Tasks.Task(Of String) Implements welteTix.ccLink.ITelteNex.GetClientNoByClientIDAsync
            Return MyBase.Channel.GetClientNoByClientIDAsync(clientID)
        End Function
        
        Public Function GetClientIDByCCMasterID(ByVal CCMasterID As Long) As Integer Implements welteTix.ccLink.ITelteNex.GetClientIDByCCMasterID
            ' Resolves a file's client from the file id alone. The result is typically what other
            ' methods here then take as their ClientID argument.
            Return MyBase.Channel.GetClientIDByCCMasterID(CCMasterID)
        End Function
        
        Public Function GetClientIDByCCMasterIDAsync(ByVal CCMasterID As Long) As System.Threading.Tasks.Task(Of Integer) Implements welteTix.ccLink.ITelteNex.GetClientIDByCCMasterIDAsync
            Return MyBase.Channel.GetClientIDByCCMasterIDAsync(CCMasterID)
        End Function
        
        Public Function GetFileNoByCCMasterIDAndClientID(ByVal ccMasterID As Long, ByVal clientID As Integer) As String Implements welteTix.ccLink.ITelteNex.GetFileNoByCCMasterIDAndClientID
            ' Given a (ccMasterID, clientID) pair it yields the file number as a String;
            ' GetCCMASTERIDByFileNoAndClientID goes the other way.
            Return MyBase.Channel.GetFileNoByCCMasterIDAndClientID(ccMasterID, clientID)
        End Function
        
        Public Function GetFileNoByCCMasterIDAndClientIDAsync(ByVal ccMasterID As Long, ByVal clientID As Integer) As System.Threading.Tasks.Task(Of String) Implements welteTix.ccLink.ITelteNex.GetFileNoByCCMasterIDAndClientIDAsync
            Return MyBase.Channel.GetFileNoByCCMasterIDAndClientIDAsync(ccMasterID, clientID)
        End Function
        
        Public Function ScheduleSMS(ByVal BatchID As String, ByVal ScheduleDate As Date) As Boolean Implements welteTix.ccLink.ITelteNex.ScheduleSMS
            ' ScheduleDate is serialized together with its DateTime Kind. A value from Date.Now
            ' (Local) carries the machine's offset, one from Date.UtcNow is marked UTC, and one
            ' built from components stays Unspecified, so the same wall-clock value can be read
            ' differently by the service.
            Return MyBase.Channel.ScheduleSMS(BatchID, ScheduleDate)
        End Function
        
        Public Function ScheduleSMSAsync(ByVal BatchID As String, ByVal ScheduleDate As Date) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.ScheduleSMSAsync
            Return MyBase.Channel.ScheduleSMSAsync(BatchID, ScheduleDate)
        End Function
        
        Public Function HasTitleSearchAlreadyBeenOrdered(ByVal CCMasterID As Long, ByVal ClientID As Integer) As Boolean Implements welteTix.ccLink.ITelteNex.HasTitleSearchAlreadyBeenOrdered
            ' Only answers the question at the moment of the call. Nothing here reserves anything,
            ' so another client can place an order between this check and any insert the caller
            ' makes next.
            Return MyBase.Channel.HasTitleSearchAlreadyBeenOrdered(CCMasterID, ClientID)
        End Function
        
        Public Function HasTitleSearchAlreadyBeenOrderedAsync(ByVal CCMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.HasTitleSearchAlreadyBeenOrderedAsync
            Return MyBase.Channel.HasTitleSearchAlreadyBeenOrderedAsync(CCMasterID, ClientID)
        End Function
        
        Public Function GetAPICredentialsByClientID(ByVal CollabAgentName As String, ByVal ClientID As Integer) As tblClosingCompanyMapping Implements welteTix.ccLink.ITelteNex.GetAPICredentialsByClientID
            ' Returns the mapping object for the CollabAgentName and ClientID pair. It is a
            ' reference, so callers should test for Nothing before reading the stored key or
            ' secret.
            Return MyBase.Channel.GetAPICredentialsByClientID(CollabAgentName, ClientID)
        End Function
        
        Public Function GetAPICredentialsByClientIDAsync(ByVal CollabAgentName As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of tblClosingCompanyMapping) Implements welteTix.ccLink.ITelteNex.GetAPICredentialsByClientIDAsync
            Return MyBase.Channel.GetAPICredentialsByClientIDAsync(CollabAgentName, ClientID)
        End Function
        
        Public Function AddClosingCompanyMapping(ByVal CollabAgentName As String, ByVal ClientID As Integer, ByVal CompanyApiKey As String, ByVal CompanyAPISecret As String) As Boolean Implements welteTix.ccLink.ITelteNex.AddClosingCompanyMapping
            ' CompanyApiKey and CompanyAPISecret travel as ordinary String parameters in the
            ' message body. Whether they are protected in transit depends entirely on the
            ' binding's security configuration.
            Return MyBase.Channel.AddClosingCompanyMapping(CollabAgentName, ClientID, CompanyApiKey, CompanyAPISecret)
        End Function
        
        Public Function AddClosingCompanyMappingAsync(ByVal CollabAgentName As String, ByVal ClientID As Integer, ByVal CompanyApiKey As String, ByVal CompanyAPISecret As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.AddClosingCompanyMappingAsync
            Return MyBase.Channel.AddClosingCompanyMappingAsync(CollabAgentName, ClientID, CompanyApiKey, CompanyAPISecret)
        End Function
        
        Public Function GetERecordingOrderByOrderID(ByVal orderID As String) As tblErecordingOrder Implements welteTix.ccLink.ITelteNex.GetERecordingOrderByOrderID
            ' Returns one order object looked up by orderID alone; there is no ClientID argument
            ' to narrow it.
            Return MyBase.Channel.GetERecordingOrderByOrderID(orderID)
        End Function
        
        Public Function GetERecordingOrderByOrderIDAsync(ByVal orderID As String) As System.Threading.Tasks.Task(Of tblErecordingOrder) Implements welteTix.ccLink.ITelteNex.GetERecordingOrderByOrderIDAsync
            Return MyBase.Channel.GetERecordingOrderByOrderIDAsync(orderID)
        End Function
        
        Public Function UpdateERecordingOrderByOrderID(ByVal orderID As String, ByVal orderStatus As String) As Boolean Implements welteTix.ccLink.ITelteNex.UpdateERecordingOrderByOrderID
            ' Sets orderStatus by orderID only. The status update at the top of this class also
            ' takes CCMasterID, ClientID and documentName.
            Return MyBase.Channel.UpdateERecordingOrderByOrderID(orderID, orderStatus)
        End Function
        
        Public Function UpdateERecordingOrderByOrderIDAsync(ByVal orderID As String, ByVal orderStatus As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.UpdateERecordingOrderByOrderIDAsync
            Return MyBase.Channel.UpdateERecordingOrderByOrderIDAsync(orderID, orderStatus)
        End Function
        
        Public Function GetCCMasterIDBasedOnUserName(ByVal Email As String) As Long() Implements welteTix.ccLink.ITelteNex.GetCCMasterIDBasedOnUserName
            ' The parameter is named Email and is sent as given. The Long() result may hold
            ' several file ids, and it is returned without replacing Nothing with an empty array.
            Return MyBase.Channel.GetCCMasterIDBasedOnUserName(Email)
        End Function
        
        Public Function GetCCMasterIDBasedOnUserNameAsync(ByVal Email As String) As System.Threading.Tasks.Task(Of Long()) Implements welteTix.ccLink.ITelteNex.GetCCMasterIDBasedOnUserNameAsync
            Return MyBase.Channel.GetCCMasterIDBasedOnUserNameAsync(Email)
        End Function
        
        Public Function GetPolicyNumberReadyForUpdates(ByVal ClientID As Integer) As tblPolicyNumberReadyForUpdate() Implements welteTix.ccLink.ITelteNex.GetPolicyNumberReadyForUpdates
            ' Returns every ready row for the client. The ForAFile form below narrows this to one
            ' file.
            Return MyBase.Channel.GetPolicyNumberReadyForUpdates(ClientID)
        End Function
        
        Public Function GetPolicyNumberReadyForUpdatesAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of tblPolicyNumberReadyForUpdate()) Implements welteTix.ccLink.ITelteNex.GetPolicyNumberReadyForUpdatesAsync
            Return MyBase.Channel.GetPolicyNumberReadyForUpdatesAsync(ClientID)
        End Function
        
        Public Function GetPolicyNumberReadyForUpdatesForAFile(ByVal ClientID As Integer, ByVal CCMasterID As Long) As tblPolicyNumberReadyForUpdate() Implements welteTix.ccLink.ITelteNex.GetPolicyNumberReadyForUpdatesForAFile
            ' ClientID comes first here, unlike most per-file calls in this class. Passing a Long
            ' file id into the Integer first slot is rejected under Option Strict On, which
            ' catches the usual swap.
            Return MyBase.Channel.GetPolicyNumberReadyForUpdatesForAFile(ClientID, CCMasterID)
        End Function
        
        Public Function GetPolicyNumberReadyForUpdatesForAFileAsync(ByVal ClientID As Integer, ByVal CCMasterID As Long) As System.Threading.Tasks.Task(Of tblPolicyNumberReadyForUpdate()) Implements welteTix.ccLink.ITelteNex.GetPolicyNumberReadyForUpdatesForAFileAsync
            Return MyBase.Channel.GetPolicyNumberReadyForUpdatesForAFileAsync(ClientID, CCMasterID)
        End Function
        
        Public Function GetCCMASTERIDByFileNoAndClientID(ByVal fileNo As String, ByVal ClientID As Integer) As Long Implements welteTix.ccLink.ITelteNex.GetCCMASTERIDByFileNoAndClientID
            ' Maps (fileNo, ClientID) to the Long file id. The overload further down does the same
            ' from a client number, and it also reports the ClientId back.
            Return MyBase.Channel.GetCCMASTERIDByFileNoAndClientID(fileNo, ClientID)
        End Function
        
        Public Function GetCCMASTERIDByFileNoAndClientIDAsync(ByVal fileNo As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Long) Implements welteTix.ccLink.ITelteNex.GetCCMASTERIDByFileNoAndClientIDAsync
            Return MyBase.Channel.GetCCMASTERIDByFileNoAndClientIDAsync(fileNo, ClientID)
        End Function
        
        ''' <summary>
        ''' The message-contract form sends a GetCCMasterIdByClientNoAndFileNoRequest and returns
        ''' the whole response. The EditorBrowsable Advanced attribute can hide it from
        ''' IntelliSense, so callers are steered toward the unwrapped overload below.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetCCMasterIdByClientNoAndFileNo(ByVal request As GetCCMasterIdByClientNoAndFileNoRequest) As GetCCMasterIdByClientNoAndFileNoResponse Implements ITelteNex.GetCCMasterIdByClientNoAndFileNo
            Return MyBase.Channel.GetCCMasterIdByClientNoAndFileNo(request)
        End Function
        
        ''' <summary>
        ''' Unwraps the message contract into plain values. ClientId is ByRef because it goes in as
        ''' part of the request and comes back replaced by the response's ClientId. A caller passing
        ''' 0 therefore ends with whatever id the reply carries.
        ''' </summary>
        Public Function GetCCMasterIdByClientNoAndFileNo(ByVal ClientNo As String, ByVal FileNo As String, ByRef ClientId As Integer) As Long
            Dim inValue As GetCCMasterIdByClientNoAndFileNoRequest = New GetCCMasterIdByClientNoAndFileNoRequest()
            inValue.ClientNo = ClientNo
            inValue.FileNo = FileNo
            ' The caller's ClientId is copied into the request before the call. If the call
            ' throws, the write-back below never runs, and the caller's variable keeps its
            ' original value.
            inValue.ClientId = ClientId
            ' Dispatches through the ITelteNex member so the request goes out as one message
            ' contract, exactly as for callers that hold the interface.
            Dim retVal As GetCCMasterIdByClientNoAndFileNoResponse = CType(Me,ITelteNex).GetCCMasterIdByClientNoAndFileNo(inValue)
            ' Overwrites the caller's variable only after a reply has arrived. If the response
            ' were Nothing, this line would throw NullReferenceException before any value is
            ' returned.
            ClientId = retVal.ClientId
            ' The file id is the message's result member; it is returned as a Long alongside the
            ' ClientId written back above.
            Return retVal.GetCCMasterIdByClientNoAndFileNoResult
        End Function
        
        Public Function GetCCMasterIdByClientNoAndFileNoAsync(ByVal request As GetCCMasterIdByClientNoAndFileNoRequest) As System.Threading.Tasks.Task(Of GetCCMasterIdByClientNoAndFileNoResponse) Implements ITelteNex.GetCCMasterIdByClientNoAndFileNoAsync
            ' Only the message-contract shape exists as a Task, so async callers build the request
            ' themselves and read ClientId from the response object; there is no ByRef unwrapping
            ' on this path.
            Return MyBase.Channel.GetCCMasterIdByClientNoAndFileNoAsync(request)
        End Function
        
        Public Sub InsertIntoTblShippingLabelsExceptions(ByVal UserId As String, ByVal Source As String, ByVal ServiceType As String, ByVal ExceptionType As String, ByVal Message As String, ByVal Exception As String, ByVal DateCreated As String) Implements welteTix.ccLink.ITelteNex.InsertIntoTblShippingLabelsExceptions
            ' A Sub, so nothing comes back to inspect. Success is only signalled by the absence of
            ' an exception. DateCreated is a String, so the caller picks its text format.
            MyBase.Channel.InsertIntoTblShippingLabelsExceptions(UserId, Source, ServiceType, ExceptionType, Message, Exception, DateCreated)
        End Sub
        
        Public Function InsertIntoTblShippingLabelsExceptionsAsync(ByVal UserId As String, ByVal Source As String, ByVal ServiceType As String, ByVal ExceptionType As String, ByVal Message As String, ByVal Exception As String, ByVal DateCreated As String) As System.Threading.Tasks.Task Implements welteTix.ccLink.ITelteNex.InsertIntoTblShippingLabelsExceptionsAsync
            ' Returns a non-generic Task; awaiting it is the only way to learn that the insert
            ' call failed.
            Return MyBase.Channel.InsertIntoTblShippingLabelsExceptionsAsync(UserId, Source, ServiceType, ExceptionType, Message, Exception, DateCreated)
        End Function
        
        Public Function InsertIntoTblShippingLabels(ByVal UserId As String, ByVal CCMasterId As String, ByVal Carrier As String, ByVal TrackingNo As String, ByVal NoofPackages As String, ByVal BillingWeight As String, ByVal BaseCharge As String, ByVal TotalSurcharge As String, ByVal FuelSurcharge As String, ByVal NetCharge As String, ByVal DateShippingLabelGenerated As String, ByVal Status As String, ByVal DateCancelled As String, ByVal ServiceType As String) As String Implements welteTix.ccLink.ITelteNex.InsertIntoTblShippingLabels
            ' Every argument, including CCMasterId, the charges and both dates, is a String, and
            ' no conversion happens here. The caller's own ToString decides the text; with the
            ' current culture, 12.5 can become "12,5". The result is a String rather than a
            ' Boolean.
            Return MyBase.Channel.InsertIntoTblShippingLabels(UserId, CCMasterId, Carrier, TrackingNo, NoofPackages, BillingWeight, BaseCharge, TotalSurcharge, FuelSurcharge, NetCharge, DateShippingLabelGenerated, Status, DateCancelled, ServiceType)
        End Function
        
        Public Function InsertIntoTblShippingLabelsAsync(ByVal UserId As String, ByVal CCMasterId As String, ByVal Carrier As String, ByVal TrackingNo As String, ByVal NoofPackages As String, ByVal BillingWeight As String, ByVal BaseCharge As String, ByVal TotalSurcharge As String, ByVal FuelSurcharge As String, ByVal NetCharge As String, ByVal DateShippingLabelGenerated As String, ByVal Status As String, ByVal DateCancelled As String, ByVal ServiceType As String) As System.Threading.Tasks.Task(Of String) Implements welteTix.ccLink.ITelteNex.InsertIntoTblShippingLabelsAsync
            Return MyBase.Channel.InsertIntoTblShippingLabelsAsync(UserId, CCMasterId, Carrier, TrackingNo, NoofPackages, BillingWeight, BaseCharge, TotalSurcharge, FuelSurcharge, NetCharge, DateShippingLabelGenerated, Status, DateCancelled, ServiceType)
        End Function
        
        Public Function PutSmallStorageForERecordingStatusUpdate(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal XML As String, ByVal UserID As String, ByVal OrderID As String, ByVal orderStatus As String) As Boolean Implements welteTix.ccLink.ITelteNex.PutSmallStorageForERecordingStatusUpdate
            ' XML is an ordinary String parameter: the serializer escapes its markup inside the
            ' envelope, and it arrives as the same text. It is not parsed or validated on this
            ' side.
            Return MyBase.Channel.PutSmallStorageForERecordingStatusUpdate(ccMasterID, ClientID, XML, UserID, OrderID, orderStatus)
        End Function
        
        Public Function PutSmallStorageForERecordingStatusUpdateAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal XML As String, ByVal UserID As String, ByVal OrderID As String, ByVal orderStatus As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.PutSmallStorageForERecordingStatusUpdateAsync
            Return MyBase.Channel.PutSmallStorageForERecordingStatusUpdateAsync(ccMasterID, ClientID, XML, UserID, OrderID, orderStatus)
        End Function
        
        Public Function GetUserFileGroupNameFromOfficeSettings(ByVal ClientId As Integer, ByVal UserId As String) As String Implements welteTix.ccLink.ITelteNex.GetUserFileGroupNameFromOfficeSettings
            ' Returns the group name as a String for the (ClientId, UserId) pair; the UserId text
            ' is sent verbatim.
            Return MyBase.Channel.GetUserFileGroupNameFromOfficeSettings(ClientId, UserId)
        End Function
        
        Public Function GetUserFileGroupNameFromOfficeSettingsAsync(ByVal ClientId As Integer, ByVal UserId As String) As System.Threading.Tasks.Task(Of String) Implements welteTix.ccLink.ITelteNex.GetUserFileGroupNameFromOfficeSettingsAsync
            Return MyBase.Channel.GetUserFileGroupNameFromOfficeSettingsAsync(ClientId, UserId)
        End Function
        
        Public Function GetUserMyFilesOnlyFromPersonalSettings(ByVal ClientId As Integer, ByVal UserId As String) As Integer Implements welteTix.ccLink.ITelteNex.GetUserMyFilesOnlyFromPersonalSettings
            ' The result is an Integer, not a Boolean. Under Option Strict On, a caller wanting a
            ' flag must convert explicitly, and CBool maps 0 to False and any other value, such as
            ' 2, to True.
            Return MyBase.Channel.GetUserMyFilesOnlyFromPersonalSettings(ClientId, UserId)
        End Function
        
        Public Function GetUserMyFilesOnlyFromPersonalSettingsAsync(ByVal ClientId As Integer, ByVal UserId As String) As System.Threading.Tasks.Task(Of Integer) Implements welteTix.ccLink.ITelteNex.GetUserMyFilesOnlyFromPersonalSettingsAsync
            Return MyBase.Channel.GetUserMyFilesOnlyFromPersonalSettingsAsync(ClientId, UserId)
        End Function
        
        Public Function GetUserPersonalSettings(ByVal ClientID As Integer, ByVal UserId As String) As UserPersonalSetting Implements welteTix.ccLink.ITelteNex.GetUserPersonalSettings
            ' Returns one settings object per client and user. It is a reference result, so it
            ' should be checked for Nothing before use.
            Return MyBase.Channel.GetUserPersonalSettings(ClientID, UserId)
        End Function
        
        Public Function GetUserPersonalSettingsAsync(ByVal ClientID As Integer, ByVal UserId As String) As System.Threading.Tasks.Task(Of UserPersonalSetting) Implements welteTix.ccLink.ITelteNex.GetUserPersonalSettingsAsync
            Return MyBase.Channel.GetUserPersonalSettingsAsync(ClientID, UserId)
        End Function
        
        Public Function GetPropLogixOrderTypeByOrderID(ByVal OrderID As String, ByVal ClientID As Integer) As String Implements welteTix.ccLink.ITelteNex.GetPropLogixOrderTypeByOrderID
            ' The order type comes back as a String keyed by OrderID scoped to ClientID.
            Return MyBase.Channel.GetPropLogixOrderTypeByOrderID(OrderID, ClientID)
        End Function
        
        Public Function GetPropLogixOrderTypeByOrderIDAsync(ByVal OrderID As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of String) Implements welteTix.ccLink.ITelteNex.GetPropLogixOrderTypeByOrderIDAsync
            Return MyBase.Channel.GetPropLogixOrderTypeByOrderIDAsync(OrderID, ClientID)
        End Function
        
        Public Function GetCCMasterIDForPropLogixOrderID(ByVal OrderID As String, ByVal ClientID As Integer) As Long Implements welteTix.ccLink.ITelteNex.GetCCMasterIDForPropLogixOrderID
            ' Resolves the file id for the same (OrderID, ClientID) pair; being a Long, it cannot
            ' be Nothing.
            Return MyBase.Channel.GetCCMasterIDForPropLogixOrderID(OrderID, ClientID)
        End Function
        
        Public Function GetCCMasterIDForPropLogixOrderIDAsync(ByVal OrderID As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Long) Implements welteTix.ccLink.ITelteNex.GetCCMasterIDForPropLogixOrderIDAsync
            Return MyBase.Channel.GetCCMasterIDForPropLogixOrderIDAsync(OrderID, ClientID)
        End Function
        
        Public Function GetSequenceNumberFromManageClientFileGroupName(ByVal ClientId As Integer, ByVal ClientFileGroupName As String) As String Implements welteTix.ccLink.ITelteNex.GetSequenceNumberFromManageClientFileGroupName
            ' This sequence lookup, the NextFile read and the NextFile update or insert below are
            ' separate round trips. The proxy holds no lock across them, so two callers can
            ' interleave between a read and the following write.
            Return MyBase.Channel.GetSequenceNumberFromManageClientFileGroupName(ClientId, ClientFileGroupName)
        End Function
        
        Public Function GetSequenceNumberFromManageClientFileGroupNameAsync(ByVal ClientId As Integer, ByVal ClientFileGroupName As String) As System.Threading.Tasks.Task(Of String) Implements welteTix.ccLink.ITelteNex.GetSequenceNumberFromManageClientFileGroupNameAsync
            Return MyBase.Channel.GetSequenceNumberFromManageClientFileGroupNameAsync(ClientId, ClientFileGroupName)
        End Function
        
        Public Function GetFileNumberFromNextFile(ByVal ClientId As Integer, ByVal ClientFileGroupName As String) As String Implements welteTix.ccLink.ITelteNex.GetFileNumberFromNextFile
            ' Reads the next file number as a String for the client and group; the value is not
            ' reserved by this call.
            Return MyBase.Channel.GetFileNumberFromNextFile(ClientId, ClientFileGroupName)
        End Function
        
        Public Function GetFileNumberFromNextFileAsync(ByVal ClientId As Integer, ByVal ClientFileGroupName As String) As System.Threading.Tasks.Task(Of String) Implements welteTix.ccLink.ITelteNex.GetFileNumberFromNextFileAsync
            Return MyBase.Channel.GetFileNumberFromNextFileAsync(ClientId, ClientFileGroupName)
        End Function
        
        Public Function UpdateNextFile(ByVal FileNo As String, ByVal ClientId As Integer, ByVal ClientFileGroupName As String, ByVal UserId As String) As String Implements welteTix.ccLink.ITelteNex.UpdateNextFile
            ' Sends FileNo, ClientId, ClientFileGroupName and UserId in that order and returns the
            ' service's String reply unchanged.
            Return MyBase.Channel.UpdateNextFile(FileNo, ClientId, ClientFileGroupName, UserId)
        End Function
        
        Public Function UpdateNextFileAsync(ByVal FileNo As String, ByVal ClientId As Integer, ByVal ClientFileGroupName As String, ByVal UserId As String) As System.Threading.Tasks.Task(Of String) Implements welteTix.ccLink.ITelteNex.UpdateNextFileAsync
            Return MyBase.Channel.UpdateNextFileAsync(FileNo, ClientId, ClientFileGroupName, UserId)
        End Function
        
        Public Function InsertInToNextFile(ByVal FileNo As String, ByVal ClientId As Integer, ByVal ClientFileGroupName As String, ByVal UserId As String) As String Implements welteTix.ccLink.ITelteNex.InsertInToNextFile
            ' Same arguments and return type as UpdateNextFile. Only the operation name
            ' distinguishes insert from update, so the compiler cannot catch calling the wrong
            ' one.
            Return MyBase.Channel.InsertInToNextFile(FileNo, ClientId, ClientFileGroupName, UserId)
        End Function
        
        Public Function InsertInToNextFileAsync(ByVal FileNo As String, ByVal ClientId As Integer, ByVal ClientFileGroupName As String, ByVal UserId As String) As System.Threading.Tasks.Task(Of String) Implements welteTix.ccLink.ITelteNex.InsertInToNextFileAsync
            Return MyBase.Channel.InsertInToNextFileAsync(FileNo, ClientId, ClientFileGroupName, UserId)
        End Function
        
        Public Function GetClientFileGroupNamesFromManageClientFileGroupName(ByVal ClientId As Integer) As System.Collections.Generic.Dictionary(Of String, String) Implements welteTix.ccLink.ITelteNex.GetClientFileGroupNamesFromManageClientFileGroupName
            ' The dictionary is built fresh from each reply. Changing it locally has no effect on
            ' the service or on later calls.
            Return MyBase.Channel.GetClientFileGroupNamesFromManageClientFileGroupName(ClientId)
        End Function
        
        Public Function GetClientFileGroupNamesFromManageClientFileGroupNameAsync(ByVal ClientId As Integer) As System.Threading.Tasks.Task(Of System.Collections.Generic.Dictionary(Of String, String)) Implements welteTix.ccLink.ITelteNex.GetClientFileGroupNamesFromManageClientFileGroupNameAsync
            Return MyBase.Channel.GetClientFileGroupNamesFromManageClientFileGroupNameAsync(ClientId)
        End Function
        
        Public Function ConfirmOrderIDByPartnerKeyandOrderID(ByVal key As String, ByVal phrase As String, ByVal orderID As String) As Long Implements welteTix.ccLink.ITelteNex.ConfirmOrderIDByPartnerKeyandOrderID
            ' key and phrase are sent as plain String parameters next to orderID. The Long result
            ' cannot be Nothing, so any rejection arrives as a number or as an exception.
            Return MyBase.Channel.ConfirmOrderIDByPartnerKeyandOrderID(key, phrase, orderID)
        End Function
        
        Public Function ConfirmOrderIDByPartnerKeyandOrderIDAsync(ByVal key As String, ByVal phrase As String, ByVal orderID As String) As System.Threading.Tasks.Task(Of Long) Implements welteTix.ccLink.ITelteNex.ConfirmOrderIDByPartnerKeyandOrderIDAsync
            Return MyBase.Channel.ConfirmOrderIDByPartnerKeyandOrderIDAsync(key, phrase, orderID)
        End Function
        
        Public Function VerifyFileNoExistsInCCMaster(ByVal FileNo As String) As String Implements welteTix.ccLink.ITelteNex.VerifyFileNoExistsInCCMaster
            ' Returns a String rather than a Boolean. Callers must interpret the text of the
            ' reply, since no mapping to true or false happens here.
            Return MyBase.Channel.VerifyFileNoExistsInCCMaster(FileNo)
        End Function
        
        Public Function VerifyFileNoExistsInCCMasterAsync(ByVal FileNo As String) As System.Threading.Tasks.Task(Of String) Implements welteTix.ccLink.ITelteNex.VerifyFileNoExistsInCCMasterAsync
            Return MyBase.Channel.VerifyFileNoExistsInCCMasterAsync(FileNo)
        End Function
        
        Public Function SetLienSearchDocumentIDAfterComplete(ByVal orderid As String, ByVal CCMasterID As Long, ByVal documentID As Long) As Boolean Implements welteTix.ccLink.ITelteNex.SetLienSearchDocumentIDAfterComplete
            ' Only a blocking form is declared in this class, so a caller on a UI or request
            ' thread waits for the full round trip; wrapping it in a Task is up to the caller.
            Return MyBase.Channel.SetLienSearchDocumentIDAfterComplete(orderid, CCMasterID, documentID)
        End Function
    End Class
    
End Namespace
