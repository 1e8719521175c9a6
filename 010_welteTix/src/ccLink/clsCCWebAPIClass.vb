' Defines six data-contract record types exchanged with a remote service through
' DataContractSerializer; each one maps to a contract name and namespace declared in its
' attributes. Every class carries Active, State, a description, a short name and an integer id,
' and tblLienSearchPartner alone adds a nullable SortOrder. Each class implements
' INotifyPropertyChanged, so bound views see edits. Each setter compares the new value with the
' stored one and calls RaisePropertyChanged only on a change. Each class also implements
' IExtensibleDataObject, so XML members this code does not declare are kept and sent back on the
' next serialization.
Imports System
Imports System.Runtime.Serialization
Namespace ccLink
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="tblLienSearchPartner", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
 System.SerializableAttribute()>  _
Partial Public Class tblLienSearchPartner
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Holds the XML elements the serializer received but could not map to a data member.
    ''' NonSerialized keeps this field out of formatters that honour the Serializable attribute, so
    ''' those round trips drop the unknown members.
    ''' </summary>
    <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    ''' <summary>
    ''' OptionalField lets a formatter that honours the Serializable attribute read an older stream
    ''' lacking this field without throwing. The field then keeps its default, which is False here.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private ActiveField As Boolean
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private LienSearchPartnerDescriptionField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private LienSearchPartnerShortNameField As String
    
    ''' <summary>
    ''' Nullable, so a missing sort position stays Nothing rather than becoming 0. No other class in
    ''' this namespace has this member.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SortOrderField As System.Nullable(Of Integer)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private StateField As String
    
    ''' <summary>
    ''' Defaults to 0 until the serializer or a caller assigns a value. A new record therefore
    ''' reports id 0 before it is persisted.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private idField As Integer
    
    ''' <summary>
    ''' Browsable(false) hides this from property grids and designers. The serializer reads and
    ''' writes it itself to carry unknown members through a round trip.
    ''' </summary>
    <Global.System.ComponentModel.BrowsableAttribute(false)>  _
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            ' The setter assigns directly and raises no PropertyChanged, unlike the data members
            ' below.
            Me.extensionDataField = value
        End Set
    End Property
    
    ''' <summary>
    ''' With no Name given, the XML element name is the property name. DataContractSerializer orders
    ''' members without an Order by ordinal name, which puts uppercase names such as Active before
    ''' id. Renaming a property changes both the element name and its position on the wire.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Active() As Boolean
        Get
            Return Me.ActiveField
        End Get
        Set
            ' Boolean.Equals compares by value. Setting True when the field already holds True
            ' does nothing; setting False raises one "Active" notification.
            If (Me.ActiveField.Equals(value) <> true) Then
                Me.ActiveField = value
                Me.RaisePropertyChanged("Active")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property LienSearchPartnerDescription() As String
        Get
            Return Me.LienSearchPartnerDescriptionField
        End Get
        Set
            ' Strings are compared by reference, not by content. Nothing to Nothing is skipped,
            ' but assigning a different string instance with the same text still stores it and
            ' raises a notification.
            If (Object.ReferenceEquals(Me.LienSearchPartnerDescriptionField, value) <> true) Then
                Me.LienSearchPartnerDescriptionField = value
                Me.RaisePropertyChanged("LienSearchPartnerDescription")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property LienSearchPartnerShortName() As String
        Get
            Return Me.LienSearchPartnerShortNameField
        End Get
        Set
            ' The event name passed below must match the property name exactly. Bindings and other
            ' listeners match on that text.
            If (Object.ReferenceEquals(Me.LienSearchPartnerShortNameField, value) <> true) Then
                Me.LienSearchPartnerShortNameField = value
                Me.RaisePropertyChanged("LienSearchPartnerShortName")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SortOrder() As System.Nullable(Of Integer)
        Get
            Return Me.SortOrderField
        End Get
        Set
            ' Nullable.Equals treats two Nothing values as equal and Nothing as unequal to any
            ' number. Going from Nothing to 0 therefore raises "SortOrder", while setting 5 over 5
            ' does not.
            If (Me.SortOrderField.Equals(value) <> true) Then
                Me.SortOrderField = value
                Me.RaisePropertyChanged("SortOrder")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property State() As String
        Get
            Return Me.StateField
        End Get
        Set
            ' State uses the same reference check as the other string members. Setting it to
            ' Nothing when a value is stored clears it and raises a notification.
            If (Object.ReferenceEquals(Me.StateField, value) <> true) Then
                Me.StateField = value
                Me.RaisePropertyChanged("State")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property id() As Integer
        Get
            Return Me.idField
        End Get
        Set
            ' Integer comparison by value: changing 0 to 42 raises "id", and assigning 42 again is
            ' ignored.
            If (Me.idField.Equals(value) <> true) Then
                Me.idField = value
                Me.RaisePropertyChanged("id")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Listeners registered here receive the property name of each changed data member.
    ''' ExtensionData changes are never announced.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Protected, so a derived class can announce its own changes through the same event with the
    ''' same sender.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        ' In Visual Basic, RaiseEvent does nothing when no handler is attached. Handlers run
        ' synchronously on the thread that called the setter, before the setter returns.
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="tblTaxCertificatePartner", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
 System.SerializableAttribute()>  _
Partial Public Class tblTaxCertificatePartner
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Same role as in the other records: it keeps unmapped XML for the next send. It is left out
    ''' of formatters that honour the Serializable attribute.
    ''' </summary>
    <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    ''' <summary>
    ''' Like every field in this record, it is marked optional, so a stream without it leaves False.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private ActiveField As Boolean
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private StateField As String
    
    ''' <summary>
    ''' This record has no SortOrder member, so its members serialize as Active, State, the two
    ''' partner strings, then id.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private TaxCertificatePartnerDescriptionField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private TaxCertificatePartnerShortNameField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private idField As Integer
    
    ''' <summary>
    ''' Property grids hide this through Browsable(false). The data contract serializer still fills
    ''' and reads it.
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
    Public Property Active() As Boolean
        Get
            Return Me.ActiveField
        End Get
        Set
            If (Me.ActiveField.Equals(value) <> true) Then
                Me.ActiveField = value
                Me.RaisePropertyChanged("Active")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property State() As String
        Get
            Return Me.StateField
        End Get
        Set
            ' A different string object with equal text still counts as a change here.
            If (Object.ReferenceEquals(Me.StateField, value) <> true) Then
                Me.StateField = value
                Me.RaisePropertyChanged("State")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property TaxCertificatePartnerDescription() As String
        Get
            Return Me.TaxCertificatePartnerDescriptionField
        End Get
        Set
            ' Setting Nothing over Nothing is skipped, so clearing an already empty description
            ' raises no event.
            If (Object.ReferenceEquals(Me.TaxCertificatePartnerDescriptionField, value) <> true) Then
                Me.TaxCertificatePartnerDescriptionField = value
                Me.RaisePropertyChanged("TaxCertificatePartnerDescription")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property TaxCertificatePartnerShortName() As String
        Get
            Return Me.TaxCertificatePartnerShortNameField
        End Get
        Set
            If (Object.ReferenceEquals(Me.TaxCertificatePartnerShortNameField, value) <> true) Then
                Me.TaxCertificatePartnerShortNameField = value
                Me.RaisePropertyChanged("TaxCertificatePartnerShortName")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property id() As Integer
        Get
            Return Me.idField
        End Get
        Set
            ' Value comparison: only a different integer updates the field and notifies.
            If (Me.idField.Equals(value) <> true) Then
                Me.idField = value
                Me.RaisePropertyChanged("id")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The PropertyChanged event of this record, raised only by the setters above.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Wraps the property name in PropertyChangedEventArgs and raises the event with this instance
    ''' as sender.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="tblHOAIDPartner", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
 System.SerializableAttribute()>  _
Partial Public Class tblHOAIDPartner
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Carries XML members from the service that this record does not declare, so they survive a
    ''' read-modify-send cycle through DataContractSerializer.
    ''' </summary>
    <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private ActiveField As Boolean
    
    ''' <summary>
    ''' Stays Nothing if the incoming message omits the element, because the member is optional on
    ''' both serializers.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private HOAIDPartnerDescriptionField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private HOAIDPartnerShortNameField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private StateField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private idField As Integer
    
    ''' <summary>
    ''' Exposes the unknown-member bag for IExtensibleDataObject. Replacing it raises no
    ''' PropertyChanged.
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
    Public Property Active() As Boolean
        Get
            Return Me.ActiveField
        End Get
        Set
            If (Me.ActiveField.Equals(value) <> true) Then
                Me.ActiveField = value
                Me.RaisePropertyChanged("Active")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property HOAIDPartnerDescription() As String
        Get
            Return Me.HOAIDPartnerDescriptionField
        End Get
        Set
            ' Reference comparison of the description, which keeps the check cheap. Text equality
            ' is not tested.
            If (Object.ReferenceEquals(Me.HOAIDPartnerDescriptionField, value) <> true) Then
                Me.HOAIDPartnerDescriptionField = value
                Me.RaisePropertyChanged("HOAIDPartnerDescription")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property HOAIDPartnerShortName() As String
        Get
            Return Me.HOAIDPartnerShortNameField
        End Get
        Set
            ' Listeners receive "HOAIDPartnerShortName", matching the property name below, only
            ' when a different string reference is stored.
            If (Object.ReferenceEquals(Me.HOAIDPartnerShortNameField, value) <> true) Then
                Me.HOAIDPartnerShortNameField = value
                Me.RaisePropertyChanged("HOAIDPartnerShortName")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property State() As String
        Get
            Return Me.StateField
        End Get
        Set
            If (Object.ReferenceEquals(Me.StateField, value) <> true) Then
                Me.StateField = value
                Me.RaisePropertyChanged("State")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property id() As Integer
        Get
            Return Me.idField
        End Get
        Set
            If (Me.idField.Equals(value) <> true) Then
                Me.idField = value
                Me.RaisePropertyChanged("id")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The event that the setters of this record raise through RaisePropertyChanged.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        ' A fresh PropertyChangedEventArgs is built for every change, so each handler sees the
        ' exact property that changed.
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="tblPaymentTrackingPartner", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
 System.SerializableAttribute()>  _
Partial Public Class tblPaymentTrackingPartner
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Excluded from formatters that honour the Serializable attribute. Unknown members survive
    ''' only DataContractSerializer round trips.
    ''' </summary>
    <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private ActiveField As Boolean
    
    ''' <summary>
    ''' Optional on deserialization: an absent element leaves Nothing rather than an empty string.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private PaymentTrackingPartnerDescriptionField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private PaymentTrackingPartnerShortNameField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private StateField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private idField As Integer
    
    ''' <summary>
    ''' Hidden from designers. The serializer uses this to re-emit members that this record does not
    ''' map.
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
    Public Property Active() As Boolean
        Get
            Return Me.ActiveField
        End Get
        Set
            If (Me.ActiveField.Equals(value) <> true) Then
                Me.ActiveField = value
                Me.RaisePropertyChanged("Active")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property PaymentTrackingPartnerDescription() As String
        Get
            Return Me.PaymentTrackingPartnerDescriptionField
        End Get
        Set
            ' If a caller assigns the same string object back, nothing happens. A copy with the
            ' same text raises a notification.
            If (Object.ReferenceEquals(Me.PaymentTrackingPartnerDescriptionField, value) <> true) Then
                Me.PaymentTrackingPartnerDescriptionField = value
                Me.RaisePropertyChanged("PaymentTrackingPartnerDescription")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property PaymentTrackingPartnerShortName() As String
        Get
            Return Me.PaymentTrackingPartnerShortNameField
        End Get
        Set
            ' Changes are stored before the event fires, so a handler that reads the property sees
            ' the new value.
            If (Object.ReferenceEquals(Me.PaymentTrackingPartnerShortNameField, value) <> true) Then
                Me.PaymentTrackingPartnerShortNameField = value
                Me.RaisePropertyChanged("PaymentTrackingPartnerShortName")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property State() As String
        Get
            Return Me.StateField
        End Get
        Set
            If (Object.ReferenceEquals(Me.StateField, value) <> true) Then
                Me.StateField = value
                Me.RaisePropertyChanged("State")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property id() As Integer
        Get
            Return Me.idField
        End Get
        Set
            ' The stored id changes, and "id" is announced, only for a numerically different
            ' value.
            If (Me.idField.Equals(value) <> true) Then
                Me.idField = value
                Me.RaisePropertyChanged("id")
            End If
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Shared path for every data-member setter of this record.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="tblTitleCurativePartner", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
 System.SerializableAttribute()>  _
Partial Public Class tblTitleCurativePartner
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Holds unmapped XML between receiving and sending this record.
    ''' </summary>
    <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private ActiveField As Boolean
    
    ''' <summary>
    ''' Optional field: a stream from an older shape of this record that lacks State still
    ''' deserializes.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private StateField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private TitleCurativePartnerDescriptionField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private TitleCurativePartnerShortNameField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private idField As Integer
    
    ''' <summary>
    ''' Not browsable, and setting it never notifies listeners.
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
    Public Property Active() As Boolean
        Get
            Return Me.ActiveField
        End Get
        Set
            If (Me.ActiveField.Equals(value) <> true) Then
                Me.ActiveField = value
                Me.RaisePropertyChanged("Active")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property State() As String
        Get
            Return Me.StateField
        End Get
        Set
            ' Reference check: assigning Nothing to a set State clears it and raises "State".
            If (Object.ReferenceEquals(Me.StateField, value) <> true) Then
                Me.StateField = value
                Me.RaisePropertyChanged("State")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property TitleCurativePartnerDescription() As String
        Get
            Return Me.TitleCurativePartnerDescriptionField
        End Get
        Set
            ' The field is updated first and the event follows, so listeners never observe the old
            ' value.
            If (Object.ReferenceEquals(Me.TitleCurativePartnerDescriptionField, value) <> true) Then
                Me.TitleCurativePartnerDescriptionField = value
                Me.RaisePropertyChanged("TitleCurativePartnerDescription")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property TitleCurativePartnerShortName() As String
        Get
            Return Me.TitleCurativePartnerShortNameField
        End Get
        Set
            If (Object.ReferenceEquals(Me.TitleCurativePartnerShortNameField, value) <> true) Then
                Me.TitleCurativePartnerShortNameField = value
                Me.RaisePropertyChanged("TitleCurativePartnerShortName")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property id() As Integer
        Get
            Return Me.idField
        End Get
        Set
            ' Assigning the current id again is a no-op and raises no event.
            If (Me.idField.Equals(value) <> true) Then
                Me.idField = value
                Me.RaisePropertyChanged("id")
            End If
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' The name given here reaches handlers unchanged. A misspelled name would reach bindings that
    ''' match no property.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="tblSurveySearchPartner", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
 System.SerializableAttribute()>  _
Partial Public Class tblSurveySearchPartner
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' The sixth partner record uses the same unknown-member field. It is skipped by formatters
    ''' that honour the Serializable attribute.
    ''' </summary>
    <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private ActiveField As Boolean
    
    ''' <summary>
    ''' Optional on deserialization, so a missing State element leaves Nothing.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private StateField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SurveySearchPartnerDescriptionField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SurveySearchPartnerShortNameField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private idField As Integer
    
    ''' <summary>
    ''' Serves the IExtensibleDataObject contract for this record and is hidden from property grids.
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
    Public Property Active() As Boolean
        Get
            Return Me.ActiveField
        End Get
        Set
            If (Me.ActiveField.Equals(value) <> true) Then
                Me.ActiveField = value
                Me.RaisePropertyChanged("Active")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property State() As String
        Get
            Return Me.StateField
        End Get
        Set
            ' Reference comparison: equal text in a new string instance still triggers a
            ' notification.
            If (Object.ReferenceEquals(Me.StateField, value) <> true) Then
                Me.StateField = value
                Me.RaisePropertyChanged("State")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SurveySearchPartnerDescription() As String
        Get
            Return Me.SurveySearchPartnerDescriptionField
        End Get
        Set
            ' Handlers see "SurveySearchPartnerDescription" only after the new reference is
            ' stored.
            If (Object.ReferenceEquals(Me.SurveySearchPartnerDescriptionField, value) <> true) Then
                Me.SurveySearchPartnerDescriptionField = value
                Me.RaisePropertyChanged("SurveySearchPartnerDescription")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SurveySearchPartnerShortName() As String
        Get
            Return Me.SurveySearchPartnerShortNameField
        End Get
        Set
            If (Object.ReferenceEquals(Me.SurveySearchPartnerShortNameField, value) <> true) Then
                Me.SurveySearchPartnerShortNameField = value
                Me.RaisePropertyChanged("SurveySearchPartnerShortName")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property id() As Integer
        Get
            Return Me.idField
        End Get
        Set
            ' Integer value comparison: 7 to 8 notifies, and 8 to 8 does not.
            If (Me.idField.Equals(value) <> true) Then
                Me.idField = value
                Me.RaisePropertyChanged("id")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Handlers attached here get every data-member change of this record with this instance as
    ''' sender.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Protected, so callers outside the class hierarchy cannot fire change notices directly.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        ' Runs on the caller's thread with no handler check, because RaiseEvent skips an event
        ' that has no handlers.
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
