' Four data contract classes carry records between a service and this client: shipping label data
' (carrier, service type, charges, tracking number), uspGetTrackingItemsByCCMasterID_Result
' entries, cloud account details, and a TitleSearch order with its array of TitleSearchContent
' items. In each class, private backing fields sit behind public properties marked as data
' members, so the DataContractSerializer reads and writes the properties by name and the fields
' stay hidden. Each setter compares the incoming value with the stored one. Only when they differ
' does it store the value and then raise PropertyChanged with the property's own name, so bound
' views see the new value. Elements the service sends that a contract does not declare are kept in
' ExtensionData and written back on the next send. The classes share no state and need no call
' order; each instance is a plain container.
Option Strict On
Option Explicit On


Namespace ccLink
    
    ''' <summary>
    ''' The serializer matches incoming elements by the contract Name and namespace given here, not
    ''' by the class name. Renaming the class leaves the wire format unchanged, but editing Name or
    ''' the namespace stops matching with the service. DebuggerStepThrough makes the debugger step
    ''' over these accessors. Serializable also lets field-based formatters such as BinaryFormatter
    ''' store the private fields.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="tblShippingLabel", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Public Class tblShippingLabel
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps this out of field-based formatters. The DataContractSerializer
        ''' reaches it only through the ExtensionData property, where it holds members that were
        ''' received but are not declared in this contract.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a field-based formatter accept a stream that lacks this field. The
        ''' field is left at its default (Nothing for strings, 0 for numbers, no value for
        ''' nullables) instead of failing. Every field below carries it for the same reason.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BaseChargeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BillingWeightField As String
        
        ''' <summary>
        ''' A plain Long, not nullable: if the message omits CCMasterId the value stays 0, so 0
        ''' cannot be told apart from a missing id.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCMasterIdField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CarrierField As String
        
        ''' <summary>
        ''' Nullable, so a label with no cancellation carries no date instead of a default Date;
        ''' callers test HasValue to tell the two cases apart.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DateCanceledField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DateShippingLabelGeneratedField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FuelSurchargeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NetChargeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NoofPackagesField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ServiceTypeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StatusField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TotalSurchargeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TrackingNoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UserIdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private idField As Integer
        
        ''' <summary>
        ''' The DataContractSerializer creates instances without running this constructor. Any
        ''' initialisation placed here would reach objects created in code but not objects received
        ''' from the service.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Unlike the data properties, this one raises no PropertyChanged, so replacing the
        ''' extension data is invisible to bound views. The serializer fills it while reading and
        ''' writes its contents back out when this object is sent again.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With no Name given, the wire name is the property name itself, so renaming BaseCharge
        ''' renames the element the service must send. BaseCharge, FuelSurcharge, NetCharge and
        ''' TotalSurcharge are strings: no arithmetic or format check happens here, whatever text
        ''' arrives is stored, and any sum or comparison must parse it first.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BaseCharge() As String
            Get
                Return Me.BaseChargeField
            End Get
            Set
                ' Strings are compared by reference, not by content. Assigning Nothing over
                ' Nothing raises nothing, but a string built at run time with the same text as the
                ' stored one, say "12.50" over "12.50", is a different reference and still raises
                ' PropertyChanged.
                If (Object.ReferenceEquals(Me.BaseChargeField, value) <> true) Then
                    Me.BaseChargeField = value
                    ' The field is assigned before the event is raised, so a handler that reads
                    ' BaseCharge back sees the new value; every setter in this file keeps that
                    ' order.
                    Me.RaisePropertyChanged("BaseCharge")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BillingWeight() As String
            Get
                Return Me.BillingWeightField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BillingWeightField, value) <> true) Then
                    Me.BillingWeightField = value
                    Me.RaisePropertyChanged("BillingWeight")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CCMasterId() As Long
            Get
                Return Me.CCMasterIdField
            End Get
            Set
                ' Long.Equals compares values, so assigning 42 when 42 is already stored changes
                ' nothing and raises no event.
                If (Me.CCMasterIdField.Equals(value) <> true) Then
                    Me.CCMasterIdField = value
                    Me.RaisePropertyChanged("CCMasterId")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Carrier() As String
            Get
                Return Me.CarrierField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CarrierField, value) <> true) Then
                    Me.CarrierField = value
                    Me.RaisePropertyChanged("Carrier")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DateCanceled() As System.Nullable(Of Date)
            Get
                Return Me.DateCanceledField
            End Get
            Set
                ' Nullable Equals treats two empty values as equal and an empty value as unequal
                ' to any date. Clearing an already cleared DateCanceled is silent, while clearing
                ' a set one raises DateCanceled. Dates compare by ticks only, so two values that
                ' differ just in Kind count as equal and raise nothing.
                If (Me.DateCanceledField.Equals(value) <> true) Then
                    Me.DateCanceledField = value
                    Me.RaisePropertyChanged("DateCanceled")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DateShippingLabelGenerated() As System.Nullable(Of Date)
            Get
                Return Me.DateShippingLabelGeneratedField
            End Get
            Set
                If (Me.DateShippingLabelGeneratedField.Equals(value) <> true) Then
                    Me.DateShippingLabelGeneratedField = value
                    Me.RaisePropertyChanged("DateShippingLabelGenerated")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FuelSurcharge() As String
            Get
                Return Me.FuelSurchargeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FuelSurchargeField, value) <> true) Then
                    Me.FuelSurchargeField = value
                    Me.RaisePropertyChanged("FuelSurcharge")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NetCharge() As String
            Get
                Return Me.NetChargeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NetChargeField, value) <> true) Then
                    Me.NetChargeField = value
                    Me.RaisePropertyChanged("NetCharge")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' An empty NoofPackages means no count was sent. Nothing here bounds the number, so zero
        ''' or negative counts pass through unchanged.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NoofPackages() As System.Nullable(Of Integer)
            Get
                Return Me.NoofPackagesField
            End Get
            Set
                If (Me.NoofPackagesField.Equals(value) <> true) Then
                    Me.NoofPackagesField = value
                    Me.RaisePropertyChanged("NoofPackages")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ServiceType() As String
            Get
                Return Me.ServiceTypeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ServiceTypeField, value) <> true) Then
                    Me.ServiceTypeField = value
                    Me.RaisePropertyChanged("ServiceType")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Status is free text, and any string is accepted. Nothing and the empty string count as
        ''' different values here because ReferenceEquals of the two is False, so switching between
        ''' them raises Status.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Status() As String
            Get
                Return Me.StatusField
            End Get
            Set
                If (Object.ReferenceEquals(Me.StatusField, value) <> true) Then
                    Me.StatusField = value
                    Me.RaisePropertyChanged("Status")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TotalSurcharge() As String
            Get
                Return Me.TotalSurchargeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TotalSurchargeField, value) <> true) Then
                    Me.TotalSurchargeField = value
                    Me.RaisePropertyChanged("TotalSurcharge")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' TrackingNo is kept as text, so leading zeros and letters survive the round trip
        ''' unaltered.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TrackingNo() As String
            Get
                Return Me.TrackingNoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TrackingNoField, value) <> true) Then
                    Me.TrackingNoField = value
                    Me.RaisePropertyChanged("TrackingNo")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UserId() As String
            Get
                Return Me.UserIdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UserIdField, value) <> true) Then
                    Me.UserIdField = value
                    Me.RaisePropertyChanged("UserId")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Without Order attributes the serializer emits members in ordinal name order, where
        ''' uppercase letters sort before lowercase. This lowercase id therefore comes after UserId,
        ''' matching the field order above. Elements that arrive out of this order are not matched
        ''' to their properties.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
        ''' Handlers run synchronously on whichever thread calls the setter, so a setter called off
        ''' the UI thread raises the event on that thread.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so setters cost only the comparison
        ''' on objects nobody has subscribed to, including objects being filled by the serializer.
        ''' The name passed must match the property name exactly, case included, or listeners
        ''' waiting for that property do not refresh.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Same pattern as tblShippingLabel with five members: two strings, two nullable dates and a
    ''' nullable Long. Every member can arrive empty without leaving a misleading default.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="uspGetTrackingItemsByCCMasterID_Result", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Public Class uspGetTrackingItemsByCCMasterID_Result
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OPERNAMEField As String
        
        ''' <summary>
        ''' TACTEDDATE and TACTSTDATE are independent nullable dates. Nothing here orders them or
        ''' requires one when the other is set.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TACTEDDATEField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TACTSTDATEField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TRAKNAMEField As String
        
        ''' <summary>
        ''' Unlike the Long ids of the other classes, trackactid is nullable, so an entry can arrive
        ''' with no id at all; HasValue must be checked before the value is used as a key.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private trackactidField As System.Nullable(Of Long)
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OPERNAME() As String
            Get
                Return Me.OPERNAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.OPERNAMEField, value) <> true) Then
                    Me.OPERNAMEField = value
                    Me.RaisePropertyChanged("OPERNAME")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TACTEDDATE() As System.Nullable(Of Date)
            Get
                Return Me.TACTEDDATEField
            End Get
            Set
                If (Me.TACTEDDATEField.Equals(value) <> true) Then
                    Me.TACTEDDATEField = value
                    Me.RaisePropertyChanged("TACTEDDATE")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TACTSTDATE() As System.Nullable(Of Date)
            Get
                Return Me.TACTSTDATEField
            End Get
            Set
                If (Me.TACTSTDATEField.Equals(value) <> true) Then
                    Me.TACTSTDATEField = value
                    Me.RaisePropertyChanged("TACTSTDATE")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TRAKNAME() As String
            Get
                Return Me.TRAKNAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TRAKNAMEField, value) <> true) Then
                    Me.TRAKNAMEField = value
                    Me.RaisePropertyChanged("TRAKNAME")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' In ordinal order the lowercase trackactid sorts after the four uppercase names, so it is
        ''' the last member written and the last one read.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property trackactid() As System.Nullable(Of Long)
            Get
                Return Me.trackactidField
            End Get
            Set
                If (Me.trackactidField.Equals(value) <> true) Then
                    Me.trackactidField = value
                    Me.RaisePropertyChanged("trackactid")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds an account name, an account key and two container names as plain strings. The key gets
    ''' no special handling: it is serialized, stored and announced through PropertyChanged exactly
    ''' like the container names.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="tblCloudAccountInfo", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Public Class tblCloudAccountInfo
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' This class spells its key Id with a capital I, unlike the id of the other classes.
        ''' Member names are case-sensitive on the wire, so the two spellings are different
        ''' elements.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cloudAccountKeyField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cloudAccountNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cloudBackupContainerField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cloudBlobContainerField As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Id() As Integer
            Get
                Return Me.IdField
            End Get
            Set
                If (Me.IdField.Equals(value) <> true) Then
                    Me.IdField = value
                    Me.RaisePropertyChanged("Id")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Id sorts first because uppercase precedes lowercase. The four cloud members follow
        ''' alphabetically: cloudAccountKey before cloudAccountName (K before N), then
        ''' cloudBackupContainer before cloudBlobContainer (a before l).
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cloudAccountKey() As String
            Get
                Return Me.cloudAccountKeyField
            End Get
            Set
                If (Object.ReferenceEquals(Me.cloudAccountKeyField, value) <> true) Then
                    Me.cloudAccountKeyField = value
                    Me.RaisePropertyChanged("cloudAccountKey")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cloudAccountName() As String
            Get
                Return Me.cloudAccountNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.cloudAccountNameField, value) <> true) Then
                    Me.cloudAccountNameField = value
                    Me.RaisePropertyChanged("cloudAccountName")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cloudBackupContainer() As String
            Get
                Return Me.cloudBackupContainerField
            End Get
            Set
                If (Object.ReferenceEquals(Me.cloudBackupContainerField, value) <> true) Then
                    Me.cloudBackupContainerField = value
                    Me.RaisePropertyChanged("cloudBackupContainer")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cloudBlobContainer() As String
            Get
                Return Me.cloudBlobContainerField
            End Get
            Set
                If (Object.ReferenceEquals(Me.cloudBlobContainerField, value) <> true) Then
                    Me.cloudBlobContainerField = value
                    Me.RaisePropertyChanged("cloudBlobContainer")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' TitleSearch uses a different contract namespace from the three classes above. Its elements
    ''' are matched under that namespace, and a same-named type under the other namespace would not
    ''' deserialize into it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TitleSearch", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.Model.TelteNex"),  _
     System.SerializableAttribute()>  _
    Public Class TitleSearch
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' AttachedDocStorageID and CloudStorageId are separate nullable Longs; either may be empty
        ''' regardless of the other, and nothing here ties them together.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AttachedDocStorageIDField As System.Nullable(Of Long)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCMasterIDField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CloudStorageIdField As System.Nullable(Of Long)
        
        ''' <summary>
        ''' CreateDatetime is a non-nullable Date, so an omitted value leaves Date.MinValue in place
        ''' of an empty one. NeedByDate, by contrast, is a string and is neither parsed nor
        ''' validated here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreateDatetimeField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DocumentIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DocumentTypeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DocumentnameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NeedByDateField As String
        
        ''' <summary>
        ''' OrderID, OrderNumber and ParentOrderID are all text. Nothing in this class resolves a
        ''' ParentOrderID to another TitleSearch instance or checks that it differs from OrderID.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OrderIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OrderNumberField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OrderStatusField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ParentOrderIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PartnerInvoiceNumberField As String
        
        ''' <summary>
        ''' Price is text like the shipping charges, with no currency, scale or format enforced.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PriceField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RequestTypeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UserNoteField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UseridField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private idField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private partnerField As String
        
        ''' <summary>
        ''' An absent searchContent element leaves this Nothing, which is different from an empty
        ''' array, so code iterating it has to handle both.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private searchContentField() As TitleSearchContent
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AttachedDocStorageID() As System.Nullable(Of Long)
            Get
                Return Me.AttachedDocStorageIDField
            End Get
            Set
                If (Me.AttachedDocStorageIDField.Equals(value) <> true) Then
                    Me.AttachedDocStorageIDField = value
                    Me.RaisePropertyChanged("AttachedDocStorageID")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CloudStorageId() As System.Nullable(Of Long)
            Get
                Return Me.CloudStorageIdField
            End Get
            Set
                If (Me.CloudStorageIdField.Equals(value) <> true) Then
                    Me.CloudStorageIdField = value
                    Me.RaisePropertyChanged("CloudStorageId")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CreateDatetime() As Date
            Get
                Return Me.CreateDatetimeField
            End Get
            Set
                If (Me.CreateDatetimeField.Equals(value) <> true) Then
                    Me.CreateDatetimeField = value
                    Me.RaisePropertyChanged("CreateDatetime")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DocumentID() As String
            Get
                Return Me.DocumentIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DocumentIDField, value) <> true) Then
                    Me.DocumentIDField = value
                    Me.RaisePropertyChanged("DocumentID")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DocumentType() As String
            Get
                Return Me.DocumentTypeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DocumentTypeField, value) <> true) Then
                    Me.DocumentTypeField = value
                    Me.RaisePropertyChanged("DocumentType")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Ordinal order places DocumentType before Documentname because uppercase T sorts before
        ''' lowercase n, which is why the fields above appear in that sequence.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Documentname() As String
            Get
                Return Me.DocumentnameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DocumentnameField, value) <> true) Then
                    Me.DocumentnameField = value
                    Me.RaisePropertyChanged("Documentname")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' NeedByDate is returned exactly as received; comparing it with CreateDatetime requires
        ''' parsing the text first.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NeedByDate() As String
            Get
                Return Me.NeedByDateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NeedByDateField, value) <> true) Then
                    Me.NeedByDateField = value
                    Me.RaisePropertyChanged("NeedByDate")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OrderID() As String
            Get
                Return Me.OrderIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.OrderIDField, value) <> true) Then
                    Me.OrderIDField = value
                    Me.RaisePropertyChanged("OrderID")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OrderNumber() As String
            Get
                Return Me.OrderNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.OrderNumberField, value) <> true) Then
                    Me.OrderNumberField = value
                    Me.RaisePropertyChanged("OrderNumber")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OrderStatus() As String
            Get
                Return Me.OrderStatusField
            End Get
            Set
                If (Object.ReferenceEquals(Me.OrderStatusField, value) <> true) Then
                    Me.OrderStatusField = value
                    Me.RaisePropertyChanged("OrderStatus")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ParentOrderID() As String
            Get
                Return Me.ParentOrderIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ParentOrderIDField, value) <> true) Then
                    Me.ParentOrderIDField = value
                    Me.RaisePropertyChanged("ParentOrderID")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PartnerInvoiceNumber() As String
            Get
                Return Me.PartnerInvoiceNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PartnerInvoiceNumberField, value) <> true) Then
                    Me.PartnerInvoiceNumberField = value
                    Me.RaisePropertyChanged("PartnerInvoiceNumber")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Price() As String
            Get
                Return Me.PriceField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PriceField, value) <> true) Then
                    Me.PriceField = value
                    Me.RaisePropertyChanged("Price")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RequestType() As String
            Get
                Return Me.RequestTypeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RequestTypeField, value) <> true) Then
                    Me.RequestTypeField = value
                    Me.RaisePropertyChanged("RequestType")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UserNote() As String
            Get
                Return Me.UserNoteField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UserNoteField, value) <> true) Then
                    Me.UserNoteField = value
                    Me.RaisePropertyChanged("UserNote")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' This class spells the member Userid, while tblShippingLabel uses UserId. Because the
        ''' wire names differ by case, moving a value between the two classes needs an explicit
        ''' mapping.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Userid() As String
            Get
                Return Me.UseridField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UseridField, value) <> true) Then
                    Me.UseridField = value
                    Me.RaisePropertyChanged("Userid")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
        ''' Ordinal order puts UserNote before Userid (N before i), then the lowercase id, partner
        ''' and searchContent last, since i, p and s follow in that order.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property partner() As String
            Get
                Return Me.partnerField
            End Get
            Set
                If (Object.ReferenceEquals(Me.partnerField, value) <> true) Then
                    Me.partnerField = value
                    Me.RaisePropertyChanged("partner")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property searchContent() As TitleSearchContent()
            Get
                Return Me.searchContentField
            End Get
            Set
                ' Only assigning a different array raises searchContent. Changing an element
                ' inside the current array, or assigning the same array again, raises nothing, so
                ' views bound to it are not told about in-place edits.
                If (Object.ReferenceEquals(Me.searchContentField, value) <> true) Then
                    Me.searchContentField = value
                    Me.RaisePropertyChanged("searchContent")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected rather than Private, so a derived class can announce changes to properties it
        ''' adds through the same PropertyChanged event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
