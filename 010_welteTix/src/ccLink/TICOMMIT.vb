' Carries one commit record as a data contract between a service and its client, with each value
' held in a private backing field and exposed through a data member property. Every setter
' compares the incoming value with the stored one. Only when they differ does it store the value
' and call RaisePropertyChanged, so listeners such as bound controls hear only about changes.
' Members sent by the other side that this type does not declare are kept in ExtensionData and
' written back on the next serialization, which lets the record round-trip between contract
' versions.
Option Strict On
Option Explicit On


Namespace ccLink
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these accessors. Serializable, together
    ''' with the field attributes below, governs binary serialization. The data contract name and
    ''' namespace must match the service side for messages to bind to this type.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TICOMMIT", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Public Class TICOMMIT
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' ExtensionDataObject is not binary-serializable, so it is left out of the Serializable
        ''' path, and unknown members survive only through the data contract serializer.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField on each backing field lets a binary stream that lacks the field still
        ''' deserialize, leaving the field at its default, such as 0 for Long or Nothing for the
        ''' nullable and string fields.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCMasterIdField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private COMMITNOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EFFDATEField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EFFTIMEField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ISSUEDATEField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ISSUETIMEField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private STATUSField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TiCommitsIDField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UWAREAField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UWCODEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UWSTATEField As String
        
        ''' <summary>
        ''' Hidden from designers and member lists, because the data contract serializer fills and
        ''' reads this value itself.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false),  _
         Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataMember sits on the property rather than the field, so deserialization goes through
        ''' this setter and can raise PropertyChanged for each incoming value that differs from the
        ''' default.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CCMasterId() As Long
            Get
                Return Me.CCMasterIdField
            End Get
            Set
                ' For example, setting 5 when 5 is stored raises nothing, while setting 6 stores
                ' it and raises one event named CCMasterId.
                If (Me.CCMasterIdField.Equals(value) <> true) Then
                    Me.CCMasterIdField = value
                    Me.RaisePropertyChanged("CCMasterId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property COMMITNO() As String
            Get
                Return Me.COMMITNOField
            End Get
            Set
                ' Strings are compared by reference, not by content. Assigning a new string
                ' instance with the same text still counts as a change and raises the event, while
                ' assigning the very same instance, or Nothing over Nothing, does not.
                If (Object.ReferenceEquals(Me.COMMITNOField, value) = false) Then
                    Me.COMMITNOField = value
                    Me.RaisePropertyChanged("COMMITNO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EFFDATE() As System.Nullable(Of Date)
            Get
                Return Me.EFFDATEField
            End Get
            Set
                ' Nullable Equals treats two Nothing values as equal and Nothing against a date as
                ' unequal, so clearing a set date raises EFFDATE but clearing an already empty one
                ' does not.
                If (Me.EFFDATEField.Equals(value) <> true) Then
                    Me.EFFDATEField = value
                    Me.RaisePropertyChanged("EFFDATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EFFTIME() As System.Nullable(Of Integer)
            Get
                Return Me.EFFTIMEField
            End Get
            Set
                ' EFFTIME is held apart from EFFDATE, and this setter neither checks nor combines
                ' the two values.
                If (Me.EFFTIMEField.Equals(value) <> true) Then
                    Me.EFFTIMEField = value
                    Me.RaisePropertyChanged("EFFTIME")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ISSUEDATE() As System.Nullable(Of Date)
            Get
                Return Me.ISSUEDATEField
            End Get
            Set
                If (Me.ISSUEDATEField.Equals(value) <> true) Then
                    Me.ISSUEDATEField = value
                    Me.RaisePropertyChanged("ISSUEDATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ISSUETIME() As System.Nullable(Of Integer)
            Get
                Return Me.ISSUETIMEField
            End Get
            Set
                If (Me.ISSUETIMEField.Equals(value) <> true) Then
                    Me.ISSUETIMEField = value
                    Me.RaisePropertyChanged("ISSUETIME")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property STATUS() As String
            Get
                Return Me.STATUSField
            End Get
            Set
                If (Object.ReferenceEquals(Me.STATUSField, value) = false) Then
                    Me.STATUSField = value
                    Me.RaisePropertyChanged("STATUS")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TiCommitsID() As Long
            Get
                Return Me.TiCommitsIDField
            End Get
            Set
                If (Me.TiCommitsIDField.Equals(value) <> true) Then
                    Me.TiCommitsIDField = value
                    Me.RaisePropertyChanged("TiCommitsID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UWAREA() As String
            Get
                Return Me.UWAREAField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UWAREAField, value) = false) Then
                    Me.UWAREAField = value
                    Me.RaisePropertyChanged("UWAREA")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UWCODE() As String
            Get
                Return Me.UWCODEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UWCODEField, value) = false) Then
                    Me.UWCODEField = value
                    Me.RaisePropertyChanged("UWCODE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UWSTATE() As String
            Get
                Return Me.UWSTATEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UWSTATEField, value) = false) Then
                    Me.UWSTATEField = value
                    Me.RaisePropertyChanged("UWSTATE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers receive this instance as sender and the literal property name passed by the
        ''' setter that changed.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so that derived classes can announce their own properties. RaiseEvent does
        ''' nothing when no handler is attached, and the name passed must match the property name
        ''' exactly for bindings to refresh.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
