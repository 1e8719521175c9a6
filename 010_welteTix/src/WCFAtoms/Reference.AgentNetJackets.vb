' Defines four serializable data contracts that DataContractSerializer reads and writes for WCF
' messages. AGENTNET_JACKET_ENDORSEMENT and AGENTNET_PRODUCT_SERVICE_FIELD are flat records of
' strings, flags and, in the second, a string array. The endorsement also carries one
' AGENTNET_CONTROLS, which wraps an array of AGENTNET_CONTROL, so control data nests from
' endorsement to wrapper to array. Every class keeps XML members it does not declare in
' ExtensionData, so they survive a read and a re-write. Each data member setter raises
' INotifyPropertyChanged only when its comparison finds a change, and no class holds shared or
' static state or needs any call order.
Option Strict On
Option Explicit On


Namespace WCFAtoms
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.Runtime.Serialization.DataContractAttribute(Name:="AGENTNET_JACKET_ENDORSEMENT", [Namespace]:="http://services.rennomex.com/entity/agentnet/v2.0"),  _
     System.SerializableAttribute()>  _
    Partial Public Class AGENTNET_JACKET_ENDORSEMENT
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds XML members that the serializer read but this contract does not declare.
        ''' NonSerialized keeps it out of formatter serialization driven by the Serializable
        ''' attribute, because the data contract serializer is what fills and reads it.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Nested wrapper for this endorsement's controls. It stays Nothing when the incoming
        ''' message has no such element, so callers must check it before walking
        ''' AGENTNET_CONTROLS.AGENTNET_CONTROL.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AGENTNET_CONTROLSField As AGENTNET_CONTROLS
        
        ''' <summary>
        ''' OptionalField on this field and the ones after it lets formatter deserialization accept
        ''' a stream that lacks them. The field is then left at its default, which is Nothing for
        ''' strings.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AgentNetEndorCodeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientEndorCodeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EndorsementIdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EndorsementNameField As String
        
        ''' <summary>
        ''' A Boolean cannot be Nothing, so a message that omits this member leaves it False. That
        ''' result cannot be told apart from an explicit false value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsMultipleEndorsementField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsPreSelectedField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProductTypeIdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StateCodeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UnderwriterCodeField As String
        
        ''' <summary>
        ''' Browsable(False) hides this property from property grids. Its setter raises no
        ''' PropertyChanged, unlike the data member setters, so replacing the unknown-member data is
        ''' silent to bound listeners.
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
        ''' The wire name defaults to the property name. DataContractSerializer orders members that
        ''' have no explicit Order alphabetically, so renaming a property changes both its XML
        ''' element name and its position in the message.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AGENTNET_CONTROLS() As AGENTNET_CONTROLS
            Get
                Return Me.AGENTNET_CONTROLSField
            End Get
            Set
                ' Compares by reference. Assigning the same AGENTNET_CONTROLS instance again does
                ' nothing, while assigning a different instance raises PropertyChanged even if its
                ' contents match. Edits made inside the existing instance raise nothing here.
                If (Object.ReferenceEquals(Me.AGENTNET_CONTROLSField, value) <> true) Then
                    Me.AGENTNET_CONTROLSField = value
                    Me.RaisePropertyChanged("AGENTNET_CONTROLS")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Setters never trim, validate or normalise text. Whatever string is assigned, including
        ''' an empty one, is stored and serialized as is.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AgentNetEndorCode() As String
            Get
                Return Me.AgentNetEndorCodeField
            End Get
            Set
                ' String setters also compare references, not text. Assigning the literal "A1"
                ' twice raises the event once, because equal literals are interned to one
                ' instance. Assigning "A" & s, where s holds "1", builds a new instance at run
                ' time and raises the event again even though the text is unchanged.
                If (Object.ReferenceEquals(Me.AgentNetEndorCodeField, value) <> true) Then
                    Me.AgentNetEndorCodeField = value
                    Me.RaisePropertyChanged("AgentNetEndorCode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClientEndorCode() As String
            Get
                Return Me.ClientEndorCodeField
            End Get
            Set
                ' Assigning Nothing when the field is already Nothing does nothing, because
                ' ReferenceEquals(Nothing, Nothing) is True. Going from Nothing to a string, or
                ' from a string to Nothing, always raises the event.
                If (Object.ReferenceEquals(Me.ClientEndorCodeField, value) <> true) Then
                    Me.ClientEndorCodeField = value
                    Me.RaisePropertyChanged("ClientEndorCode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EndorsementId() As String
            Get
                Return Me.EndorsementIdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EndorsementIdField, value) <> true) Then
                    Me.EndorsementIdField = value
                    Me.RaisePropertyChanged("EndorsementId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EndorsementName() As String
            Get
                Return Me.EndorsementNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EndorsementNameField, value) <> true) Then
                    Me.EndorsementNameField = value
                    Me.RaisePropertyChanged("EndorsementName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsMultipleEndorsement() As Boolean
            Get
                Return Me.IsMultipleEndorsementField
            End Get
            Set
                ' Value types are compared with Equals, so only a real flip between True and False
                ' raises PropertyChanged. Assigning False to a field that is already False does
                ' nothing.
                If (Me.IsMultipleEndorsementField.Equals(value) <> true) Then
                    Me.IsMultipleEndorsementField = value
                    Me.RaisePropertyChanged("IsMultipleEndorsement")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsPreSelected() As Boolean
            Get
                Return Me.IsPreSelectedField
            End Get
            Set
                If (Me.IsPreSelectedField.Equals(value) <> true) Then
                    Me.IsPreSelectedField = value
                    Me.RaisePropertyChanged("IsPreSelected")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ProductTypeId() As String
            Get
                Return Me.ProductTypeIdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ProductTypeIdField, value) <> true) Then
                    Me.ProductTypeIdField = value
                    Me.RaisePropertyChanged("ProductTypeId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property StateCode() As String
            Get
                Return Me.StateCodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.StateCodeField, value) <> true) Then
                    Me.StateCodeField = value
                    Me.RaisePropertyChanged("StateCode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UnderwriterCode() As String
            Get
                Return Me.UnderwriterCodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UnderwriterCodeField, value) <> true) Then
                    Me.UnderwriterCodeField = value
                    Me.RaisePropertyChanged("UnderwriterCode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Listeners receive the property name exactly as spelled in the setter's string literal. A
        ''' renamed property must have that literal changed too, or bindings on the new name never
        ''' update.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so any partial or derived declaration of this class can notify for members it
        ''' adds. It makes no equality check itself, so each caller decides whether a change
        ''' happened before calling it.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so no null check is needed.
            ' Handlers run synchronously inside the property assignment, and an exception from one
            ' propagates out of the setter after the field has already changed.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.Runtime.Serialization.DataContractAttribute(Name:="AGENTNET_PRODUCT_SERVICE_FIELD", [Namespace]:="http://services.rennomex.com/entity/agentnet/v2.0"),  _
     System.SerializableAttribute()>  _
    Partial Public Class AGENTNET_PRODUCT_SERVICE_FIELD
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Storage is per instance. Unknown members read from one message are written back only
        ''' when this same object is serialized again.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FieldNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FieldTextField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FieldTypeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private GroupNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsCheckedField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsMultiLineField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsRequiredField As Boolean
        
        ''' <summary>
        ''' On the wire this array is written as a list of string items. The field is Nothing when
        ''' the element is absent, which differs from an empty array when the element is present but
        ''' holds no items.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OptionValuesField() As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProductTypeIdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProductTypeNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StateCodeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UnderwriterCodeField As String
        
        ''' <summary>
        ''' Not a data member itself, so it never appears as a named element in the XML.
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FieldName() As String
            Get
                Return Me.FieldNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FieldNameField, value) <> true) Then
                    Me.FieldNameField = value
                    Me.RaisePropertyChanged("FieldName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FieldText() As String
            Get
                Return Me.FieldTextField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FieldTextField, value) <> true) Then
                    Me.FieldTextField = value
                    Me.RaisePropertyChanged("FieldText")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FieldType() As String
            Get
                Return Me.FieldTypeField
            End Get
            Set
                ' FieldType is plain text with no enumeration behind it, so unexpected values pass
                ' through deserialization without error.
                If (Object.ReferenceEquals(Me.FieldTypeField, value) <> true) Then
                    Me.FieldTypeField = value
                    Me.RaisePropertyChanged("FieldType")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property GroupName() As String
            Get
                Return Me.GroupNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.GroupNameField, value) <> true) Then
                    Me.GroupNameField = value
                    Me.RaisePropertyChanged("GroupName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsChecked() As Boolean
            Get
                Return Me.IsCheckedField
            End Get
            Set
                If (Me.IsCheckedField.Equals(value) <> true) Then
                    Me.IsCheckedField = value
                    Me.RaisePropertyChanged("IsChecked")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsMultiLine() As Boolean
            Get
                Return Me.IsMultiLineField
            End Get
            Set
                If (Me.IsMultiLineField.Equals(value) <> true) Then
                    Me.IsMultiLineField = value
                    Me.RaisePropertyChanged("IsMultiLine")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsRequired() As Boolean
            Get
                Return Me.IsRequiredField
            End Get
            Set
                If (Me.IsRequiredField.Equals(value) <> true) Then
                    Me.IsRequiredField = value
                    Me.RaisePropertyChanged("IsRequired")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The getter returns the stored array itself, not a copy. Writing OptionValues(0) through
        ''' it changes this object's data without raising PropertyChanged; only assigning a
        ''' different array reference notifies listeners.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OptionValues() As String()
            Get
                Return Me.OptionValuesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.OptionValuesField, value) <> true) Then
                    Me.OptionValuesField = value
                    Me.RaisePropertyChanged("OptionValues")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ProductTypeId, StateCode and UnderwriterCode also appear on the endorsement contract
        ''' under the same names. The two classes share no code, so a change made to one does not
        ''' carry over to the other.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ProductTypeId() As String
            Get
                Return Me.ProductTypeIdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ProductTypeIdField, value) <> true) Then
                    Me.ProductTypeIdField = value
                    Me.RaisePropertyChanged("ProductTypeId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ProductTypeName() As String
            Get
                Return Me.ProductTypeNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ProductTypeNameField, value) <> true) Then
                    Me.ProductTypeNameField = value
                    Me.RaisePropertyChanged("ProductTypeName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property StateCode() As String
            Get
                Return Me.StateCodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.StateCodeField, value) <> true) Then
                    Me.StateCodeField = value
                    Me.RaisePropertyChanged("StateCode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UnderwriterCode() As String
            Get
                Return Me.UnderwriterCodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UnderwriterCodeField, value) <> true) Then
                    Me.UnderwriterCodeField = value
                    Me.RaisePropertyChanged("UnderwriterCode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Each setter raises this after assigning its field, so a handler that reads the property
        ''' already sees the new value.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.Runtime.Serialization.DataContractAttribute(Name:="AGENTNET_CONTROLS", [Namespace]:="http://services.rennomex.com/entity/agentnet/v2.0"),  _
     System.SerializableAttribute()>  _
    Partial Public Class AGENTNET_CONTROLS
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Unknown members of the wrapper itself, kept separately from those stored on each
        ''' contained AGENTNET_CONTROL.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The wrapper's only data member. Even when the wrapper is present this can be Nothing, so
        ''' code that iterates it needs a Nothing check here as well as one on the wrapper.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AGENTNET_CONTROLField() As AGENTNET_CONTROL
        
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
        ''' The property shares its name with the element type AGENTNET_CONTROL. The return type As
        ''' AGENTNET_CONTROL() still resolves to the class, and the wire element name follows the
        ''' property name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AGENTNET_CONTROL() As AGENTNET_CONTROL()
            Get
                Return Me.AGENTNET_CONTROLField
            End Get
            Set
                ' Replacing the whole array raises this event. Editing one element, or one
                ' control's properties, raises only that control's own PropertyChanged, not this
                ' one.
                If (Object.ReferenceEquals(Me.AGENTNET_CONTROLField, value) <> true) Then
                    Me.AGENTNET_CONTROLField = value
                    Me.RaisePropertyChanged("AGENTNET_CONTROL")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.Runtime.Serialization.DataContractAttribute(Name:="AGENTNET_CONTROL", [Namespace]:="http://services.rennomex.com/entity/agentnet/v2.0"),  _
     System.SerializableAttribute()>  _
    Partial Public Class AGENTNET_CONTROL
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Unknown members of one control entry; each element of the array keeps its own.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' String fields start as Nothing. ControlValue is a single string, so any typed value must
        ''' be converted by the caller, both when it is read and when it is written.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ControlIdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ControlTypeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ControlValueField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private GroupNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsCheckedField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsMultiLineField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsProtectedField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsRequiredField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsSameLineField As Boolean
        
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
        ''' Each control's properties notify on their own. A listener on the owning
        ''' AGENTNET_CONTROLS hears none of these changes, so subscribe to each element to track
        ''' edits.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ControlId() As String
            Get
                Return Me.ControlIdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ControlIdField, value) <> true) Then
                    Me.ControlIdField = value
                    Me.RaisePropertyChanged("ControlId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ControlType() As String
            Get
                Return Me.ControlTypeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ControlTypeField, value) <> true) Then
                    Me.ControlTypeField = value
                    Me.RaisePropertyChanged("ControlType")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ControlValue() As String
            Get
                Return Me.ControlValueField
            End Get
            Set
                ' ControlValue follows the reference rule, so rewriting it with a freshly built
                ' copy of the same text still notifies listeners.
                If (Object.ReferenceEquals(Me.ControlValueField, value) <> true) Then
                    Me.ControlValueField = value
                    Me.RaisePropertyChanged("ControlValue")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property GroupName() As String
            Get
                Return Me.GroupNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.GroupNameField, value) <> true) Then
                    Me.GroupNameField = value
                    Me.RaisePropertyChanged("GroupName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsChecked() As Boolean
            Get
                Return Me.IsCheckedField
            End Get
            Set
                If (Me.IsCheckedField.Equals(value) <> true) Then
                    Me.IsCheckedField = value
                    Me.RaisePropertyChanged("IsChecked")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsMultiLine() As Boolean
            Get
                Return Me.IsMultiLineField
            End Get
            Set
                If (Me.IsMultiLineField.Equals(value) <> true) Then
                    Me.IsMultiLineField = value
                    Me.RaisePropertyChanged("IsMultiLine")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsProtected() As Boolean
            Get
                Return Me.IsProtectedField
            End Get
            Set
                If (Me.IsProtectedField.Equals(value) <> true) Then
                    Me.IsProtectedField = value
                    Me.RaisePropertyChanged("IsProtected")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsRequired() As Boolean
            Get
                Return Me.IsRequiredField
            End Get
            Set
                If (Me.IsRequiredField.Equals(value) <> true) Then
                    Me.IsRequiredField = value
                    Me.RaisePropertyChanged("IsRequired")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsSameLine() As Boolean
            Get
                Return Me.IsSameLineField
            End Get
            Set
                ' Follows the same flip-only rule as the other flags: repeating the current value
                ' raises nothing.
                If (Me.IsSameLineField.Equals(value) <> true) Then
                    Me.IsSameLineField = value
                    Me.RaisePropertyChanged("IsSameLine")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The sender is always this control instance, so one handler shared across the array can
        ''' tell which element changed.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
