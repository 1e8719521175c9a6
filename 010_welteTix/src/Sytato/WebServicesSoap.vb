' Declares the client-side SOAP contract for the Sytato web service. Each remote operation appears
' twice: once as a blocking function and once as a Task-returning function, and both carry the
' same action, so they describe one operation on the wire. A caller builds the request object for
' an operation and passes it through a proxy or channel that implements this interface. WCF
' serializes that object into the SOAP message and turns the reply into the matching response
' object. The interface keeps no state and imposes no order between operations, so any required
' call sequence is left to callers and the service.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization
Imports System.ServiceModel

Namespace Sytato

    ''' <summary>
    ''' ConfigurationName is the name a client endpoint's contract setting in the application
    ''' configuration must match for WCF to bind that endpoint to this interface. Renaming the
    ''' interface or its namespace does not change this string, and editing the string means editing
    ''' the configuration to match.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="Sytato.WebServicesSoap")>
    Public Interface WebServicesSoap

        ''' <summary>
        ''' Every operation takes exactly one request object and returns exactly one response
        ''' object. The Action string is the SOAP action WCF puts on the outgoing message, so it
        ''' must equal what the service expects, character for character. A ReplyAction of "*" lets
        ''' the client accept the reply whatever action it carries. The blocking form holds the
        ''' calling thread until the reply arrives or the binding's send timeout expires.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/LoginCustomer", ReplyAction:="*")>
        Function LoginCustomer(request As LoginCustomerRequest) As LoginCustomerResponse

        ''' <summary>
        ''' WCF treats a Task-returning method whose name ends in Async as the asynchronous form of
        ''' the operation named without that suffix, so LoginCustomerAsync and LoginCustomer are a
        ''' single operation. WCF refuses to build the contract if the two Action values differ,
        ''' which is why every pair below repeats its string exactly. A fault from the service
        ''' surfaces when the task is awaited, not at the call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/LoginCustomer", ReplyAction:="*")>
        Function LoginCustomerAsync(request As LoginCustomerRequest) As System.Threading.Tasks.Task(Of LoginCustomerResponse)

        ''' <summary>
        ''' GetSessionId and its Async partner follow the same pairing rule. Changing the Action on
        ''' one line of a pair without the other stops the whole contract from loading, not just
        ''' this one operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetSessionId", ReplyAction:="*")>
        Function GetSessionId(request As GetSessionIdRequest) As GetSessionIdResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetSessionId", ReplyAction:="*")>
        Function GetSessionIdAsync(request As GetSessionIdRequest) As System.Threading.Tasks.Task(Of GetSessionIdResponse)

        ''' <summary>
        ''' The three order lookups that follow (by file number, by id, and GetOrder) are separate
        ''' operations. Each has its own action and its own request and response types, so the
        ''' message on the wire is labelled by the action, not by which fields happen to be filled
        ''' in.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetOrderByFileNumber", ReplyAction:="*")>
        Function GetOrderByFileNumber(request As GetOrderByFileNumberRequest) As GetOrderByFileNumberResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetOrderByFileNumber", ReplyAction:="*")>
        Function GetOrderByFileNumberAsync(request As GetOrderByFileNumberRequest) As System.Threading.Tasks.Task(Of GetOrderByFileNumberResponse)

        ''' <summary>
        ''' Stripping the Async suffix gives GetOrderById for both methods of this pair. Renaming
        ''' only one of them, for example to GetOrderByIdTask, would break the pairing and make the
        ''' Task form an operation of its own.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetOrderById", ReplyAction:="*")>
        Function GetOrderById(request As GetOrderByIdRequest) As GetOrderByIdResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetOrderById", ReplyAction:="*")>
        Function GetOrderByIdAsync(request As GetOrderByIdRequest) As System.Threading.Tasks.Task(Of GetOrderByIdResponse)

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetOrder", ReplyAction:="*")>
        Function GetOrder(request As GetOrderRequest) As GetOrderResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetOrder", ReplyAction:="*")>
        Function GetOrderAsync(request As GetOrderRequest) As System.Threading.Tasks.Task(Of GetOrderResponse)

        ''' <summary>
        ''' FindOrders, like every operation here, returns one response object per call. However
        ''' many orders match, they travel inside that single reply rather than as separate
        ''' messages.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/FindOrders", ReplyAction:="*")>
        Function FindOrders(request As FindOrdersRequest) As FindOrdersResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/FindOrders", ReplyAction:="*")>
        Function FindOrdersAsync(request As FindOrdersRequest) As System.Threading.Tasks.Task(Of FindOrdersResponse)

        ''' <summary>
        ''' The contract sets no streaming mode and no size limit for document payloads. How large a
        ''' request or reply may be, and whether it is buffered, is decided by the binding
        ''' configuration, not by this interface.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetOrderDocument", ReplyAction:="*")>
        Function GetOrderDocument(request As GetOrderDocumentRequest) As GetOrderDocumentResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetOrderDocument", ReplyAction:="*")>
        Function GetOrderDocumentAsync(request As GetOrderDocumentRequest) As System.Threading.Tasks.Task(Of GetOrderDocumentResponse)

        ''' <summary>
        ''' Of the four product operations from here on, none shares a request or response type with
        ''' another. A change to one operation's message shape therefore leaves the other three
        ''' untouched.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetProducts", ReplyAction:="*")>
        Function GetProducts(request As GetProductsRequest) As GetProductsResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetProducts", ReplyAction:="*")>
        Function GetProductsAsync(request As GetProductsRequest) As System.Threading.Tasks.Task(Of GetProductsResponse)

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetOrderProductsForUpdate", ReplyAction:="*")>
        Function GetOrderProductsForUpdate(request As GetOrderProductsForUpdateRequest) As GetOrderProductsForUpdateResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetOrderProductsForUpdate", ReplyAction:="*")>
        Function GetOrderProductsForUpdateAsync(request As GetOrderProductsForUpdateRequest) As System.Threading.Tasks.Task(Of GetOrderProductsForUpdateResponse)

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetCountyProducts", ReplyAction:="*")>
        Function GetCountyProducts(request As GetCountyProductsRequest) As GetCountyProductsResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetCountyProducts", ReplyAction:="*")>
        Function GetCountyProductsAsync(request As GetCountyProductsRequest) As System.Threading.Tasks.Task(Of GetCountyProductsResponse)

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetProductFields", ReplyAction:="*")>
        Function GetProductFields(request As GetProductFieldsRequest) As GetProductFieldsResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetProductFields", ReplyAction:="*")>
        Function GetProductFieldsAsync(request As GetProductFieldsRequest) As System.Threading.Tasks.Task(Of GetProductFieldsResponse)

        ''' <summary>
        ''' LoadOrder has its own action, separate from GetOrder and GetOrderById, so the service
        ''' sees it as a distinct request even though all three take an order-related request
        ''' object.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/LoadOrder", ReplyAction:="*")>
        Function LoadOrder(request As LoadOrderRequest) As LoadOrderResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/LoadOrder", ReplyAction:="*")>
        Function LoadOrderAsync(request As LoadOrderRequest) As System.Threading.Tasks.Task(Of LoadOrderResponse)

        ''' <summary>
        ''' No operation sets IsOneWay, so it stays at its default of False. AddNewOrder and the
        ''' other operations that send data therefore wait for a response message and can report a
        ''' fault, rather than returning as soon as the request is sent.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/AddNewOrder", ReplyAction:="*")>
        Function AddNewOrder(request As AddNewOrderRequest) As AddNewOrderResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/AddNewOrder", ReplyAction:="*")>
        Function AddNewOrderAsync(request As AddNewOrderRequest) As System.Threading.Tasks.Task(Of AddNewOrderResponse)

        ''' <summary>
        ''' UpdateOrder and RequestOrderUpdate below use similar words but different actions.
        ''' Calling one never reaches the other.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UpdateOrder", ReplyAction:="*")>
        Function UpdateOrder(request As UpdateOrderRequest) As UpdateOrderResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UpdateOrder", ReplyAction:="*")>
        Function UpdateOrderAsync(request As UpdateOrderRequest) As System.Threading.Tasks.Task(Of UpdateOrderResponse)

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/RequestOrderUpdate", ReplyAction:="*")>
        Function RequestOrderUpdate(request As RequestOrderUpdateRequest) As RequestOrderUpdateResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/RequestOrderUpdate", ReplyAction:="*")>
        Function RequestOrderUpdateAsync(request As RequestOrderUpdateRequest) As System.Threading.Tasks.Task(Of RequestOrderUpdateResponse)

        ''' <summary>
        ''' UpdateOrderDataBinary and CancelOrderDataBinary form another pair of distinct
        ''' operations. Each must keep its Action identical to the one on its Async partner on the
        ''' lines that follow.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UpdateOrderDataBinary", ReplyAction:="*")>
        Function UpdateOrderDataBinary(request As UpdateOrderDataBinaryRequest) As UpdateOrderDataBinaryResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UpdateOrderDataBinary", ReplyAction:="*")>
        Function UpdateOrderDataBinaryAsync(request As UpdateOrderDataBinaryRequest) As System.Threading.Tasks.Task(Of UpdateOrderDataBinaryResponse)

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CancelOrderDataBinary", ReplyAction:="*")>
        Function CancelOrderDataBinary(request As CancelOrderDataBinaryRequest) As CancelOrderDataBinaryResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CancelOrderDataBinary", ReplyAction:="*")>
        Function CancelOrderDataBinaryAsync(request As CancelOrderDataBinaryRequest) As System.Threading.Tasks.Task(Of CancelOrderDataBinaryResponse)

        ''' <summary>
        ''' UpdateOrderDocumentUrl's name begins with UpdateOrderDocument, but operations are told
        ''' apart by the full action string, not by a name prefix, so the two never collide. Only
        ''' the trailing Async is stripped when WCF names an operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UpdateOrderDocument", ReplyAction:="*")>
        Function UpdateOrderDocument(request As UpdateOrderDocumentRequest) As UpdateOrderDocumentResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UpdateOrderDocument", ReplyAction:="*")>
        Function UpdateOrderDocumentAsync(request As UpdateOrderDocumentRequest) As System.Threading.Tasks.Task(Of UpdateOrderDocumentResponse)

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UpdateOrderDocumentUrl", ReplyAction:="*")>
        Function UpdateOrderDocumentUrl(request As UpdateOrderDocumentUrlRequest) As UpdateOrderDocumentUrlResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UpdateOrderDocumentUrl", ReplyAction:="*")>
        Function UpdateOrderDocumentUrlAsync(request As UpdateOrderDocumentUrlRequest) As System.Threading.Tasks.Task(Of UpdateOrderDocumentUrlResponse)

        ''' <summary>
        ''' The eight lookup operations from GetStates through GetDocumentTypes work like every
        ''' other operation here: a request object goes out and a response comes back. The contract
        ''' adds no caching, so each call is a full round trip to the service.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetStates", ReplyAction:="*")>
        Function GetStates(request As GetStatesRequest) As GetStatesResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetStates", ReplyAction:="*")>
        Function GetStatesAsync(request As GetStatesRequest) As System.Threading.Tasks.Task(Of GetStatesResponse)

        ''' <summary>
        ''' GetCountiesAsync shares this action. A caller may use either form on the same proxy, and
        ''' the choice changes only whether the thread blocks, not what is sent.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetCounties", ReplyAction:="*")>
        Function GetCounties(request As GetCountiesRequest) As GetCountiesResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetCounties", ReplyAction:="*")>
        Function GetCountiesAsync(request As GetCountiesRequest) As System.Threading.Tasks.Task(Of GetCountiesResponse)

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetStreetTypes", ReplyAction:="*")>
        Function GetStreetTypes(request As GetStreetTypesRequest) As GetStreetTypesResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetStreetTypes", ReplyAction:="*")>
        Function GetStreetTypesAsync(request As GetStreetTypesRequest) As System.Threading.Tasks.Task(Of GetStreetTypesResponse)

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetUnitTypes", ReplyAction:="*")>
        Function GetUnitTypes(request As GetUnitTypesRequest) As GetUnitTypesResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetUnitTypes", ReplyAction:="*")>
        Function GetUnitTypesAsync(request As GetUnitTypesRequest) As System.Threading.Tasks.Task(Of GetUnitTypesResponse)

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetTransactionTypes", ReplyAction:="*")>
        Function GetTransactionTypes(request As GetTransactionTypesRequest) As GetTransactionTypesResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetTransactionTypes", ReplyAction:="*")>
        Function GetTransactionTypesAsync(request As GetTransactionTypesRequest) As System.Threading.Tasks.Task(Of GetTransactionTypesResponse)

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetLoanTypes", ReplyAction:="*")>
        Function GetLoanTypes(request As GetLoanTypesRequest) As GetLoanTypesResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetLoanTypes", ReplyAction:="*")>
        Function GetLoanTypesAsync(request As GetLoanTypesRequest) As System.Threading.Tasks.Task(Of GetLoanTypesResponse)

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetPropertyTypes", ReplyAction:="*")>
        Function GetPropertyTypes(request As GetPropertyTypesRequest) As GetPropertyTypesResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetPropertyTypes", ReplyAction:="*")>
        Function GetPropertyTypesAsync(request As GetPropertyTypesRequest) As System.Threading.Tasks.Task(Of GetPropertyTypesResponse)

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetDocumentTypes", ReplyAction:="*")>
        Function GetDocumentTypes(request As GetDocumentTypesRequest) As GetDocumentTypesResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetDocumentTypes", ReplyAction:="*")>
        Function GetDocumentTypesAsync(request As GetDocumentTypesRequest) As System.Threading.Tasks.Task(Of GetDocumentTypesResponse)

        ''' <summary>
        ''' GetZipCodeAddress follows the same one-request, one-response shape as the lookups above.
        ''' Its action is unique within the contract, so it is dispatched independently of them.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetZipCodeAddress", ReplyAction:="*")>
        Function GetZipCodeAddress(request As GetZipCodeAddressRequest) As GetZipCodeAddressResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetZipCodeAddress", ReplyAction:="*")>
        Function GetZipCodeAddressAsync(request As GetZipCodeAddressRequest) As System.Threading.Tasks.Task(Of GetZipCodeAddressResponse)

        ''' <summary>
        ''' GetCourtHouses and its Async form make up one operation. Like every pair, the two must
        ''' stay in step if either signature or action is edited.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetCourtHouses", ReplyAction:="*")>
        Function GetCourtHouses(request As GetCourtHousesRequest) As GetCourtHousesResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetCourtHouses", ReplyAction:="*")>
        Function GetCourtHousesAsync(request As GetCourtHousesRequest) As System.Threading.Tasks.Task(Of GetCourtHousesResponse)

        ''' <summary>
        ''' The Aim operations from here to the end keep the same pattern. Each has a distinct
        ''' action, its own request and response types, and a blocking and a Task-returning method
        ''' sharing that action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetAimCompanies", ReplyAction:="*")>
        Function GetAimCompanies(request As GetAimCompaniesRequest) As GetAimCompaniesResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetAimCompanies", ReplyAction:="*")>
        Function GetAimCompaniesAsync(request As GetAimCompaniesRequest) As System.Threading.Tasks.Task(Of GetAimCompaniesResponse)

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/FindAimOrderByFileNumber", ReplyAction:="*")>
        Function FindAimOrderByFileNumber(request As FindAimOrderByFileNumberRequest) As FindAimOrderByFileNumberResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/FindAimOrderByFileNumber", ReplyAction:="*")>
        Function FindAimOrderByFileNumberAsync(request As FindAimOrderByFileNumberRequest) As System.Threading.Tasks.Task(Of FindAimOrderByFileNumberResponse)

        ''' <summary>
        ''' FindAimOrderByFileNumberForAnyBranch is a separate operation from
        ''' FindAimOrderByFileNumber above, even though one name contains the other. Their action
        ''' strings differ, so WCF keeps them apart both when building the contract and on the wire.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/FindAimOrderByFileNumberForAnyBranch", ReplyAction:="*")>
        Function FindAimOrderByFileNumberForAnyBranch(request As FindAimOrderByFileNumberForAnyBranchRequest) As FindAimOrderByFileNumberForAnyBranchResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/FindAimOrderByFileNumberForAnyBranch", ReplyAction:="*")>
        Function FindAimOrderByFileNumberForAnyBranchAsync(request As FindAimOrderByFileNumberForAnyBranchRequest) As System.Threading.Tasks.Task(Of FindAimOrderByFileNumberForAnyBranchResponse)

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetAimCustomerProducts", ReplyAction:="*")>
        Function GetAimCustomerProducts(request As GetAimCustomerProductsRequest) As GetAimCustomerProductsResponse

        ''' <summary>
        ''' The last Task-returning method follows the same rule as the rest. Its name minus Async,
        ''' GetAimCustomerProducts, must match its blocking partner, and its action must be
        ''' identical.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetAimCustomerProducts", ReplyAction:="*")>
        Function GetAimCustomerProductsAsync(request As GetAimCustomerProductsRequest) As System.Threading.Tasks.Task(Of GetAimCustomerProductsResponse)

    End Interface

End Namespace
