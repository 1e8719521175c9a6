' Exposes document, file-group, parcel, CPL jacket, bulletin and title-search operations of the
' ITelteNex service contract as ordinary method calls on a ClientBase-derived proxy. Every call
' reaches the service through the inherited Channel property, which ClientBase builds from its
' endpoint and opens on first use, so all methods on one instance share that channel and its
' state. Operations come in pairs, a blocking form and an Async form with identical parameters.
' Choosing one over the other changes only how the caller waits, not what is sent. Once the
' channel faults, further calls through this instance fail until a new client is created.
Namespace ccLink
Partial Public Class TelteNexClient
    Inherits System.ServiceModel.ClientBase(Of ccLink.ITelteNex)
    Implements ccLink.ITelteNex

    ''' <summary>
    ''' Every member forwards its arguments unchanged to MyBase.Channel. There is no validation,
    ''' retry or null handling in this class, so whatever the service does with empty, zero or
    ''' unknown IDs is what the caller gets. Each signature must match its ITelteNex member
    ''' exactly, because the Implements clause binds them. The Async forms hand back the channel's
    ''' Task without awaiting it, so faults surface where the caller awaits.
    ''' </summary>
    Public Function GetDocumentsByCCMasterIDAndDocTypesAsync(ccMasterID As Long, ClientID As Integer, DocTypes() As String) As System.Threading.Tasks.Task(Of tblDocument()) Implements ccLink.ITelteNex.GetDocumentsByCCMasterIDAndDocTypesAsync
        ' ccMasterID is Long while ClientID is Integer throughout this class. A value such as
        ' 3,000,000,000 fits ccMasterID but overflows if it is first held in an Integer before
        ' being passed as ClientID.
        Return MyBase.Channel.GetDocumentsByCCMasterIDAndDocTypesAsync(ccMasterID, ClientID, DocTypes)
    End Function


    ''' <summary>
    ''' Same lookup as the Async DocTypes-only form with storageLocation appended last. Any matching
    ''' on the document types or the location happens at the service, since nothing here filters.
    ''' </summary>
    Public Function GetDocumentsByCCMasterIDAndDocTypesAndStorageLocation(ccMasterID As Long, ClientID As Integer, DocTypes() As String, storageLocation As String) As tblDocument() Implements ccLink.ITelteNex.GetDocumentsByCCMasterIDAndDocTypesAndStorageLocation
        Return MyBase.Channel.GetDocumentsByCCMasterIDAndDocTypesAndStorageLocation(ccMasterID, ClientID, DocTypes, storageLocation)
    End Function


    ''' <summary>
    ''' Keep this parameter list identical to the blocking storage-location form so the pair stays
    ''' interchangeable for callers that switch between waiting and awaiting.
    ''' </summary>
    Public Function GetDocumentsByCCMasterIDAndDocTypesAndStorageLocationAsync(ccMasterID As Long, ClientID As Integer, DocTypes() As String, storageLocation As String) As System.Threading.Tasks.Task(Of tblDocument()) Implements ccLink.ITelteNex.GetDocumentsByCCMasterIDAndDocTypesAndStorageLocationAsync
        Return MyBase.Channel.GetDocumentsByCCMasterIDAndDocTypesAndStorageLocationAsync(ccMasterID, ClientID, DocTypes, storageLocation)
    End Function


    ''' <summary>
    ''' The lowercase clientid name does not need to match the interface. Visual Basic compares
    ''' identifiers case-insensitively, and Implements binds by parameter types and position, not by
    ''' parameter names.
    ''' </summary>
    Public Function GetFileInfoByCCMasterID(ccMasterID As Long, clientid As Integer) As uspGetFileInfoByCCMasterID_Result() Implements ccLink.ITelteNex.GetFileInfoByCCMasterID
        Return MyBase.Channel.GetFileInfoByCCMasterID(ccMasterID, clientid)
    End Function

    Public Function GetFileInfoByCCMasterIDAsync(ccMasterID As Long, clientid As Integer) As System.Threading.Tasks.Task(Of uspGetFileInfoByCCMasterID_Result()) Implements ccLink.ITelteNex.GetFileInfoByCCMasterIDAsync
        Return MyBase.Channel.GetFileInfoByCCMasterIDAsync(ccMasterID, clientid)
    End Function

    ''' <summary>
    ''' Takes the same two IDs as GetFileInfoByCCMasterID but returns a distinct result type,
    ''' uspGetFileInfoWithBSINFOByCCMasterID_Result. A caller switching between the two must change
    ''' its element type as well as the call.
    ''' </summary>
    Public Function GetFileInfoWithBSINFOByCCMasterID(ccMasterID As Long, clientid As Integer) As uspGetFileInfoWithBSINFOByCCMasterID_Result() Implements ccLink.ITelteNex.GetFileInfoWithBSINFOByCCMasterID
        Return MyBase.Channel.GetFileInfoWithBSINFOByCCMasterID(ccMasterID, clientid)
    End Function

    Public Function GetFileInfoWithBSINFOByCCMasterIDAsync(ccMasterID As Long, clientid As Integer) As System.Threading.Tasks.Task(Of uspGetFileInfoWithBSINFOByCCMasterID_Result()) Implements ccLink.ITelteNex.GetFileInfoWithBSINFOByCCMasterIDAsync
        Return MyBase.Channel.GetFileInfoWithBSINFOByCCMasterIDAsync(ccMasterID, clientid)
    End Function

    ''' <summary>
    ''' A False result comes from the service, not from any check in this class. A transport failure
    ''' or service fault raises an exception rather than returning False.
    ''' </summary>
    Public Function AddBulletinMessage(ccMasterID As Long, ClientID As Integer, message As String, messageAddedBy As String) As Boolean Implements ccLink.ITelteNex.AddBulletinMessage
        Return MyBase.Channel.AddBulletinMessage(ccMasterID, ClientID, message, messageAddedBy)
    End Function

    ''' <summary>
    ''' A Task that completes with False and one that completes with an exception mean different
    ''' things: the first is the service's answer, the second a communication or service fault.
    ''' </summary>
    Public Function AddBulletinMessageAsync(ccMasterID As Long, ClientID As Integer, message As String, messageAddedBy As String) As System.Threading.Tasks.Task(Of Boolean) Implements ccLink.ITelteNex.AddBulletinMessageAsync
        Return MyBase.Channel.AddBulletinMessageAsync(ccMasterID, ClientID, message, messageAddedBy)
    End Function

    ''' <summary>
    ''' groupName, sequenceNumber and createdBy are all Strings, so misordered arguments still
    ''' compile. For example, a sequence value passed as groupName reaches the service unchanged.
    ''' </summary>
    Public Function AddClientFileGroup(ClientID As Integer, groupName As String, sequenceNumber As String, createdBy As String) As Boolean Implements ccLink.ITelteNex.AddClientFileGroup
        Return MyBase.Channel.AddClientFileGroup(ClientID, groupName, sequenceNumber, createdBy)
    End Function

    Public Function AddClientFileGroupAsync(ClientID As Integer, groupName As String, sequenceNumber As String, createdBy As String) As System.Threading.Tasks.Task(Of Boolean) Implements ccLink.ITelteNex.AddClientFileGroupAsync
        Return MyBase.Channel.AddClientFileGroupAsync(ClientID, groupName, sequenceNumber, createdBy)
    End Function

    ''' <summary>
    ''' Checking existence and then calling AddClientFileGroup are two separate round trips. Nothing
    ''' on this proxy stops another client from adding the same group between them.
    ''' </summary>
    Public Function DoesFileGroupAlreadyExistForClient(ClientID As Integer, groupName As String) As Boolean Implements ccLink.ITelteNex.DoesFileGroupAlreadyExistForClient
        Return MyBase.Channel.DoesFileGroupAlreadyExistForClient(ClientID, groupName)
    End Function

    Public Function DoesFileGroupAlreadyExistForClientAsync(ClientID As Integer, groupName As String) As System.Threading.Tasks.Task(Of Boolean) Implements ccLink.ITelteNex.DoesFileGroupAlreadyExistForClientAsync
        Return MyBase.Channel.DoesFileGroupAlreadyExistForClientAsync(ClientID, groupName)
    End Function

    ''' <summary>
    ''' Takes ClientID first, then groupName, matching DoesFileGroupAlreadyExistForClient. What
    ''' arrives when no group matches is decided by the service.
    ''' </summary>
    Public Function GetFileGroupByGroupNameAndClientID(ClientID As Integer, groupName As String) As ccLink.ManageClientFileGroupName Implements ccLink.ITelteNex.GetFileGroupByGroupNameAndClientID
        Return MyBase.Channel.GetFileGroupByGroupNameAndClientID(ClientID, groupName)
    End Function

    Public Function GetFileGroupByGroupNameAndClientIDAsync(ClientID As Integer, groupName As String) As System.Threading.Tasks.Task(Of ccLink.ManageClientFileGroupName) Implements ccLink.ITelteNex.GetFileGroupByGroupNameAndClientIDAsync
        Return MyBase.Channel.GetFileGroupByGroupNameAndClientIDAsync(ClientID, groupName)
    End Function

    ''' <summary>
    ''' Has the same parameter shape as AddClientFileGroup, with updatedBy in place of createdBy.
    ''' The choice between adding and updating rests entirely on which name the caller calls.
    ''' </summary>
    Public Function UpdateClientFileGroup(ClientID As Integer, groupName As String, sequenceNumber As String, updatedBy As String) As Boolean Implements ccLink.ITelteNex.UpdateClientFileGroup
        Return MyBase.Channel.UpdateClientFileGroup(ClientID, groupName, sequenceNumber, updatedBy)
    End Function

    Public Function UpdateClientFileGroupAsync(ClientID As Integer, groupName As String, sequenceNumber As String, updatedBy As String) As System.Threading.Tasks.Task(Of Boolean) Implements ccLink.ITelteNex.UpdateClientFileGroupAsync
        Return MyBase.Channel.UpdateClientFileGroupAsync(ClientID, groupName, sequenceNumber, updatedBy)
    End Function

    ''' <summary>
    ''' payOffReqdDays is a String, not a number, so a count such as 30 must be passed as "30". No
    ''' conversion happens in this class.
    ''' </summary>
    Public Function AddClientRequiredItem(ClientID As Integer, payOffReqdItem As String, payOffReqdDays As String) As Boolean Implements ccLink.ITelteNex.AddClientRequiredItem
        Return MyBase.Channel.AddClientRequiredItem(ClientID, payOffReqdItem, payOffReqdDays)
    End Function

    Public Function AddClientRequiredItemAsync(ClientID As Integer, payOffReqdItem As String, payOffReqdDays As String) As System.Threading.Tasks.Task(Of Boolean) Implements ccLink.ITelteNex.AddClientRequiredItemAsync
        Return MyBase.Channel.AddClientRequiredItemAsync(ClientID, payOffReqdItem, payOffReqdDays)
    End Function

    ''' <summary>
    ''' CreatedDateTime is supplied by the caller and sent as given, so the time the service
    ''' receives reflects the caller's clock, not one taken here.
    ''' </summary>
    Public Function AddDataToBeAddedToCC(ClientID As Integer, FileNumber As String, Value As String, Type As String, CreatedByUserID As String, CreatedDateTime As Date) As Boolean Implements ccLink.ITelteNex.AddDataToBeAddedToCC
        Return MyBase.Channel.AddDataToBeAddedToCC(ClientID, FileNumber, Value, Type, CreatedByUserID, CreatedDateTime)
    End Function

    ''' <summary>
    ''' The Date argument is evaluated when the call is made, not when the returned Task completes.
    ''' </summary>
    Public Function AddDataToBeAddedToCCAsync(ClientID As Integer, FileNumber As String, Value As String, Type As String, CreatedByUserID As String, CreatedDateTime As Date) As System.Threading.Tasks.Task(Of Boolean) Implements ccLink.ITelteNex.AddDataToBeAddedToCCAsync
        Return MyBase.Channel.AddDataToBeAddedToCCAsync(ClientID, FileNumber, Value, Type, CreatedByUserID, CreatedDateTime)
    End Function

    ''' <summary>
    ''' This method and the CPLJacketPolicyID form have identical parameter types (Long, Integer,
    ''' String, String). Only their names tell them apart, and a call to the wrong one compiles.
    ''' </summary>
    Public Function UpdateTblCPLJacketByCCMasterIDAndNumber(ccmasterid As Long, clientid As Integer, policyNumber As String, status As String) As Boolean Implements ccLink.ITelteNex.UpdateTblCPLJacketByCCMasterIDAndNumber
        Return MyBase.Channel.UpdateTblCPLJacketByCCMasterIDAndNumber(ccmasterid, clientid, policyNumber, status)
    End Function

    Public Function UpdateTblCPLJacketByCCMasterIDAndNumberAsync(ccmasterid As Long, clientid As Integer, policyNumber As String, status As String) As System.Threading.Tasks.Task(Of Boolean) Implements ccLink.ITelteNex.UpdateTblCPLJacketByCCMasterIDAndNumberAsync
        Return MyBase.Channel.UpdateTblCPLJacketByCCMasterIDAndNumberAsync(ccmasterid, clientid, policyNumber, status)
    End Function

    ''' <summary>
    ''' This is the jacket update keyed by a numeric Long CPLJacketID. status stays the fourth
    ''' argument, as in the policy-number form.
    ''' </summary>
    Public Function UpdateTblCPLJacketByCCMasterIDAndCPLJacketID(ccmasterid As Long, clientid As Integer, CPLJacketID As Long, status As String) As Boolean Implements ccLink.ITelteNex.UpdateTblCPLJacketByCCMasterIDAndCPLJacketID
        Return MyBase.Channel.UpdateTblCPLJacketByCCMasterIDAndCPLJacketID(ccmasterid, clientid, CPLJacketID, status)
    End Function

    Public Function UpdateTblCPLJacketByCCMasterIDAndCPLJacketIDAsync(ccmasterid As Long, clientid As Integer, CPLJacketID As Long, status As String) As System.Threading.Tasks.Task(Of Boolean) Implements ccLink.ITelteNex.UpdateTblCPLJacketByCCMasterIDAndCPLJacketIDAsync
        Return MyBase.Channel.UpdateTblCPLJacketByCCMasterIDAndCPLJacketIDAsync(ccmasterid, clientid, CPLJacketID, status)
    End Function

    ''' <summary>
    ''' Despite the family name, the fourth argument here is fileID, not a status. Calls copied from
    ''' the two status-setting forms must change what they pass last.
    ''' </summary>
    Public Function UpdateTblCPLJacketByCCMasterIDAndCPLJacketPolicyID(ccmasterid As Long, clientid As Integer, CPLJacketPolicyID As String, fileID As String) As Boolean Implements ccLink.ITelteNex.UpdateTblCPLJacketByCCMasterIDAndCPLJacketPolicyID
        Return MyBase.Channel.UpdateTblCPLJacketByCCMasterIDAndCPLJacketPolicyID(ccmasterid, clientid, CPLJacketPolicyID, fileID)
    End Function

    Public Function UpdateTblCPLJacketByCCMasterIDAndCPLJacketPolicyIDAsync(ccmasterid As Long, clientid As Integer, CPLJacketPolicyID As String, fileID As String) As System.Threading.Tasks.Task(Of Boolean) Implements ccLink.ITelteNex.UpdateTblCPLJacketByCCMasterIDAndCPLJacketPolicyIDAsync
        Return MyBase.Channel.UpdateTblCPLJacketByCCMasterIDAndCPLJacketPolicyIDAsync(ccmasterid, clientid, CPLJacketPolicyID, fileID)
    End Function

    ''' <summary>
    ''' Returns an array of uspGetBulletinMessageAndCreatingUserByCCMasterID_Result rather than a
    ''' single message. Callers must handle any length, including an empty array or Nothing.
    ''' </summary>
    Public Function GetBulletinMessage(ccMasterID As Long, ClientID As Integer) As uspGetBulletinMessageAndCreatingUserByCCMasterID_Result() Implements ccLink.ITelteNex.GetBulletinMessage
        Return MyBase.Channel.GetBulletinMessage(ccMasterID, ClientID)
    End Function

    Public Function GetBulletinMessageAsync(ccMasterID As Long, ClientID As Integer) As System.Threading.Tasks.Task(Of uspGetBulletinMessageAndCreatingUserByCCMasterID_Result()) Implements ccLink.ITelteNex.GetBulletinMessageAsync
        Return MyBase.Channel.GetBulletinMessageAsync(ccMasterID, ClientID)
    End Function

    ''' <summary>
    ''' The tblDocument is sent as a serialized copy, so changes the service makes to it are not
    ''' reflected in the caller's doc object. Only the returned Long comes back.
    ''' </summary>
    Public Function AddDocumentMetaData(doc As tblDocument, ClientID As Integer) As Long Implements ccLink.ITelteNex.AddDocumentMetaData
        Return MyBase.Channel.AddDocumentMetaData(doc, ClientID)
    End Function

    Public Function AddDocumentMetaDataAsync(doc As tblDocument, ClientID As Integer) As System.Threading.Tasks.Task(Of Long) Implements ccLink.ITelteNex.AddDocumentMetaDataAsync
        Return MyBase.Channel.AddDocumentMetaDataAsync(doc, ClientID)
    End Function

    ''' <summary>
    ''' Takes no date argument, so any time the service records here comes from the service side.
    ''' UpdateDocumentByDocumentID, by contrast, sends createdDateTime from the caller.
    ''' </summary>
    Public Function UpdateDocumentDateTime(documentID As Long, ClientID As Integer) As Boolean Implements ccLink.ITelteNex.UpdateDocumentDateTime
        Return MyBase.Channel.UpdateDocumentDateTime(documentID, ClientID)
    End Function

    Public Function UpdateDocumentDateTimeAsync(documentID As Long, ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements ccLink.ITelteNex.UpdateDocumentDateTimeAsync
        Return MyBase.Channel.UpdateDocumentDateTimeAsync(documentID, ClientID)
    End Function

    ''' <summary>
    ''' Has the same parameters and Long result as AddDocumentMetaData. Any timestamp difference
    ''' between the two lies entirely in the service, since this client sends identical data for
    ''' both.
    ''' </summary>
    Public Function AddDocumentMetaDataWithTimestamp(doc As tblDocument, ClientID As Integer) As Long Implements ccLink.ITelteNex.AddDocumentMetaDataWithTimestamp
        Return MyBase.Channel.AddDocumentMetaDataWithTimestamp(doc, ClientID)
    End Function

    Public Function AddDocumentMetaDataWithTimestampAsync(doc As tblDocument, ClientID As Integer) As System.Threading.Tasks.Task(Of Long) Implements ccLink.ITelteNex.AddDocumentMetaDataWithTimestampAsync
        Return MyBase.Channel.AddDocumentMetaDataWithTimestampAsync(doc, ClientID)
    End Function

    ''' <summary>
    ''' documentSize comes before documentID and both are Long, so reversed arguments compile and
    ''' reach the service unchanged. For example, a size of 2048 for document 17 must be passed as
    ''' (2048, 17, ClientID).
    ''' </summary>
    Public Function UpdateDocumentSizeByDocumentID(documentSize As Long, documentID As Long, ClientID As Integer) As Boolean Implements ccLink.ITelteNex.UpdateDocumentSizeByDocumentID
        Return MyBase.Channel.UpdateDocumentSizeByDocumentID(documentSize, documentID, ClientID)
    End Function

    ''' <summary>
    ''' Follows the same argument order as the blocking form: size first, document ID second.
    ''' </summary>
    Public Function UpdateDocumentSizeByDocumentIDAsync(documentSize As Long, documentID As Long, ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements ccLink.ITelteNex.UpdateDocumentSizeByDocumentIDAsync
        Return MyBase.Channel.UpdateDocumentSizeByDocumentIDAsync(documentSize, documentID, ClientID)
    End Function

    ''' <summary>
    ''' Leads with documentSize and documentID in the same order as UpdateDocumentSizeByDocumentID.
    ''' The two user strings that follow share one type, so their order needs the same care.
    ''' </summary>
    Public Function UpdateDocumentByDocumentID(documentSize As Long, documentID As Long, ClientID As Integer, createdBy As String, uploadedByUserName As String, createdDateTime As Date) As Boolean Implements ccLink.ITelteNex.UpdateDocumentByDocumentID
        Return MyBase.Channel.UpdateDocumentByDocumentID(documentSize, documentID, ClientID, createdBy, uploadedByUserName, createdDateTime)
    End Function

    Public Function UpdateDocumentByDocumentIDAsync(documentSize As Long, documentID As Long, ClientID As Integer, createdBy As String, uploadedByUserName As String, createdDateTime As Date) As System.Threading.Tasks.Task(Of Boolean) Implements ccLink.ITelteNex.UpdateDocumentByDocumentIDAsync
        Return MyBase.Channel.UpdateDocumentByDocumentIDAsync(documentSize, documentID, ClientID, createdBy, uploadedByUserName, createdDateTime)
    End Function

    ''' <summary>
    ''' UpdateParcelText and InsertIntoParcel take identical parameters, so whether a parcel is
    ''' updated or inserted depends only on which name the caller uses.
    ''' </summary>
    Public Function UpdateParcelText(ccMasterID As Long, clientID As Integer, typeCode As String, propID As Integer, text As String) As Boolean Implements ccLink.ITelteNex.UpdateParcelText
        Return MyBase.Channel.UpdateParcelText(ccMasterID, clientID, typeCode, propID, text)
    End Function

    Public Function UpdateParcelTextAsync(ccMasterID As Long, clientID As Integer, typeCode As String, propID As Integer, text As String) As System.Threading.Tasks.Task(Of Boolean) Implements ccLink.ITelteNex.UpdateParcelTextAsync
        Return MyBase.Channel.UpdateParcelTextAsync(ccMasterID, clientID, typeCode, propID, text)
    End Function

    ''' <summary>
    ''' Nothing here checks for an existing parcel with the same typeCode and propID before
    ''' inserting. Update-or-insert logic needs a separate query first, such as
    ''' GetParcelByCCMasterIDAndTypeCode, in its own round trip.
    ''' </summary>
    Public Function InsertIntoParcel(ccMasterID As Long, clientID As Integer, typeCode As String, propID As Integer, text As String) As Boolean Implements ccLink.ITelteNex.InsertIntoParcel
        Return MyBase.Channel.InsertIntoParcel(ccMasterID, clientID, typeCode, propID, text)
    End Function

    Public Function InsertIntoParcelAsync(ccMasterID As Long, clientID As Integer, typeCode As String, propID As Integer, text As String) As System.Threading.Tasks.Task(Of Boolean) Implements ccLink.ITelteNex.InsertIntoParcelAsync
        Return MyBase.Channel.InsertIntoParcelAsync(ccMasterID, clientID, typeCode, propID, text)
    End Function

    ''' <summary>
    ''' Returns every PARCEL for the file as an array, the widest of the three parcel reads.
    ''' </summary>
    Public Function GetParcelByCCMasterID(ccMasterID As Long, clientID As Integer) As PARCEL() Implements ccLink.ITelteNex.GetParcelByCCMasterID
        Return MyBase.Channel.GetParcelByCCMasterID(ccMasterID, clientID)
    End Function

    Public Function GetParcelByCCMasterIDAsync(ccMasterID As Long, clientID As Integer) As System.Threading.Tasks.Task(Of PARCEL()) Implements ccLink.ITelteNex.GetParcelByCCMasterIDAsync
        Return MyBase.Channel.GetParcelByCCMasterIDAsync(ccMasterID, clientID)
    End Function

    ''' <summary>
    ''' Narrows by typeCode and returns one PARCEL rather than an array, so this proxy gives no
    ''' indication of how many rows matched.
    ''' </summary>
    Public Function GetParcelByCCMasterIDAndTypeCode(ccMasterID As Long, clientID As Integer, typeCode As String) As PARCEL Implements ccLink.ITelteNex.GetParcelByCCMasterIDAndTypeCode
        Return MyBase.Channel.GetParcelByCCMasterIDAndTypeCode(ccMasterID, clientID, typeCode)
    End Function

    Public Function GetParcelByCCMasterIDAndTypeCodeAsync(ccMasterID As Long, clientID As Integer, typeCode As String) As System.Threading.Tasks.Task(Of PARCEL) Implements ccLink.ITelteNex.GetParcelByCCMasterIDAndTypeCodeAsync
        Return MyBase.Channel.GetParcelByCCMasterIDAndTypeCodeAsync(ccMasterID, clientID, typeCode)
    End Function

    ''' <summary>
    ''' Narrows by the Integer propID but, unlike the typeCode form, still returns a PARCEL array.
    ''' </summary>
    Public Function GetParcelByCCMasterIDAndPropID(ccMasterID As Long, clientID As Integer, propID As Integer) As PARCEL() Implements ccLink.ITelteNex.GetParcelByCCMasterIDAndPropID
        Return MyBase.Channel.GetParcelByCCMasterIDAndPropID(ccMasterID, clientID, propID)
    End Function

    Public Function GetParcelByCCMasterIDAndPropIDAsync(ccMasterID As Long, clientID As Integer, propID As Integer) As System.Threading.Tasks.Task(Of PARCEL()) Implements ccLink.ITelteNex.GetParcelByCCMasterIDAndPropIDAsync
        Return MyBase.Channel.GetParcelByCCMasterIDAndPropIDAsync(ccMasterID, clientID, propID)
    End Function

    ''' <summary>
    ''' Sixteen positional arguments go out in one call. ccMasterID and ClosingBridgeFileID are both
    ''' Long, and eleven arguments, from FileName through invoiceFileExtn, are Strings. The compiler
    ''' therefore catches almost no ordering mistakes, so argument order must match the interface
    ''' exactly. price is also a String, so no numeric formatting is applied here.
    ''' </summary>
    Public Function AddDocumentToCloud(ccMasterID As Long, ClosingBridgeFileID As Long, ClientID As Integer, FileName As String, DocType As String, FileExtn As String, XML As String, filebytes As Byte(), UserID As String, OrderID As String, price As String, partnerInvoiceNumber As String, orderNumber As String, invoiceFileName As String, invoiceFileExtn As String, lkpdocumenttype As Integer) As Boolean Implements ccLink.ITelteNex.AddDocumentToCloud
        Return MyBase.Channel.AddDocumentToCloud(ccMasterID, ClosingBridgeFileID, ClientID, FileName, DocType, FileExtn, XML, filebytes, UserID, OrderID, price, partnerInvoiceNumber, orderNumber, invoiceFileName, invoiceFileExtn, lkpdocumenttype)
    End Function


    ''' <summary>
    ''' filebytes is a single Byte array carried in the request, so the whole file travels in this
    ''' one call. The Boolean result is the service's answer, not a client-side check of the upload.
    ''' </summary>
    Public Function AddDocumentToCloudAsync(ccMasterID As Long, ClosingBridgeFileID As Long, ClientID As Integer, FileName As String, DocType As String, FileExtn As String, XML As String, filebytes As Byte(), UserID As String, OrderID As String, price As String, partnerInvoiceNumber As String, orderNumber As String, invoiceFileName As String, invoiceFileExtn As String, lkpdocumenttype As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements ccLink.ITelteNex.AddDocumentToCloudAsync
        Return MyBase.Channel.AddDocumentToCloudAsync(ccMasterID, ClosingBridgeFileID, ClientID, FileName, DocType, FileExtn, XML, filebytes, UserID, OrderID, price, partnerInvoiceNumber, orderNumber, invoiceFileName, invoiceFileExtn, lkpdocumenttype)
    End Function

    ''' <summary>
    ''' Looks up a document by its Long DocId plus ClientID and returns a single tblDocument, the
    ''' same type AddDocumentMetaData sends.
    ''' </summary>
    Public Function GetDocumentByDocID(DocId As Long, ClientID As Integer) As tblDocument Implements ccLink.ITelteNex.GetDocumentByDocID
        Return MyBase.Channel.GetDocumentByDocID(DocId, ClientID)
    End Function

    Public Function GetDocumentByDocIDAsync(DocId As Long, ClientID As Integer) As System.Threading.Tasks.Task(Of tblDocument) Implements ccLink.ITelteNex.GetDocumentByDocIDAsync
        Return MyBase.Channel.GetDocumentByDocIDAsync(DocId, ClientID)
    End Function

    ''' <summary>
    ''' Argument order is documentName, ClientID, ccMasterID, with ccMasterID last, unlike most
    ''' calls in this class, which lead with it. Watch this when copying calls from neighbouring
    ''' methods.
    ''' </summary>
    Public Function GetDocumentByDocName(documentName As String, ClientID As Integer, ccMasterID As Long) As tblDocument Implements ccLink.ITelteNex.GetDocumentByDocName
        Return MyBase.Channel.GetDocumentByDocName(documentName, ClientID, ccMasterID)
    End Function

    Public Function GetDocumentByDocNameAsync(documentName As String, ClientID As Integer, ccMasterID As Long) As System.Threading.Tasks.Task(Of tblDocument) Implements ccLink.ITelteNex.GetDocumentByDocNameAsync
        Return MyBase.Channel.GetDocumentByDocNameAsync(documentName, ClientID, ccMasterID)
    End Function


    ''' <summary>
    ''' Keyed by FileNo and ClientNo strings rather than the numeric IDs used elsewhere. The
    ''' CCMASTER object is sent as a serialized copy, and only the service's Boolean comes back.
    ''' </summary>
    Public Function SaveCCMaster(FileNo As String, ClientNo As String, master As CCMASTER) As Boolean Implements ccLink.ITelteNex.SaveCCMaster
        Return MyBase.Channel.SaveCCMaster(FileNo, ClientNo, master)
    End Function

    Public Function SaveCCMasterAsync(FileNo As String, ClientNo As String, master As CCMASTER) As System.Threading.Tasks.Task(Of Boolean) Implements ccLink.ITelteNex.SaveCCMasterAsync
        Return MyBase.Channel.SaveCCMasterAsync(FileNo, ClientNo, master)
    End Function

    ''' <summary>
    ''' Returns the client name as a String straight from the service. An unknown clientID yields
    ''' whatever the service sends.
    ''' </summary>
    Public Function GetClientNameByClientID(clientID As Integer) As String Implements ccLink.ITelteNex.GetClientNameByClientID
        Return MyBase.Channel.GetClientNameByClientID(clientID)
    End Function

    Public Function GetClientNameByClientIDAsync(clientID As Integer) As System.Threading.Tasks.Task(Of String) Implements ccLink.ITelteNex.GetClientNameByClientIDAsync
        Return MyBase.Channel.GetClientNameByClientIDAsync(clientID)
    End Function

    ''' <summary>
    ''' Uses the same string FileNo and ClientNo keys as SaveCCMaster and returns a FILE object.
    ''' </summary>
    Public Function GetFileByFileNoClientNo(FileNo As String, ClientNo As String) As FILE Implements ccLink.ITelteNex.GetFileByFileNoClientNo
        Return MyBase.Channel.GetFileByFileNoClientNo(FileNo, ClientNo)
    End Function

    Public Function GetFileByFileNoClientNoAsync(FileNo As String, ClientNo As String) As System.Threading.Tasks.Task(Of FILE) Implements ccLink.ITelteNex.GetFileByFileNoClientNoAsync
        Return MyBase.Channel.GetFileByFileNoClientNoAsync(FileNo, ClientNo)
    End Function

    ''' <summary>
    ''' Returns the county as a bare String, keyed by ccMasterID and ClientID.
    ''' </summary>
    Public Function GetCountyByCCMasterID(ccMasterID As Long, ClientID As Integer) As String Implements ccLink.ITelteNex.GetCountyByCCMasterID
        Return MyBase.Channel.GetCountyByCCMasterID(ccMasterID, ClientID)
    End Function

    Public Function GetCountyByCCMasterIDAsync(ccMasterID As Long, ClientID As Integer) As System.Threading.Tasks.Task(Of String) Implements ccLink.ITelteNex.GetCountyByCCMasterIDAsync
        Return MyBase.Channel.GetCountyByCCMasterIDAsync(ccMasterID, ClientID)
    End Function

    ''' <summary>
    ''' OrderID, orderNumber and PartnerName are all Strings, with the value being set sitting
    ''' between the two keys. Their order must match the interface exactly.
    ''' </summary>
    Public Function UpdateTitleSearchOrderNumber(OrderID As String, orderNumber As String, PartnerName As String, ClientID As Integer) As Boolean Implements ccLink.ITelteNex.UpdateTitleSearchOrderNumber
        Return MyBase.Channel.UpdateTitleSearchOrderNumber(OrderID, orderNumber, PartnerName, ClientID)
    End Function

    Public Function UpdateTitleSearchOrderNumberAsync(OrderID As String, orderNumber As String, PartnerName As String, ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements ccLink.ITelteNex.UpdateTitleSearchOrderNumberAsync
        Return MyBase.Channel.UpdateTitleSearchOrderNumberAsync(OrderID, orderNumber, PartnerName, ClientID)
    End Function

    ''' <summary>
    ''' Returns every tblTitlePartnerResponse for the file as an array.
    ''' </summary>
    Public Function GetTitlePartnerResponseByCCMasterID(ccMasterID As Long, ClientID As Integer) As tblTitlePartnerResponse() Implements ccLink.ITelteNex.GetTitlePartnerResponseByCCMasterID
        Return MyBase.Channel.GetTitlePartnerResponseByCCMasterID(ccMasterID, ClientID)
    End Function

    Public Function GetTitlePartnerResponseByCCMasterIDAsync(ccMasterID As Long, ClientID As Integer) As System.Threading.Tasks.Task(Of tblTitlePartnerResponse()) Implements ccLink.ITelteNex.GetTitlePartnerResponseByCCMasterIDAsync
        Return MyBase.Channel.GetTitlePartnerResponseByCCMasterIDAsync(ccMasterID, ClientID)
    End Function

    ''' <summary>
    ''' ccMasterID, OrderID and ClientID together narrow the responses, yet the result is still an
    ''' array.
    ''' </summary>
    Public Function getTitlePartnerResponseByOrderID(ccMasterID As Long, OrderID As String, ClientID As Integer) As tblTitlePartnerResponse() Implements ccLink.ITelteNex.getTitlePartnerResponseByOrderID
        Return MyBase.Channel.getTitlePartnerResponseByOrderID(ccMasterID, OrderID, ClientID)
    End Function

    Public Function getTitlePartnerResponseByOrderIDAsync(ccMasterID As Long, OrderID As String, ClientID As Integer) As System.Threading.Tasks.Task(Of tblTitlePartnerResponse()) Implements ccLink.ITelteNex.getTitlePartnerResponseByOrderIDAsync
        Return MyBase.Channel.getTitlePartnerResponseByOrderIDAsync(ccMasterID, OrderID, ClientID)
    End Function

    ''' <summary>
    ''' This lookup takes no ClientID; it filters only by partner and createDate. The order ID
    ''' strings it returns have the type that the order-ID lookups below accept.
    ''' </summary>
    Public Function GetTitlePartnerResponseOrderIDsByDateAndPartner(partner As String, createDate As Date) As String() Implements ccLink.ITelteNex.GetTitlePartnerResponseOrderIDsByDateAndPartner
        Return MyBase.Channel.GetTitlePartnerResponseOrderIDsByDateAndPartner(partner, createDate)
    End Function

    Public Function GetTitlePartnerResponseOrderIDsByDateAndPartnerAsync(partner As String, createDate As Date) As System.Threading.Tasks.Task(Of String()) Implements ccLink.ITelteNex.GetTitlePartnerResponseOrderIDsByDateAndPartnerAsync
        Return MyBase.Channel.GetTitlePartnerResponseOrderIDsByDateAndPartnerAsync(partner, createDate)
    End Function

    ''' <summary>
    ''' ClientID precedes CCMasterID here, the reverse of most methods in this class. includeContent
    ''' is sent as a plain flag, so what each ccLink.TitleSearch carries when it is False is decided
    ''' by the service.
    ''' </summary>
    Public Function getTitleSearchesByCCMasterIDAndPartnerWithContent(ClientID As Integer, CCMasterID As Long, partner As String, includeContent As Boolean) As ccLink.TitleSearch() Implements ccLink.ITelteNex.getTitleSearchesByCCMasterIDAndPartnerWithContent
        Return MyBase.Channel.getTitleSearchesByCCMasterIDAndPartnerWithContent(ClientID, CCMasterID, partner, includeContent)
    End Function

    ''' <summary>
    ''' The awaited result is an array of ccLink.TitleSearch, not tblTitleSearch, so it cannot be
    ''' assigned where the order-ID lookups' results go.
    ''' </summary>
    Public Function getTitleSearchesByCCMasterIDAndPartnerWithContentAsync(ClientID As Integer, CCMasterID As Long, partner As String, includeContent As Boolean) As System.Threading.Tasks.Task(Of ccLink.TitleSearch()) Implements ccLink.ITelteNex.getTitleSearchesByCCMasterIDAndPartnerWithContentAsync
        Return MyBase.Channel.getTitleSearchesByCCMasterIDAndPartnerWithContentAsync(ClientID, CCMasterID, partner, includeContent)
    End Function

    ''' <summary>
    ''' Despite the plural name, this returns one tblTitleSearch. getAllTitleSearchesByOrderID is
    ''' the form that returns every match as an array.
    ''' </summary>
    Public Function GetTitleSearchesByOrderID(orderID As String) As tblTitleSearch Implements ccLink.ITelteNex.GetTitleSearchesByOrderID
        Return MyBase.Channel.GetTitleSearchesByOrderID(orderID)
    End Function

    Public Function GetTitleSearchesByOrderIDAsync(orderID As String) As System.Threading.Tasks.Task(Of tblTitleSearch) Implements ccLink.ITelteNex.GetTitleSearchesByOrderIDAsync
        Return MyBase.Channel.GetTitleSearchesByOrderIDAsync(orderID)
    End Function

    ''' <summary>
    ''' Uses the same single orderID key as GetTitleSearchesByOrderID, but the array result lets
    ''' callers see every search for the order.
    ''' </summary>
    Public Function getAllTitleSearchesByOrderID(orderID As String) As tblTitleSearch() Implements ccLink.ITelteNex.getAllTitleSearchesByOrderID
        Return MyBase.Channel.getAllTitleSearchesByOrderID(orderID)
    End Function

    Public Function getAllTitleSearchesByOrderIDAsync(orderID As String) As System.Threading.Tasks.Task(Of tblTitleSearch()) Implements ccLink.ITelteNex.getAllTitleSearchesByOrderIDAsync
        Return MyBase.Channel.getAllTitleSearchesByOrderIDAsync(orderID)
    End Function

    ''' <summary>
    ''' Adds Partner to the orderID key and, like GetTitleSearchesByOrderID, returns a single
    ''' tblTitleSearch.
    ''' </summary>
    Public Function getTitleSearchesByOrderIDPartner(OrderID As String, Partner As String) As tblTitleSearch Implements ccLink.ITelteNex.getTitleSearchesByOrderIDPartner
        Return MyBase.Channel.getTitleSearchesByOrderIDPartner(OrderID, Partner)
    End Function

    ''' <summary>
    ''' The Task's result is the service's tblTitleSearch as received.
    ''' </summary>
    Public Function getTitleSearchesByOrderIDPartnerAsync(OrderID As String, Partner As String) As System.Threading.Tasks.Task(Of tblTitleSearch) Implements ccLink.ITelteNex.getTitleSearchesByOrderIDPartnerAsync
        Return MyBase.Channel.getTitleSearchesByOrderIDPartnerAsync(OrderID, Partner)
    End Function


End Class
End Namespace
