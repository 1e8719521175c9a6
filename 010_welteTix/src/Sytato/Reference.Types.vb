' Defines the data contracts that the service client's replies are deserialized into with the
' DataContractSerializer. Each contract's name matches its class name. Every class keeps XML it
' does not recognize in ExtensionData through IExtensibleDataObject, so writing an object back out
' keeps those elements. Typed setters raise PropertyChanged so bound controls refresh. The two
' Result subclasses reuse the base's Message property and its protected RaisePropertyChanged. The
' KnownType list on the base lets a reply declared as WebMethodResult arrive as one of those
' subclasses instead.
Option Strict On
Option Explicit On

Namespace Sytato
    
    ''' <summary>
    ''' The data contracts that WebServicesSoapClient names, in the form of Reference.vb beside them.
    ''' WebMethodResult is the base of every *Result reply: the
    ''' service's Message (a refused login reads "You supplied an invalid user login") beside the Data
    ''' that its subclasses carry. The other replies carry only what the callers read; members the
    ''' service sends beyond those are kept in ExtensionData.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="WebMethodResult", [Namespace]:="http://tempuri.org/"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(WebMethodResultOfArrayOfOptionItem)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(OptionGroupResult)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(ProductFieldResult))>  _
    Public Class WebMethodResult
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps the extension data out of binary serialization only. The
        ''' DataContractSerializer still reads and writes it through the ExtensionData property
        ''' below, so an instance copied through a binary formatter loses any unrecognized elements.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Browsable(False) hides this property from property grids and designers; it is not part
        ''' of the reply's visible content.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' The serializer assigns this during deserialization and reads it back when
                ' serializing, so replacing or clearing it drops the preserved elements on the
                ' next write.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' OptionalField lets binary deserialization of a payload without this field succeed,
        ''' leaving Message as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessageField As String
        
        ''' <summary>
        ''' EmitDefaultValue:=False omits the element entirely when Message is Nothing, instead of
        ''' writing a nil element; a reply without Message deserializes to Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Message() As String
            Get
                Return Me.MessageField
            End Get
            Set
                ' ReferenceEquals compares instances, not text. Setting Nothing over Nothing, or
                ' the same string object again, returns without an event. A different string
                ' object with equal text, such as a second deserialized copy of the same message,
                ' is still stored and raises PropertyChanged.
                If (Object.ReferenceEquals(Me.MessageField, value)) Then
                    Return
                End If
                Me.MessageField = value
                ' The field is set before the event so that handlers reading Message see the new
                ' value.
                Me.RaisePropertyChanged("Message")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' This is Protected so the Data setters in OptionGroupResult and ProductFieldResult can
        ''' raise through the base's event, which a derived class cannot raise directly. With no
        ''' handler attached, RaiseEvent does nothing.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' This reply carries an array of OptionGroup in Data alongside the inherited Message. The
    ''' base's KnownType entry lets it be read where a WebMethodResult is declared.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="OptionGroupResult", [Namespace]:="http://tempuri.org/")>  _
    Public Class OptionGroupResult
        Inherits WebMethodResult
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataField As OptionGroup()
        
        ''' <summary>
        ''' A Nothing array is left out of the XML. An empty array is written as an empty element
        ''' and reads back as a zero-length array, so callers can receive either Nothing or a
        ''' zero-length array when there is no data.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Data() As OptionGroup()
            Get
                Return Me.DataField
            End Get
            Set
                ' Only assigning a different array raises the Data event. Changing elements inside
                ' the current array, or assigning the same array again, raises nothing.
                If (Object.ReferenceEquals(Me.DataField, value)) Then
                    Return
                End If
                Me.DataField = value
                Me.RaisePropertyChanged("Data")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' This has the same shape as OptionGroupResult and differs only in the element type of Data,
    ''' ProductField.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ProductFieldResult", [Namespace]:="http://tempuri.org/")>  _
    Public Class ProductFieldResult
        Inherits WebMethodResult
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataField As ProductField()
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Data() As ProductField()
            Get
                Return Me.DataField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DataField, value)) Then
                    Return
                End If
                Me.DataField = value
                Me.RaisePropertyChanged("Data")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' OrderUpdateResponse declares no data members of its own. On deserialization, every child
    ''' element of the reply lands in ExtensionData, and none is reachable through a typed property.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="OrderUpdateResponse", [Namespace]:="http://tempuri.org/")>  _
    Public Class OrderUpdateResponse
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' ZipCodeAddress follows the OrderUpdateResponse pattern. It has no typed members, so its
    ''' content is held only in ExtensionData and is written back out unchanged.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ZipCodeAddress", [Namespace]:="http://tempuri.org/")>  _
    Public Class ZipCodeAddress
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' AimCompanyInfo is another contract without members. It gives the client a type to
    ''' deserialize into, with all received content preserved in ExtensionData.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="AimCompanyInfo", [Namespace]:="http://tempuri.org/")>  _
    Public Class AimCompanyInfo
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' ListFeedOfOrderItem has the same shape without members, so any elements the service sends
    ''' are held only in ExtensionData.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ListFeedOfOrderItem", [Namespace]:="http://tempuri.org/")>  _
    Public Class ListFeedOfOrderItem
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' DocumentData keeps the same pattern without members. Because it inherits Object rather than
    ''' WebMethodResult, it has no Message.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DocumentData", [Namespace]:="http://tempuri.org/")>  _
    Public Class DocumentData
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Each contract has its own private extension field, so extension data belongs to one
        ''' instance and is not shared between instances or classes.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
