' Defines four serializable data-contract types that carry records across a DataContractSerializer
' boundary: an outside-partner record, a link between a file and an agent, and two row-shaped file
' search results. Each type keeps its values in private backing fields and exposes them through
' DataMember properties, so the serializer reads and writes through the properties rather than the
' fields. Every setter compares the incoming value with the stored one and, only when they differ,
' assigns it and then raises PropertyChanged with the property's name, so listeners always see the
' new value. Members that arrive on the wire but are not declared here are held in ExtensionData
' and written back out, so a wider contract survives a round trip through these types. The types
' share no state and need no particular order of calls.
Option Strict On
Option Explicit On


Namespace ccLink
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="tlkpOutsidePartner", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Partial Public Class tlkpOutsidePartner
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' tlkpOutsidePartner holds one partner's contact details, billing rate, payment-tracking
        ''' flag, an id, an active flag and four same-shaped groups of flag, return-service flag,
        ''' return-service type and correspondence text. This field is marked NonSerialized, which
        ''' keeps it out of the field-based serialization that SerializableAttribute enables;
        ''' data-contract round-tripping reaches it only through the ExtensionData property.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets field-based deserialization accept a stream that lacks this field and
        ''' leave it at Nothing. Because it is Nullable, an absent rate stays distinguishable from a
        ''' rate of zero.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BillingRateField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PartnerAddressField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PartnerEmailField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PartnerIdentificationKeyField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PartnerPhoneField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PartnerVendorNumberField As String
        
        ''' <summary>
        ''' Nullable Boolean gives three states: Nothing when no value was sent, then True or False.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UsePaymentTrackingField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' A plain Boolean defaults to False, so an incoming record that omits this member cannot
        ''' be told apart from one that sends False.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private activeField As Boolean
        
        ''' <summary>
        ''' This is the first of four groups (eRecording, lien, survey, title) with the same four
        ''' members; a change to one group's handling usually needs the same change in the other
        ''' three.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private eRecordingCorrespondenceField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private eRecordingPartnerField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private eRecordingReturnServiceField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private eRecordingReturnServiceTypeField As String
        
        ''' <summary>
        ''' Defaults to 0 when the member is absent from incoming data, because the serializer does
        ''' not run field initializers and none are declared.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private idField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private lienCorrespondenceField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private lienPartnerField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private lienReturnServiceField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private lienReturnServiceTypeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private partnerNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private surveyCorrespondenceField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private surveyPartnerField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private surveyReturnServiceField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private surveyReturnServiceTypeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private titleCorrespondenceField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private titlePartnerField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private titleReturnServiceField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private titleReturnServiceTypeField As String
        
        ''' <summary>
        ''' Browsable(false) hides this from property grids and designers. The serializer fills it
        ''' with any elements it did not map to a DataMember and writes them back on output, so
        ''' keeping this object intact preserves data this class does not know about.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' Unlike the DataMember setters, this stores the value without comparing it and
                ' raises no PropertyChanged, so bindings never see extension data change.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With no Name, Order or IsRequired given, the element is named exactly BillingRate and is
        ''' optional on input. Members without an explicit Order are written in ordinal name order,
        ''' which is also the declaration order here, so adding or renaming a member moves its
        ''' position on the wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BillingRate() As System.Nullable(Of Decimal)
            Get
                Return Me.BillingRateField
            End Get
            Set
                ' Nullable.Equals treats two Nothing values as equal and compares the underlying
                ' Decimals otherwise. Example: from Nothing, setting 12.5 raises BillingRate;
                ' setting 12.5 again raises nothing. Decimal equality ignores scale, so setting
                ' 12.50 after 12.5 also raises nothing, and the stored value keeps its old scale.
                If (Me.BillingRateField.Equals(value) <> true) Then
                    Me.BillingRateField = value
                    Me.RaisePropertyChanged("BillingRate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PartnerAddress() As String
            Get
                Return Me.PartnerAddressField
            End Get
            Set
                ' Strings are compared by reference, not by content. Setting Nothing over Nothing
                ' raises nothing, but setting a new string instance with the same text as the
                ' current one still assigns it and raises PropertyChanged.
                If (Object.ReferenceEquals(Me.PartnerAddressField, value) <> true) Then
                    Me.PartnerAddressField = value
                    ' The name passed here must match the property name exactly, since bindings
                    ' match PropertyChanged notifications by name; renaming the property without
                    ' updating this string silently stops its notifications.
                    Me.RaisePropertyChanged("PartnerAddress")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PartnerEmail() As String
            Get
                Return Me.PartnerEmailField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PartnerEmailField, value) <> true) Then
                    Me.PartnerEmailField = value
                    Me.RaisePropertyChanged("PartnerEmail")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PartnerIdentificationKey() As String
            Get
                Return Me.PartnerIdentificationKeyField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PartnerIdentificationKeyField, value) <> true) Then
                    Me.PartnerIdentificationKeyField = value
                    Me.RaisePropertyChanged("PartnerIdentificationKey")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PartnerPhone() As String
            Get
                Return Me.PartnerPhoneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PartnerPhoneField, value) <> true) Then
                    Me.PartnerPhoneField = value
                    Me.RaisePropertyChanged("PartnerPhone")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PartnerVendorNumber() As String
            Get
                Return Me.PartnerVendorNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PartnerVendorNumberField, value) <> true) Then
                    Me.PartnerVendorNumberField = value
                    Me.RaisePropertyChanged("PartnerVendorNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UsePaymentTracking() As System.Nullable(Of Boolean)
            Get
                Return Me.UsePaymentTrackingField
            End Get
            Set
                ' Equals on Nullable Boolean counts Nothing as different from False, so a first
                ' assignment of False over Nothing raises UsePaymentTracking, while False over
                ' False does not.
                If (Me.UsePaymentTrackingField.Equals(value) <> true) Then
                    Me.UsePaymentTrackingField = value
                    Me.RaisePropertyChanged("UsePaymentTracking")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Lowercase names sort after every uppercase name in ordinal order, which is why active
        ''' and the members below follow UsePaymentTracking on the wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property active() As Boolean
            Get
                Return Me.activeField
            End Get
            Set
                ' Boolean.Equals compares values, so setting False on a fresh instance, whose
                ' field already holds False, raises no event.
                If (Me.activeField.Equals(value) <> true) Then
                    Me.activeField = value
                    Me.RaisePropertyChanged("active")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property eRecordingCorrespondence() As String
            Get
                Return Me.eRecordingCorrespondenceField
            End Get
            Set
                If (Object.ReferenceEquals(Me.eRecordingCorrespondenceField, value) <> true) Then
                    Me.eRecordingCorrespondenceField = value
                    Me.RaisePropertyChanged("eRecordingCorrespondence")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property eRecordingPartner() As Boolean
            Get
                Return Me.eRecordingPartnerField
            End Get
            Set
                ' Each flag in the four groups is compared by value; only an actual change from
                ' True to False or back raises its notification.
                If (Me.eRecordingPartnerField.Equals(value) <> true) Then
                    Me.eRecordingPartnerField = value
                    Me.RaisePropertyChanged("eRecordingPartner")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property eRecordingReturnService() As Boolean
            Get
                Return Me.eRecordingReturnServiceField
            End Get
            Set
                If (Me.eRecordingReturnServiceField.Equals(value) <> true) Then
                    Me.eRecordingReturnServiceField = value
                    Me.RaisePropertyChanged("eRecordingReturnService")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property eRecordingReturnServiceType() As String
            Get
                Return Me.eRecordingReturnServiceTypeField
            End Get
            Set
                ' Return-service type strings are compared by reference, so reassigning equal text
                ' from a different instance raises a notification.
                If (Object.ReferenceEquals(Me.eRecordingReturnServiceTypeField, value) <> true) Then
                    Me.eRecordingReturnServiceTypeField = value
                    Me.RaisePropertyChanged("eRecordingReturnServiceType")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property id() As Integer
            Get
                Return Me.idField
            End Get
            Set
                ' Setting id to 0 on a fresh instance raises no event, because the field already
                ' holds 0.
                If (Me.idField.Equals(value) <> true) Then
                    Me.idField = value
                    Me.RaisePropertyChanged("id")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property lienCorrespondence() As String
            Get
                Return Me.lienCorrespondenceField
            End Get
            Set
                If (Object.ReferenceEquals(Me.lienCorrespondenceField, value) <> true) Then
                    Me.lienCorrespondenceField = value
                    Me.RaisePropertyChanged("lienCorrespondence")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property lienPartner() As Boolean
            Get
                Return Me.lienPartnerField
            End Get
            Set
                If (Me.lienPartnerField.Equals(value) <> true) Then
                    Me.lienPartnerField = value
                    Me.RaisePropertyChanged("lienPartner")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property lienReturnService() As Boolean
            Get
                Return Me.lienReturnServiceField
            End Get
            Set
                If (Me.lienReturnServiceField.Equals(value) <> true) Then
                    Me.lienReturnServiceField = value
                    Me.RaisePropertyChanged("lienReturnService")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property lienReturnServiceType() As String
            Get
                Return Me.lienReturnServiceTypeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.lienReturnServiceTypeField, value) <> true) Then
                    Me.lienReturnServiceTypeField = value
                    Me.RaisePropertyChanged("lienReturnServiceType")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property partnerName() As String
            Get
                Return Me.partnerNameField
            End Get
            Set
                ' The contract element is named partnerName with this casing; XML element names
                ' are case-sensitive, so a sender writing PartnerName would not fill this member
                ' and the value would land in ExtensionData instead.
                If (Object.ReferenceEquals(Me.partnerNameField, value) <> true) Then
                    Me.partnerNameField = value
                    Me.RaisePropertyChanged("partnerName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property surveyCorrespondence() As String
            Get
                Return Me.surveyCorrespondenceField
            End Get
            Set
                If (Object.ReferenceEquals(Me.surveyCorrespondenceField, value) <> true) Then
                    Me.surveyCorrespondenceField = value
                    Me.RaisePropertyChanged("surveyCorrespondence")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property surveyPartner() As Boolean
            Get
                Return Me.surveyPartnerField
            End Get
            Set
                If (Me.surveyPartnerField.Equals(value) <> true) Then
                    Me.surveyPartnerField = value
                    Me.RaisePropertyChanged("surveyPartner")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property surveyReturnService() As Boolean
            Get
                Return Me.surveyReturnServiceField
            End Get
            Set
                If (Me.surveyReturnServiceField.Equals(value) <> true) Then
                    Me.surveyReturnServiceField = value
                    Me.RaisePropertyChanged("surveyReturnService")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property surveyReturnServiceType() As String
            Get
                Return Me.surveyReturnServiceTypeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.surveyReturnServiceTypeField, value) <> true) Then
                    Me.surveyReturnServiceTypeField = value
                    Me.RaisePropertyChanged("surveyReturnServiceType")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property titleCorrespondence() As String
            Get
                Return Me.titleCorrespondenceField
            End Get
            Set
                If (Object.ReferenceEquals(Me.titleCorrespondenceField, value) <> true) Then
                    Me.titleCorrespondenceField = value
                    Me.RaisePropertyChanged("titleCorrespondence")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property titlePartner() As Boolean
            Get
                Return Me.titlePartnerField
            End Get
            Set
                If (Me.titlePartnerField.Equals(value) <> true) Then
                    Me.titlePartnerField = value
                    Me.RaisePropertyChanged("titlePartner")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property titleReturnService() As Boolean
            Get
                Return Me.titleReturnServiceField
            End Get
            Set
                If (Me.titleReturnServiceField.Equals(value) <> true) Then
                    Me.titleReturnServiceField = value
                    Me.RaisePropertyChanged("titleReturnService")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property titleReturnServiceType() As String
            Get
                Return Me.titleReturnServiceTypeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.titleReturnServiceTypeField, value) <> true) Then
                    Me.titleReturnServiceTypeField = value
                    Me.RaisePropertyChanged("titleReturnServiceType")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Visual Basic stores the subscribers of this event in a hidden field named
        ''' PropertyChangedEvent, which RaisePropertyChanged reads directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so that other parts of this Partial class and derived classes can raise
        ''' notifications with the same pattern.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the delegate into a local first means a handler removed on another thread
            ' between the test and the call cannot leave a null reference to invoke.
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChangedHandler) Is Nothing) Then
                ' Handlers run synchronously on the setter's thread after the field is assigned;
                ' an exception from a handler reaches the setter's caller with the new value
                ' already stored.
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CollaborationFileDetails", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Partial Public Class CollaborationFileDetails
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' CollaborationFileDetails ties a file, identified by FILENO, CCMasterID and ClientID, to
        ''' an agent given by numeric id, text identifier and name. Its extension field stays out of
        ''' field-based serialization for the same reason as in tlkpOutsidePartner.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AgentNameField As String
        
        ''' <summary>
        ''' CCMasterID is a Long while ClientID and CollaborationAgentID are Integers, so the wire
        ''' values must fit those ranges; a CCMasterID copied into an Integer elsewhere can
        ''' overflow.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCMasterIDField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CollabAgentIdentifierField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CollaborationAgentIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FILENOField As String
        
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
        ''' Ordinal ordering puts AgentName first and places CollabAgentIdentifier before
        ''' CollaborationAgentID, because "A" sorts before "o" after the shared prefix.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AgentName() As String
            Get
                Return Me.AgentNameField
            End Get
            Set
                ' Reference comparison again: equal agent names held in different string instances
                ' still raise AgentName.
                If (Object.ReferenceEquals(Me.AgentNameField, value) <> true) Then
                    Me.AgentNameField = value
                    Me.RaisePropertyChanged("AgentName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CCMasterID() As Long
            Get
                Return Me.CCMasterIDField
            End Get
            Set
                ' Long.Equals compares the numeric value, so only a different id raises
                ' CCMasterID.
                If (Me.CCMasterIDField.Equals(value) <> true) Then
                    Me.CCMasterIDField = value
                    Me.RaisePropertyChanged("CCMasterID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClientID() As Integer
            Get
                Return Me.ClientIDField
            End Get
            Set
                If (Me.ClientIDField.Equals(value) <> true) Then
                    Me.ClientIDField = value
                    Me.RaisePropertyChanged("ClientID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CollabAgentIdentifier() As String
            Get
                Return Me.CollabAgentIdentifierField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CollabAgentIdentifierField, value) <> true) Then
                    Me.CollabAgentIdentifierField = value
                    Me.RaisePropertyChanged("CollabAgentIdentifier")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CollaborationAgentID() As Integer
            Get
                Return Me.CollaborationAgentIDField
            End Get
            Set
                ' A fresh instance already holds 0, so assigning 0 raises nothing; any other value
                ' raises CollaborationAgentID once.
                If (Me.CollaborationAgentIDField.Equals(value) <> true) Then
                    Me.CollaborationAgentIDField = value
                    Me.RaisePropertyChanged("CollaborationAgentID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FILENO() As String
            Get
                Return Me.FILENOField
            End Get
            Set
                ' FILENO is all uppercase and is matched case-sensitively on the wire, unlike the
                ' FileNo member of uspSearchForInformantFile_Result.
                If (Object.ReferenceEquals(Me.FILENOField, value) <> true) Then
                    Me.FILENOField = value
                    Me.RaisePropertyChanged("FILENO")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each class declares its own event and raiser, so subscribing to one instance never
        ''' receives another instance's or another type's notifications.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChangedHandler) Is Nothing) Then
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="uspSearchforFile_Result", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Partial Public Class uspSearchforFile_Result
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' uspSearchforFile_Result is one row of a file search: FILENO, the numeric ids, BSLASTNAME
        ''' and the street, city and state parts of an address as separate strings. The extension
        ''' field is excluded from field-based serialization like the others.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSLASTNAMEField As String
        
        ''' <summary>
        ''' Defaults to 0 when a row omits this member, so 0 here can mean either a missing value or
        ''' a real id of 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCMasterIDField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FILENOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROPCITYField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROPSTATEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROPSTREETField As String
        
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
        Public Property BSLASTNAME() As String
            Get
                Return Me.BSLASTNAMEField
            End Get
            Set
                ' A Nothing BSLASTNAME assigned over Nothing raises no event, because
                ' ReferenceEquals(Nothing, Nothing) is True.
                If (Object.ReferenceEquals(Me.BSLASTNAMEField, value) <> true) Then
                    Me.BSLASTNAMEField = value
                    Me.RaisePropertyChanged("BSLASTNAME")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CCMasterID() As Long
            Get
                Return Me.CCMasterIDField
            End Get
            Set
                If (Me.CCMasterIDField.Equals(value) <> true) Then
                    Me.CCMasterIDField = value
                    Me.RaisePropertyChanged("CCMasterID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClientID() As Integer
            Get
                Return Me.ClientIDField
            End Get
            Set
                If (Me.ClientIDField.Equals(value) <> true) Then
                    Me.ClientIDField = value
                    Me.RaisePropertyChanged("ClientID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FILENO() As String
            Get
                Return Me.FILENOField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FILENOField, value) <> true) Then
                    Me.FILENOField = value
                    Me.RaisePropertyChanged("FILENO")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' PROPCITY, PROPSTATE and PROPSTREET are independent strings; nothing here joins or
        ''' validates them, so any of them may be Nothing or empty on its own.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROPCITY() As String
            Get
                Return Me.PROPCITYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PROPCITYField, value) <> true) Then
                    Me.PROPCITYField = value
                    Me.RaisePropertyChanged("PROPCITY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROPSTATE() As String
            Get
                Return Me.PROPSTATEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PROPSTATEField, value) <> true) Then
                    Me.PROPSTATEField = value
                    Me.RaisePropertyChanged("PROPSTATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROPSTREET() As String
            Get
                Return Me.PROPSTREETField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PROPSTREETField, value) <> true) Then
                    Me.PROPSTREETField = value
                    Me.RaisePropertyChanged("PROPSTREET")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Same copy-then-test pattern as the other types, protecting against a handler being
            ' detached between the check and the call.
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChangedHandler) Is Nothing) Then
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="uspSearchForInformantFile_Result", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Partial Public Class uspSearchForInformantFile_Result
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' uspSearchForInformantFile_Result is one row of a different search: ids, client name,
        ''' file number, a status string and a single address string. Its extension field is
        ''' excluded from field-based serialization like the others.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCMasterIDField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FileNoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StatusField As String
        
        ''' <summary>
        ''' The lowercase name clientid is a distinct contract member from ClientID in the other
        ''' types; code copying between these types must map the names explicitly.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private clientidField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private propertyaddressField As String
        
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
        Public Property CCMasterID() As Long
            Get
                Return Me.CCMasterIDField
            End Get
            Set
                If (Me.CCMasterIDField.Equals(value) <> true) Then
                    Me.CCMasterIDField = value
                    Me.RaisePropertyChanged("CCMasterID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClientName() As String
            Get
                Return Me.ClientNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ClientNameField, value) <> true) Then
                    Me.ClientNameField = value
                    Me.RaisePropertyChanged("ClientName")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' FileNo differs in case from FILENO elsewhere, so the element names differ on the wire
        ''' and values are not interchangeable by name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FileNo() As String
            Get
                Return Me.FileNoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FileNoField, value) <> true) Then
                    Me.FileNoField = value
                    Me.RaisePropertyChanged("FileNo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Status() As String
            Get
                Return Me.StatusField
            End Get
            Set
                ' Status is free text compared by reference; nothing here restricts its values.
                If (Object.ReferenceEquals(Me.StatusField, value) <> true) Then
                    Me.StatusField = value
                    Me.RaisePropertyChanged("Status")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Because lowercase names sort last in ordinal order, clientid and propertyaddress follow
        ''' Status on the wire even though they hold core identifying data.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property clientid() As Integer
            Get
                Return Me.clientidField
            End Get
            Set
                If (Me.clientidField.Equals(value) <> true) Then
                    Me.clientidField = value
                    Me.RaisePropertyChanged("clientid")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The address arrives as one string here rather than the street, city and state parts used
        ''' by uspSearchforFile_Result.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property propertyaddress() As String
            Get
                Return Me.propertyaddressField
            End Get
            Set
                If (Object.ReferenceEquals(Me.propertyaddressField, value) <> true) Then
                    Me.propertyaddressField = value
                    Me.RaisePropertyChanged("propertyaddress")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChangedHandler) Is Nothing) Then
                ' Listeners receive this instance as sender and the property name in the
                ' arguments; they must read the new value from the instance, since the arguments
                ' carry no old or new value.
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
