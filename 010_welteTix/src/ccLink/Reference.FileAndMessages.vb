' Defines the data and message types used to exchange file records with a remote WCF service. FILE
' and tblTitlePartnerResponse are data contracts. Each keeps its values in private fields and
' exposes them through properties that raise PropertyChanged only when the stored value or
' reference changes. Each also keeps unrecognised incoming elements in ExtensionData, so they
' survive a round trip. The other classes are wrapped message contracts in request/response pairs,
' where each public field becomes one body element written in its Order. A request is filled and
' sent, and the matching response carries the values back.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization

Namespace ccLink
    
    ''' <summary>
    ''' Groups one file's sections into a single object graph: single sections as object references
    ''' and repeated sections as arrays, each Nothing until set or received. The serializer uses the
    ''' Name and Namespace in the attribute, not the class name, so renaming the class leaves the
    ''' wire name alone while editing either attribute value changes what the serializer expects.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="FILE", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Public Class FILE
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds received elements that match no data member so they are written back out on
        ''' re-serialization; NonSerialized keeps it out of streams written by formatters that
        ''' honour the Serializable attribute.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets the Serializable formatters read a stream that lacks this field
        ''' without failing, leaving it Nothing; each field below carries the same attribute for the
        ''' same reason.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSInfoField() As BSINFO
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCMasterField As CCMASTER
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CritItemsField() As CRITITEM
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DiscItemsField() As DISCITEM
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DiscPayoffField As DISCPAYOFF
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DiscValuesField() As DISCVALUE
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DisclosureField As DISCLOSURE
        
        ''' <summary>
        ''' Named PropertyField because the public property and its type are both called Property,
        ''' which must be bracketed in VB.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PropertyField As [PROPERTY]
        
        ''' <summary>
        ''' The serializer reads and writes this directly through IExtensibleDataObject. Unlike the
        ''' data properties, its setter raises no PropertyChanged, and Browsable(False) hides it
        ''' from property grids.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns the stored array itself rather than a copy, so changing an element in place
        ''' raises no PropertyChanged; only assigning a different array does.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSInfo() As BSINFO()
            Get
                Return Me.BSInfoField
            End Get
            Set
                ' Compares references: assigning the same array again, or Nothing over Nothing,
                ' raises nothing, while a different array with identical contents still counts as
                ' a change.
                If (Object.ReferenceEquals(Me.BSInfoField, value) <> true) Then
                    Me.BSInfoField = value
                    ' Raised after the field is updated so handlers that read BSInfo see the new
                    ' array.
                    Me.RaisePropertyChanged("BSInfo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CCMaster() As CCMASTER
            Get
                Return Me.CCMasterField
            End Get
            Set
                ' Same reference rule as BSInfo: a different CCMASTER instance holding equal
                ' values still raises CCMaster.
                If (Object.ReferenceEquals(Me.CCMasterField, value) <> true) Then
                    Me.CCMasterField = value
                    Me.RaisePropertyChanged("CCMaster")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CritItems() As CRITITEM()
            Get
                Return Me.CritItemsField
            End Get
            Set
                ' Every reference-typed setter in this class follows this pattern; a new setter
                ' must raise the event with its exact property name.
                If (Object.ReferenceEquals(Me.CritItemsField, value) <> true) Then
                    Me.CritItemsField = value
                    Me.RaisePropertyChanged("CritItems")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DiscItems() As DISCITEM()
            Get
                Return Me.DiscItemsField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DiscItemsField, value) <> true) Then
                    Me.DiscItemsField = value
                    Me.RaisePropertyChanged("DiscItems")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DiscPayoff() As DISCPAYOFF
            Get
                Return Me.DiscPayoffField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DiscPayoffField, value) <> true) Then
                    Me.DiscPayoffField = value
                    Me.RaisePropertyChanged("DiscPayoff")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DiscValues() As DISCVALUE()
            Get
                Return Me.DiscValuesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DiscValuesField, value) <> true) Then
                    Me.DiscValuesField = value
                    Me.RaisePropertyChanged("DiscValues")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Disclosure() As DISCLOSURE
            Get
                Return Me.DisclosureField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DisclosureField, value) <> true) Then
                    Me.DisclosureField = value
                    Me.RaisePropertyChanged("Disclosure")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Bracketed because Property is a VB keyword; DataMember uses the name without brackets,
        ''' so the element is serialized as Property.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property [Property]() As [PROPERTY]
            Get
                Return Me.PropertyField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PropertyField, value) <> true) Then
                    Me.PropertyField = value
                    ' The event argument must match the property name exactly, or listeners bound
                    ' to Property never see the change.
                    Me.RaisePropertyChanged("Property")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Backs INotifyPropertyChanged; handlers run synchronously on whichever thread calls a
        ''' setter.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Shared by every setter in this class; Protected so a derived class can raise the event
        ''' for its own properties.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so an unbound instance can be
            ' set freely.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<summary>
    '''Container for the parameters to the GetFileNobyCCMasterID operation.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetFileNobyCCMasterID", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class GetFileNobyCCMasterIDRequest
        
        '''<summary>
        '''Optional. The ccmasterID request parameter.
        '''</summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public ccmasterID As Long
        
        '''<summary>
        '''Optional. The ClientID request parameter.
        '''</summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public ClientID As Integer
        
        '''<summary>
        '''Optional. The FileNo request parameter.
        '''</summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=2)>  _
        Public FileNo As String
        
        '''<summary>
        '''Optional. The ClientNo request parameter.
        '''</summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=3)>  _
        Public ClientNo As String
        
        '''<summary>
        '''Initializes a new instance of the <see cref="GetFileNobyCCMasterIDRequest"/> class.
        '''</summary>
        Public Sub New()
            ' Leaves ccmasterID and ClientID at 0 and both strings Nothing; fields can then be
            ' assigned one by one before sending.
            MyBase.New
        End Sub
        
        '''<summary>
        '''Initializes a new instance of the <see cref="GetFileNobyCCMasterIDRequest"/> class.
        '''</summary>
        Public Sub New(ByVal ccmasterID As Long, ByVal ClientID As Integer, ByVal FileNo As String, ByVal ClientNo As String)
            MyBase.New
            ' Parameter names equal the field names (VB ignores case), so each assignment needs Me
            ' to reach the field rather than the parameter.
            Me.ccmasterID = ccmasterID
            Me.ClientID = ClientID
            ' FileNo and ClientNo are also fields of GetFileNobyCCMasterIDResponse, so the
            ' operation carries these two values in both directions.
            Me.FileNo = FileNo
            Me.ClientNo = ClientNo
        End Sub
    End Class
    
    '''<summary>
    '''Container for the parameters to the GetFileNobyCCMasterID operation.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetFileNobyCCMasterIDResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class GetFileNobyCCMasterIDResponse
        
        '''<summary>
        '''Optional. The FileNo response parameter.
        '''</summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public FileNo As String
        
        '''<summary>
        '''Optional. The ClientNo response parameter.
        '''</summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public ClientNo As String
        
        '''<summary>
        '''Initializes a new instance of the <see cref="GetFileNobyCCMasterIDResponse"/> class.
        '''</summary>
        Public Sub New()
            ' FileNo and ClientNo stay Nothing until filled from the reply body.
            MyBase.New
        End Sub
        
        '''<summary>
        '''Initializes a new instance of the <see cref="GetFileNobyCCMasterIDResponse"/> class.
        '''</summary>
        Public Sub New(ByVal FileNo As String, ByVal ClientNo As String)
            MyBase.New
            ' Element Order puts FileNo at 0 and ClientNo at 1 here, while the request places
            ' ClientID and ccmasterID ahead of them.
            Me.FileNo = FileNo
            Me.ClientNo = ClientNo
        End Sub
    End Class
    
    '''<summary>
    '''Container for the parameters to the GetCCMasterIdByClientNoAndFileNo operation.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetCCMasterIdByClientNoAndFileNo", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class GetCCMasterIdByClientNoAndFileNoRequest
        
        '''<summary>
        '''Optional. The ClientNo request parameter.
        '''</summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public ClientNo As String
        
        '''<summary>
        '''Optional. The FileNo request parameter.
        '''</summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public FileNo As String
        
        '''<summary>
        '''Optional. The ClientId request parameter.
        '''</summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=2)>  _
        Public ClientId As Integer
        
        '''<summary>
        '''Initializes a new instance of the <see cref="GetCCMasterIdByClientNoAndFileNoRequest"/> class.
        '''</summary>
        Public Sub New()
            ' ClientId defaults to 0 and both strings to Nothing with this constructor.
            MyBase.New
        End Sub
        
        '''<summary>
        '''Initializes a new instance of the <see cref="GetCCMasterIdByClientNoAndFileNoRequest"/> class.
        '''</summary>
        Public Sub New(ByVal ClientNo As String, ByVal FileNo As String, ByVal ClientId As Integer)
            MyBase.New
            ' Argument order follows element Order: ClientNo 0, FileNo 1, ClientId 2.
            ' GetFileNobyCCMasterIDRequest puts FileNo before ClientNo, so check the order when
            ' passing the two strings positionally, because a swap still compiles.
            Me.ClientNo = ClientNo
            Me.FileNo = FileNo
            ' ClientId also appears in the response, so this value travels both ways.
            Me.ClientId = ClientId
        End Sub
    End Class
    
    '''<summary>
    '''Container for the parameters to the GetCCMasterIdByClientNoAndFileNo operation.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetCCMasterIdByClientNoAndFileNoResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class GetCCMasterIdByClientNoAndFileNoResponse
        
        '''<summary>
        '''Optional. The GetCCMasterIdByClientNoAndFileNoResult response parameter.
        '''</summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public GetCCMasterIdByClientNoAndFileNoResult As Long
        
        '''<summary>
        '''Optional. The ClientId response parameter.
        '''</summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public ClientId As Integer
        
        '''<summary>
        '''Initializes a new instance of the <see cref="GetCCMasterIdByClientNoAndFileNoResponse"/> class.
        '''</summary>
        Public Sub New()
            ' Both fields start at 0; an unset result therefore reads as ID 0.
            MyBase.New
        End Sub
        
        '''<summary>
        '''Initializes a new instance of the <see cref="GetCCMasterIdByClientNoAndFileNoResponse"/> class.
        '''</summary>
        Public Sub New(ByVal GetCCMasterIdByClientNoAndFileNoResult As Long, ByVal ClientId As Integer)
            MyBase.New
            ' The result is a Long, the same type as the ccmasterID and CCMasterID fields of the
            ' other requests, so it can be passed into them without conversion.
            Me.GetCCMasterIdByClientNoAndFileNoResult = GetCCMasterIdByClientNoAndFileNoResult
            Me.ClientId = ClientId
        End Sub
    End Class
    
    '''<summary>
    '''Container for the parameters to the  UpdateCriticalItemsByCCMasterIDwithOrderID operation.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:=" UpdateCriticalItemsByCCMasterIDwithOrderID", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class UpdateCriticalItemsByCCMasterIDwithOrderIDRequest
        
        '''<summary>
        '''Optional. The ClientID request parameter.
        '''</summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public ClientID As Integer
        
        '''<summary>
        '''Optional. The CCMasterID request parameter.
        '''</summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public CCMasterID As Long
        
        '''<summary>
        '''Optional. The UpdatedInCC request parameter.
        '''</summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=2)>  _
        Public UpdatedInCC As Boolean
        
        '''<summary>
        '''Optional. The critItemsID request parameter.
        '''</summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=3)>  _
        Public critItemsID As Long
        
        '''<summary>
        '''Initializes a new instance of the <see cref="UpdateCriticalItemsByCCMasterIDwithOrderIDRequest"/> class.
        '''</summary>
        Public Sub New()
            ' All four fields start at their defaults: 0 for the IDs and False for UpdatedInCC.
            MyBase.New
        End Sub
        
        '''<summary>
        '''Initializes a new instance of the <see cref="UpdateCriticalItemsByCCMasterIDwithOrderIDRequest"/> class.
        '''</summary>
        Public Sub New(ByVal ClientID As Integer, ByVal CCMasterID As Long, ByVal UpdatedInCC As Boolean, ByVal critItemsID As Long)
            MyBase.New
            ' CCMasterID and critItemsID are both Long and sit next to each other in the argument
            ' list, so swapping them positionally compiles without error.
            Me.ClientID = ClientID
            Me.CCMasterID = CCMasterID
            ' UpdatedInCC is a plain Boolean, so it is always sent, as False when not set.
            Me.UpdatedInCC = UpdatedInCC
            Me.critItemsID = critItemsID
        End Sub
    End Class
    
    '''<summary>
    '''Container for the parameters to the  UpdateCriticalItemsByCCMasterIDwithOrderID operation.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:=" UpdateCriticalItemsByCCMasterIDwithOrderIDResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class UpdateCriticalItemsByCCMasterIDwithOrderIDResponse
        
        '''<summary>
        '''Optional. The  UpdateCriticalItemsByCCMasterIDwithOrderIDResult response parameter.
        '''</summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="_x0020_UpdateCriticalItemsByCCMasterIDwithOrderIDResult", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public UpdateCriticalItemsByCCMasterIDwithOrderIDResult As Boolean
        
        '''<summary>
        '''Initializes a new instance of the <see cref="UpdateCriticalItemsByCCMasterIDwithOrderIDResponse"/> class.
        '''</summary>
        Public Sub New()
            ' The result defaults to False, so an unset result reads the same as a returned False.
            MyBase.New
        End Sub
        
        '''<summary>
        '''Initializes a new instance of the <see cref="UpdateCriticalItemsByCCMasterIDwithOrderIDResponse"/> class.
        '''</summary>
        Public Sub New(ByVal UpdateCriticalItemsByCCMasterIDwithOrderIDResult As Boolean)
            MyBase.New
            ' The element name begins with _x0020_, the XML encoding of a space, matching the
            ' leading space in the wrapper name; the field itself has no space because VB
            ' identifiers cannot contain one.
            Me.UpdateCriticalItemsByCCMasterIDwithOrderIDResult = UpdateCriticalItemsByCCMasterIDwithOrderIDResult
        End Sub
    End Class
    
    '''<summary>
    '''Container for the parameters to the  UpdateRequiredItemForClientID operation.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:=" UpdateRequiredItemForClientID", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class UpdateRequiredItemForClientIDRequest
        
        '''<summary>
        '''Optional. The ClientID request parameter.
        '''</summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public ClientID As Integer
        
        '''<summary>
        '''Optional. The payOffReqdId request parameter.
        '''</summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public payOffReqdId As Integer
        
        '''<summary>
        '''Optional. The payOffReqdDays request parameter.
        '''</summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=2)>  _
        Public payOffReqdDays As String
        
        '''<summary>
        '''Initializes a new instance of the <see cref="UpdateRequiredItemForClientIDRequest"/> class.
        '''</summary>
        Public Sub New()
            ' ClientID and payOffReqdId start at 0 and payOffReqdDays at Nothing.
            MyBase.New
        End Sub
        
        '''<summary>
        '''Initializes a new instance of the <see cref="UpdateRequiredItemForClientIDRequest"/> class.
        '''</summary>
        Public Sub New(ByVal ClientID As Integer, ByVal payOffReqdId As Integer, ByVal payOffReqdDays As String)
            MyBase.New
            Me.ClientID = ClientID
            ' payOffReqdId is an Integer while payOffReqdDays is a String, so the days value is
            ' sent as text exactly as given.
            Me.payOffReqdId = payOffReqdId
            Me.payOffReqdDays = payOffReqdDays
        End Sub
    End Class
    
    '''<summary>
    '''Container for the parameters to the  UpdateRequiredItemForClientID operation.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:=" UpdateRequiredItemForClientIDResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class UpdateRequiredItemForClientIDResponse
        
        '''<summary>
        '''Optional. The  UpdateRequiredItemForClientIDResult response parameter.
        '''</summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="_x0020_UpdateRequiredItemForClientIDResult", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public UpdateRequiredItemForClientIDResult As Boolean
        
        '''<summary>
        '''Initializes a new instance of the <see cref="UpdateRequiredItemForClientIDResponse"/> class.
        '''</summary>
        Public Sub New()
            ' The result stays False until read from the reply body.
            MyBase.New
        End Sub
        
        '''<summary>
        '''Initializes a new instance of the <see cref="UpdateRequiredItemForClientIDResponse"/> class.
        '''</summary>
        Public Sub New(ByVal UpdateRequiredItemForClientIDResult As Boolean)
            MyBase.New
            ' Same encoded-space rule as the critical-items response: the element name and the
            ' wrapper name each carry the leading space.
            Me.UpdateRequiredItemForClientIDResult = UpdateRequiredItemForClientIDResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Data contract for one record with identifiers, partner and order text, TitleAgentXML text, a
    ''' creation time and an active flag. Value-typed members start at 0, False or the minimum Date
    ''' until set or received. String members start as Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="tblTitlePartnerResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Public Class tblTitlePartnerResponse
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Same role as in FILE: keeps unmatched incoming elements for the next serialization and
        ''' stays out of Serializable formatter streams.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' On value-typed fields, OptionalField means a stream lacking the field leaves it at its
        ''' default (False, 0 or the minimum Date) instead of failing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActiveField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCMasterIdField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientIdField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreatedDateTimeField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OrderIdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PartnerField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TitleAgentXMLField As String
        
        ''' <summary>
        ''' Kept separate from CCMasterId and ClientId; its lowercase property name is also the
        ''' serialized element name.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private idField As Long
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Active() As Boolean
            Get
                Return Me.ActiveField
            End Get
            Set
                ' Value-typed properties compare with Equals, so assigning the current value again
                ' raises nothing; the string properties below compare references instead.
                If (Me.ActiveField.Equals(value) <> true) Then
                    Me.ActiveField = value
                    Me.RaisePropertyChanged("Active")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CCMasterId() As Long
            Get
                Return Me.CCMasterIdField
            End Get
            Set
                If (Me.CCMasterIdField.Equals(value) <> true) Then
                    Me.CCMasterIdField = value
                    Me.RaisePropertyChanged("CCMasterId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClientId() As Integer
            Get
                Return Me.ClientIdField
            End Get
            Set
                If (Me.ClientIdField.Equals(value) <> true) Then
                    Me.ClientIdField = value
                    Me.RaisePropertyChanged("ClientId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CreatedDateTime() As Date
            Get
                Return Me.CreatedDateTimeField
            End Get
            Set
                ' Date.Equals compares ticks only, so assigning an equal date with a different
                ' Kind raises no event and keeps the stored Kind.
                If (Me.CreatedDateTimeField.Equals(value) <> true) Then
                    Me.CreatedDateTimeField = value
                    Me.RaisePropertyChanged("CreatedDateTime")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OrderId() As String
            Get
                Return Me.OrderIdField
            End Get
            Set
                ' Strings compare by reference: a separate string with the same text still raises
                ' OrderId, while assigning the very same instance does not.
                If (Object.ReferenceEquals(Me.OrderIdField, value) <> true) Then
                    Me.OrderIdField = value
                    Me.RaisePropertyChanged("OrderId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Partner() As String
            Get
                Return Me.PartnerField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PartnerField, value) <> true) Then
                    Me.PartnerField = value
                    Me.RaisePropertyChanged("Partner")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TitleAgentXML() As String
            Get
                Return Me.TitleAgentXMLField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TitleAgentXMLField, value) <> true) Then
                    ' Same reference rule as OrderId; a large text reassigned with identical
                    ' content still notifies listeners.
                    Me.TitleAgentXMLField = value
                    Me.RaisePropertyChanged("TitleAgentXML")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property id() As Long
            Get
                Return Me.idField
            End Get
            Set
                ' Equal Long values raise nothing; for example, setting id to 5 twice raises the
                ' event only the first time.
                If (Me.idField.Equals(value) <> true) Then
                    Me.idField = value
                    Me.RaisePropertyChanged("id")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same pattern as FILE; each class declares its own event and raiser because neither
        ''' derives from the other.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Raised after the field changes, so handlers read the new value; with no handlers
            ' attached, nothing happens.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
