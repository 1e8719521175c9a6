' Defines the reply types of a SOAP web service, which XmlSerializer reads from XML, and the
' completion arguments that the service's asynchronous calls pass to their event handlers.
' WebMethodResult carries a Message string. OptionItemResult, OptionGroupResult and
' ProductFieldResult each add a typed Data array to it, and OptionGroup in turn holds an array of
' OptionItem. Each CompletedEventArgs class pairs with the delegate declared just above it and
' wraps the raw results array of one call. Reading its Result first rethrows a failure or
' cancellation of that call, and then casts element 0 of the array to the reply type of that
' operation.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.brivatix.demo
    
    ''' <summary>
    ''' The types of this web reference that WebServices names, as the proxy's signatures and
    ''' SytatoConnect use them (see the README). Each
    ''' class carries only the members that this library reads or passes on; the XML reader
    ''' skips any other element the service sends.
    ''' </summary>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(OptionItemResult)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(OptionGroupResult)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ProductFieldResult)),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class WebMethodResult
        
        ''' <summary>
        ''' Backing store for Message. XmlSerializer reads and writes the public Message property,
        ''' so a Message element in a reply reaches this field through the setter.
        ''' </summary>
        Private messageField As String
        
        '''<remarks/>
        Public Property Message() As String
            Get
                ' The field has no initializer, so Message is Nothing until something sets it, for
                ' example when a reply has no Message element.
                Return Me.messageField
            End Get
            Set
                ' Stores the value exactly as given, with no trimming or checks. An empty string
                ' therefore stays distinct from Nothing.
                Me.messageField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class OptionItemResult
        Inherits WebMethodResult
        
        ''' <summary>
        ''' Holds the id and name pairs of this reply. GetOrderProductsForUpdateCompletedEventArgs
        ''' returns this type as its Result. The field stays Nothing until the serializer or a
        ''' caller assigns an array.
        ''' </summary>
        Private dataField() As OptionItem
        
        '''<remarks/>
        Public Property Data() As OptionItem()
            Get
                ' Returns the stored array itself, not a copy. A caller that changes its elements
                ' changes what every later reader of Data sees.
                Return Me.dataField
            End Get
            Set
                ' Replaces the whole array. Nothing is merged with an earlier Data, and assigning
                ' Nothing clears it.
                Me.dataField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' GetCountyProducts' reply: the product groups, each with its products. Data stays Nothing
    ''' when the service answers with a Message only (a refused login).
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class OptionGroupResult
        Inherits WebMethodResult
        
        ''' <summary>
        ''' One OptionGroup per group in the reply, each with its own Items array. GetCountyProducts
        ''' and GetAimCustomerProducts both return this type as their Result.
        ''' </summary>
        Private dataField() As OptionGroup
        
        '''<remarks/>
        Public Property Data() As OptionGroup()
            Get
                ' Returns the same array instance on each call, so callers share it.
                Return Me.dataField
            End Get
            Set
                ' Replaces the whole group list at once.
                Me.dataField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class ProductFieldResult
        Inherits WebMethodResult
        
        ''' <summary>
        ''' Holds the ProductField entries of the reply that GetProductFieldsCompletedEventArgs
        ''' returns as its Result. The field is Nothing until it is assigned.
        ''' </summary>
        Private dataField() As ProductField
        
        '''<remarks/>
        Public Property Data() As ProductField()
            Get
                ' Returns the stored array reference unchanged.
                Return Me.dataField
            End Get
            Set
                ' Replaces the stored array.
                Me.dataField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class OptionGroup
        
        ''' <summary>
        ''' The group's name as the service sends it. It is Nothing if the reply carries no name.
        ''' </summary>
        Private nameField As String
        
        ''' <summary>
        ''' The options in this group. A group sent without items leaves this Nothing rather than an
        ''' empty array, so callers must check for Nothing before they loop over it.
        ''' </summary>
        Private itemsField() As OptionItem
        
        '''<remarks/>
        Public Property Name() As String
            Get
                ' Returns the name exactly as stored.
                Return Me.nameField
            End Get
            Set
                ' Stores the name with no checks.
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Items() As OptionItem()
            Get
                ' Returns the group's own array, so edits to its elements are shared with the
                ' group.
                Return Me.itemsField
            End Get
            Set
                ' Replaces the group's item array as a whole.
                Me.itemsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class OptionItem
        
        ''' <summary>
        ''' The option's number. Integer has no Nothing state, so an Id element missing from a reply
        ''' reads back as 0, the same as a real id of 0.
        ''' </summary>
        Private idField As Integer
        
        ''' <summary>
        ''' The option's text as sent by the service. It is Nothing when the reply has no Name
        ''' element.
        ''' </summary>
        Private nameField As String
        
        '''<remarks/>
        Public Property Id() As Integer
            Get
                ' Returns the stored Integer. It is 0 until a value is set.
                Return Me.idField
            End Get
            Set
                ' Stores the id as given. No range or uniqueness rule is applied here.
                Me.idField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Name() As String
            Get
                ' Returns the name text exactly as stored.
                Return Me.nameField
            End Get
            Set
                ' Stores the name with no trimming.
                Me.nameField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class ProductField
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class OrderUpdateRequest
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class OrderUpdateResponse
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class ZipCodeAddress
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class AimCompanyInfo
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub LoginCustomerCompletedEventHandler(ByVal sender As Object, ByVal e As LoginCustomerCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class LoginCustomerCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The return values of the call, kept by reference as handed in. Result reads only element
        ''' 0 of this array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can build these arguments. The three trailing
        ''' parameters go straight to AsyncCompletedEventArgs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class stores these as Error, Cancelled and UserState. Error and Cancelled
            ' decide whether reading Result throws.
            MyBase.New(exception, cancelled, userState)
            ' Assigns the array itself, without copying it. Later changes to the array by the code
            ' that built these arguments show through Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws TargetInvocationException with Error as its inner exception when the call
                ' failed, or else InvalidOperationException when it was cancelled. This happens
                ' before results is touched, so a failed call can carry a Nothing array without a
                ' NullReferenceException here.
                Me.RaiseExceptionIfNecessary
                ' CType from Object to String follows Visual Basic conversion rules. A Nothing
                ' element gives Nothing, and a boxed number becomes its text instead of failing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetSessionIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetSessionIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetSessionIdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw results of GetSessionId. Only the first element matters to Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built by code in this assembly when the asynchronous GetSessionId call finishes.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Error, Cancelled and UserState come from these three values. UserState lets a
            ' handler match this completion to the call that started it.
            MyBase.New(exception, cancelled, userState)
            ' Kept without copying.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Reading Result after a failed or cancelled call throws instead of returning a
                ' stale or empty session string.
                Me.RaiseExceptionIfNecessary
                ' Element 0 is converted to String. An empty array throws IndexOutOfRangeException
                ' here.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetOrderByFileNumberCompletedEventHandler(ByVal sender As Object, ByVal e As GetOrderByFileNumberCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetOrderByFileNumberCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw results of GetOrderByFileNumber.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Takes the results array, the call's error, its cancel flag and the caller's state
        ''' object.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passes error, cancel flag and state to the base so that the Error, Cancelled and
            ' UserState properties report them.
            MyBase.New(exception, cancelled, userState)
            ' Stores the array reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Guards Result. With an error the handler sees TargetInvocationException, so the
                ' service's own exception is in InnerException.
                Me.RaiseExceptionIfNecessary
                ' Converts the first result to String. Nothing stays Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetOrderByIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetOrderByIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetOrderByIdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw results of GetOrderById.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Only code in this assembly creates this type.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Records the outcome of the call on the base class.
            MyBase.New(exception, cancelled, userState)
            ' The array is held by reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Checks the error first and cancellation second, so a call that both failed and
                ' was cancelled reports the failure.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetProductsCompletedEventHandler(ByVal sender As Object, ByVal e As GetProductsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetProductsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw results of GetProducts, whose reply is a single string.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Receives the finished call's results and outcome.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Lets a handler test Error and Cancelled itself before reading Result.
            MyBase.New(exception, cancelled, userState)
            ' The reference is stored, not a copy.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows the stored failure, or signals the cancellation, before any cast is
                ' tried.
                Me.RaiseExceptionIfNecessary
                ' Converts element 0 to String under Visual Basic rules.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetOrderProductsForUpdateCompletedEventHandler(ByVal sender As Object, ByVal e As GetOrderProductsForUpdateCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetOrderProductsForUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw results of GetOrderProductsForUpdate. Element 0 is expected to be an
        ''' OptionItemResult.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor. Handlers receive it but cannot build one.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Stores the error, cancel flag and user state on the base.
            MyBase.New(exception, cancelled, userState)
            ' Keeps the array as handed in.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As OptionItemResult
            Get
                ' Throws when the call failed or was cancelled, so the cast below runs only for a
                ' completed call.
                Me.RaiseExceptionIfNecessary
                ' Casts to OptionItemResult. Nothing stays Nothing, and any unrelated type throws
                ' InvalidCastException. The caller still has to check Data, since a reply may
                ' carry only Message.
                Return CType(Me.results(0),OptionItemResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetCountyProductsCompletedEventHandler(ByVal sender As Object, ByVal e As GetCountyProductsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetCountyProductsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw results of GetCountyProducts. Element 0 holds an OptionGroupResult.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built once per finished GetCountyProducts call.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passes the outcome to AsyncCompletedEventArgs.
            MyBase.New(exception, cancelled, userState)
            ' Stores the array reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As OptionGroupResult
            Get
                ' A failed call surfaces here as TargetInvocationException, not as an
                ' OptionGroupResult with a Message.
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to OptionGroupResult. Its Data may still be Nothing even when
                ' this succeeds.
                Return CType(Me.results(0),OptionGroupResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetProductFieldsCompletedEventHandler(ByVal sender As Object, ByVal e As GetProductFieldsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetProductFieldsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw results of GetProductFields.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Only this assembly constructs it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Records error, cancellation and state.
            MyBase.New(exception, cancelled, userState)
            ' Kept by reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ProductFieldResult
            Get
                ' Throws before the cast when the call did not complete normally.
                Me.RaiseExceptionIfNecessary
                ' Casts to ProductFieldResult. An element of another type throws
                ' InvalidCastException.
                Return CType(Me.results(0),ProductFieldResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetFullAddressCompletedEventHandler(ByVal sender As Object, ByVal e As GetFullAddressCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetFullAddressCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw results of GetFullAddress, a single string reply.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Takes the results and outcome of the finished call.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Stores the outcome on the base class.
            MyBase.New(exception, cancelled, userState)
            ' Stores the array without copying.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Guards against reading an address from a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' Converts element 0 to String. A missing element throws IndexOutOfRangeException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub LoadOrderCompletedEventHandler(ByVal sender As Object, ByVal e As LoadOrderCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class LoadOrderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw results of LoadOrder.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so the code in this assembly that makes the call also builds this.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passes error, cancel flag and user state to the base.
            MyBase.New(exception, cancelled, userState)
            ' Holds the array by reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws TargetInvocationException or InvalidOperationException before the string
                ' is returned.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 converted to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub AddNewOrderCompletedEventHandler(ByVal sender As Object, ByVal e As AddNewOrderCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class AddNewOrderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw results of AddNewOrder.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Receives the results of the finished AddNewOrder call.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base exposes these values as Error, Cancelled and UserState.
            MyBase.New(exception, cancelled, userState)
            ' Stores the array.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Reading Result after a failure rethrows it, so a handler that ignores Error
                ' still learns that the call failed.
                Me.RaiseExceptionIfNecessary
                ' Converts the first element to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub UpdateOrderCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateOrderCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class UpdateOrderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw results of UpdateOrder.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Constructor used when UpdateOrder finishes.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Records the call's outcome.
            MyBase.New(exception, cancelled, userState)
            ' Array kept without a copy.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Checks the outcome before reading results.
                Me.RaiseExceptionIfNecessary
                ' Element 0 converted to String. Nothing stays Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub RequestOrderUpdateCompletedEventHandler(ByVal sender As Object, ByVal e As RequestOrderUpdateCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class RequestOrderUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw results of RequestOrderUpdate. Element 0 should be an OrderUpdateResponse.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Only code in this assembly builds it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Stores error, cancellation and state.
            MyBase.New(exception, cancelled, userState)
            ' Stores the array reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As OrderUpdateResponse
            Get
                ' Throws for a failed or cancelled call before the cast.
                Me.RaiseExceptionIfNecessary
                ' Casts to OrderUpdateResponse. Nothing passes through, and other types throw
                ' InvalidCastException.
                Return CType(Me.results(0),OrderUpdateResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub UpdateOrderDataBinaryCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateOrderDataBinaryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class UpdateOrderDataBinaryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw results of UpdateOrderDataBinary.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Receives the finished call's values.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passes the outcome to the base.
            MyBase.New(exception, cancelled, userState)
            ' Kept by reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Guards the string result against a failed or cancelled upload.
                Me.RaiseExceptionIfNecessary
                ' Converts element 0 to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub CancelOrderDataBinaryCompletedEventHandler(ByVal sender As Object, ByVal e As CancelOrderDataBinaryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CancelOrderDataBinaryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw results of CancelOrderDataBinary.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor used when that call completes.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Records error, cancel flag and state.
            MyBase.New(exception, cancelled, userState)
            ' Stores the array.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws first if the call failed or was itself cancelled.
                Me.RaiseExceptionIfNecessary
                ' Returns the first result as String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub UpdateOrderDocumentCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateOrderDocumentCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class UpdateOrderDocumentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw results of UpdateOrderDocument.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built when UpdateOrderDocument finishes.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base stores the outcome.
            MyBase.New(exception, cancelled, userState)
            ' Array kept as given.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows a stored failure or reports cancellation.
                Me.RaiseExceptionIfNecessary
                ' Converts element 0 to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub UpdateOrderDocumentUrlCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateOrderDocumentUrlCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class UpdateOrderDocumentUrlCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw results of UpdateOrderDocumentUrl.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Receives the finished call's results and outcome.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passes them to AsyncCompletedEventArgs.
            MyBase.New(exception, cancelled, userState)
            ' Stores the array reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws before any read when the call did not complete.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 converted to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetStatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetStatesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetStatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw results of GetStates. Element 0 is expected to be an OptionItem array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Only this assembly constructs it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Records the outcome.
            MyBase.New(exception, cancelled, userState)
            ' Kept by reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As OptionItem()
            Get
                ' Throws for a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' Casts to OptionItem(). The element must really be an OptionItem array: an Object
                ' array that holds OptionItem values throws InvalidCastException.
                Return CType(Me.results(0),OptionItem())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetCountiesCompletedEventHandler(ByVal sender As Object, ByVal e As GetCountiesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetCountiesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw results of GetCounties.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built when GetCounties completes.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Stores error, cancel flag and state.
            MyBase.New(exception, cancelled, userState)
            ' Array kept without copying.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As OptionItem()
            Get
                ' Guards the cast against a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to OptionItem(). Nothing stays Nothing, so callers check it
                ' before looping.
                Return CType(Me.results(0),OptionItem())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetStreetTypesCompletedEventHandler(ByVal sender As Object, ByVal e As GetStreetTypesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetStreetTypesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw results of GetStreetTypes.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passes the outcome to the base.
            MyBase.New(exception, cancelled, userState)
            ' Stores the array.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As OptionItem()
            Get
                ' Throws first when needed.
                Me.RaiseExceptionIfNecessary
                ' Returns the OptionItem array from element 0, which is the same array instance
                ' each time Result is read.
                Return CType(Me.results(0),OptionItem())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetUnitTypesCompletedEventHandler(ByVal sender As Object, ByVal e As GetUnitTypesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetUnitTypesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw results of GetUnitTypes.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Receives the finished call's values.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Records the outcome.
            MyBase.New(exception, cancelled, userState)
            ' Holds the array reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As OptionItem()
            Get
                ' Throws for a failure or cancellation.
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to OptionItem().
                Return CType(Me.results(0),OptionItem())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetTransactionTypesCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionTypesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionTypesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw results of GetTransactionTypes.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built by code in this assembly.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Stores error, cancel flag and state.
            MyBase.New(exception, cancelled, userState)
            ' Kept as given.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As OptionItem()
            Get
                ' Checks the call's outcome first.
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to OptionItem(). A wrongly typed element throws
                ' InvalidCastException.
                Return CType(Me.results(0),OptionItem())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetLoanTypesCompletedEventHandler(ByVal sender As Object, ByVal e As GetLoanTypesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetLoanTypesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw results of GetLoanTypes.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Constructor for the finished GetLoanTypes call.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passes the outcome to the base.
            MyBase.New(exception, cancelled, userState)
            ' Array stored by reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As OptionItem()
            Get
                ' Throws before reading when the call did not complete.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as an OptionItem array.
                Return CType(Me.results(0),OptionItem())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetPropertyTypesCompletedEventHandler(ByVal sender As Object, ByVal e As GetPropertyTypesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetPropertyTypesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw results of GetPropertyTypes.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Records error, cancellation and state.
            MyBase.New(exception, cancelled, userState)
            ' Stores the array.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As OptionItem()
            Get
                ' Rethrows a failure or reports cancellation.
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to OptionItem().
                Return CType(Me.results(0),OptionItem())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetDocumentTypesCompletedEventHandler(ByVal sender As Object, ByVal e As GetDocumentTypesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetDocumentTypesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw results of GetDocumentTypes.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built when GetDocumentTypes completes.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Stores the outcome on the base.
            MyBase.New(exception, cancelled, userState)
            ' Kept without copying.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As OptionItem()
            Get
                ' Throws first for a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to OptionItem().
                Return CType(Me.results(0),OptionItem())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetZipCodeAddressCompletedEventHandler(ByVal sender As Object, ByVal e As GetZipCodeAddressCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetZipCodeAddressCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw results of GetZipCodeAddress. Element 0 should be a ZipCodeAddress.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Only this assembly creates it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Records the call's outcome.
            MyBase.New(exception, cancelled, userState)
            ' Holds the array reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ZipCodeAddress
            Get
                ' Throws before the cast when the lookup failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                ' Casts to ZipCodeAddress. A Nothing element comes back as Nothing, for example
                ' when no address was returned.
                Return CType(Me.results(0),ZipCodeAddress)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetCourtHousesCompletedEventHandler(ByVal sender As Object, ByVal e As GetCourtHousesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetCourtHousesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw results of GetCourtHouses.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Receives the finished call's values.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passes error, cancel flag and state to the base.
            MyBase.New(exception, cancelled, userState)
            ' Stores the array.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As OptionItem()
            Get
                ' Guards the cast.
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to OptionItem().
                Return CType(Me.results(0),OptionItem())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetAimCompaniesCompletedEventHandler(ByVal sender As Object, ByVal e As GetAimCompaniesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetAimCompaniesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw results of GetAimCompanies. Element 0 should be an AimCompanyInfo array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Records the outcome.
            MyBase.New(exception, cancelled, userState)
            ' Kept by reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As AimCompanyInfo()
            Get
                ' Throws for a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' Casts to AimCompanyInfo(). Any other array type throws InvalidCastException.
                Return CType(Me.results(0),AimCompanyInfo())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub FindAimOrderByFileNumberCompletedEventHandler(ByVal sender As Object, ByVal e As FindAimOrderByFileNumberCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FindAimOrderByFileNumberCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw results of FindAimOrderByFileNumber.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built when that search completes.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Stores error, cancellation and state.
            MyBase.New(exception, cancelled, userState)
            ' Array kept as given.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws first when the search did not complete normally.
                Me.RaiseExceptionIfNecessary
                ' Converts element 0 to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub FindAimOrderByFileNumberForAnyBranchCompletedEventHandler(ByVal sender As Object, ByVal e As FindAimOrderByFileNumberForAnyBranchCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FindAimOrderByFileNumberForAnyBranchCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw results of FindAimOrderByFileNumberForAnyBranch.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Receives the finished call's values.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passes the outcome to the base.
            MyBase.New(exception, cancelled, userState)
            ' Stores the array reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows a failure or reports cancellation.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 converted to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetAimCustomerProductsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAimCustomerProductsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetAimCustomerProductsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw results of GetAimCustomerProducts. This call shares the OptionGroupResult reply
        ''' type with GetCountyProducts.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Records error, cancel flag and state.
            MyBase.New(exception, cancelled, userState)
            ' Kept without copying.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As OptionGroupResult
            Get
                ' Throws before the cast when the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                ' Casts to OptionGroupResult. Data inside it may be Nothing, so both need
                ' checking.
                Return CType(Me.results(0),OptionGroupResult)
            End Get
        End Property
    End Class
End Namespace
