' Client-side data contract classes that stand in for two-item tuples on the wire: one pairs two
' strings, the other pairs a string with an array of tblDocument. Both follow the same pattern.
' Private backing fields sit behind properties whose setters raise PropertyChanged only when a
' different reference is assigned. An ExtensionData slot keeps unrecognized elements from an
' incoming message so they survive being serialized back out.
Namespace ccLink
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThrough(),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TupleOfstringstring", [Namespace]:="http://schemas.datacontract.org/2004/07/System")>  _
    Public Class TupleOfstringstring
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The class is also marked Serializable, so NonSerialized keeps this extension bag out of
        ''' field-based serialization; it only takes part in the data contract round trip.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private m_Item1Field As String
        
        Private m_Item2Field As String
        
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
        ''' IsRequired means deserialization fails if the message has no m_Item1 element, so senders
        ''' must always emit it, even when it is Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property m_Item1() As String
            Get
                Return Me.m_Item1Field
            End Get
            Set
                ' The check compares references, not text, so assigning an equal string held in a
                ' different instance still raises PropertyChanged, while assigning the same
                ' instance raises nothing.
                If (Object.ReferenceEquals(Me.m_Item1Field, value) <> true) Then
                    Me.m_Item1Field = value
                    Me.RaisePropertyChanged("m_Item1")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Also required on the wire; a missing m_Item2 element makes deserialization throw instead
        ''' of leaving the field Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property m_Item2() As String
            Get
                Return Me.m_Item2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.m_Item2Field, value) <> true) Then
                    Me.m_Item2Field = value
                    Me.RaisePropertyChanged("m_Item2")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' If no handler is attached, RaiseEvent does nothing, so setters work without any
        ''' subscribers.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThrough(),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TupleOfstringArrayOftblDocument8ImN2JzM", [Namespace]:="http://schemas.datacontract.org/2004/07/System")>  _
    Public Class TupleOfstringArrayOftblDocument8ImN2JzM
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private m_Item1Field As String
        
        ''' <summary>
        ''' The array is stored as given, not copied, so callers that change its elements in place
        ''' change this object too.
        ''' </summary>
        Private m_Item2Field() As tblDocument
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property m_Item1() As String
            Get
                Return Me.m_Item1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.m_Item1Field, value) <> true) Then
                    Me.m_Item1Field = value
                    Me.RaisePropertyChanged("m_Item1")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required as well, although the array itself may be Nothing or empty as long as the
        ''' element is present.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property m_Item2() As tblDocument()
            Get
                Return Me.m_Item2Field
            End Get
            Set
                ' Only swapping in a different array raises the event; replacing elements inside
                ' the current array goes unnoticed by listeners.
                If (Object.ReferenceEquals(Me.m_Item2Field, value) <> true) Then
                    Me.m_Item2Field = value
                    Me.RaisePropertyChanged("m_Item2")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Every property setter here passes its own property name, which lets bound listeners
        ''' refresh just that one value.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
