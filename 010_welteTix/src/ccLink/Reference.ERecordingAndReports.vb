' Defines five data contracts that carry e-recording entries, search and per-file rate report
' rows, required payoff entries and a reduced file record between this client and a service
' through the DataContractSerializer. Each class has the same shape: private backing fields,
' public properties marked as data members, an ExtensionData slot and a PropertyChanged event.
' Every data-member setter compares the incoming value with the stored one and raises
' PropertyChanged only after it assigns a different value. No class here checks, calculates or
' converts anything, so the values are exactly what was deserialized or assigned.
Namespace ccLink
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ERecording", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.Model.TelteNex"),  _
     System.SerializableAttribute()>  _
    Partial Public Class ERecording
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds the XML elements the serializer read but could not match to any data member of
        ''' ERecording, so they are written back out when the object is serialized again.
        ''' NonSerialized keeps this holder out of the runtime serialization that the Serializable
        ''' attribute enables; only the data contract path carries it.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets runtime (non data contract) deserialization accept a stream that
        ''' lacks this field, leaving it at its default, here 0, instead of failing. The same
        ''' applies to every field in this file that carries the attribute.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCMasterIDField As Long
        
        ''' <summary>
        ''' Nullable here, while PerFileRates.ClientID is a String and
        ''' CCMasterWithLimitedInfo.ClientID is a plain Integer, so code that copies a client id
        ''' between these contracts must convert it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientIDField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CloudStorageIdField As System.Nullable(Of Long)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreateDatetimeField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DocumentIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DocumentTypeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DocumentnameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InvoiceTypeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OrderIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OrderStatusField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PartnerField As String
        
        ''' <summary>
        ''' Price is text in this contract, whereas the report contracts below hold their amounts as
        ''' Decimal, so any arithmetic on it needs an explicit parse.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PriceField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecordableSequenceIdentifierField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RejectionReasonField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UseridField As String
        
        ''' <summary>
        ''' The lowercase name changes where the member sits on the wire. With no Order set, the
        ''' serializer sorts members ordinally, so id comes after Userid.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private idField As Integer
        
        ''' <summary>
        ''' Browsable(false) hides this property from property grids and designers. It is only the
        ''' serializer's store for unknown elements and should not be edited by hand.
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
        ''' DataMember without a Name uses the property name as the element name, so renaming this
        ''' property changes the wire contract and breaks matching with the service.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CCMasterID() As Long
            Get
                Return Me.CCMasterIDField
            End Get
            Set
                ' Long.Equals compares by value. Assigning the value already held is a no-op and
                ' raises no event, which keeps bound controls from refreshing for nothing.
                If (Me.CCMasterIDField.Equals(value) <> true) Then
                    Me.CCMasterIDField = value
                    Me.RaisePropertyChanged("CCMasterID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClientID() As System.Nullable(Of Integer)
            Get
                Return Me.ClientIDField
            End Get
            Set
                ' Nullable.Equals treats two empty values as equal and compares the contained
                ' integers otherwise. For example, Nothing to Nothing raises no event, Nothing to
                ' 5 raises one, and 5 to 5 raises none.
                If (Me.ClientIDField.Equals(value) <> true) Then
                    Me.ClientIDField = value
                    Me.RaisePropertyChanged("ClientID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CreateDatetime() As Date
            Get
                Return Me.CreateDatetimeField
            End Get
            Set
                ' DateTime.Equals compares ticks only, so a new value that differs from the stored
                ' one only in Kind (local versus UTC) counts as equal. It is not stored, and the
                ' old Kind is kept.
                If (Me.CreateDatetimeField.Equals(value) <> true) Then
                    Me.CreateDatetimeField = value
                    Me.RaisePropertyChanged("CreateDatetime")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DocumentID() As String
            Get
                Return Me.DocumentIDField
            End Get
            Set
                ' String properties compare references, not text. Assigning the same instance or
                ' Nothing over Nothing is skipped, but an equal string from a different instance,
                ' such as one read back from a text box, is stored and raises PropertyChanged.
                If (Object.ReferenceEquals(Me.DocumentIDField, value) <> true) Then
                    Me.DocumentIDField = value
                    Me.RaisePropertyChanged("DocumentID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InvoiceType() As String
            Get
                Return Me.InvoiceTypeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.InvoiceTypeField, value) <> true) Then
                    Me.InvoiceTypeField = value
                    Me.RaisePropertyChanged("InvoiceType")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        Public Property Price() As String
            Get
                Return Me.PriceField
            End Get
            Set
                ' The reference comparison applies here too: "10.00" replaced by a separately
                ' built "10.00" still raises an event, because the check never looks at the
                ' characters.
                If (Object.ReferenceEquals(Me.PriceField, value) <> true) Then
                    Me.PriceField = value
                    Me.RaisePropertyChanged("Price")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RecordableSequenceIdentifier() As String
            Get
                Return Me.RecordableSequenceIdentifierField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RecordableSequenceIdentifierField, value) <> true) Then
                    Me.RecordableSequenceIdentifierField = value
                    Me.RaisePropertyChanged("RecordableSequenceIdentifier")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RejectionReason() As String
            Get
                Return Me.RejectionReasonField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RejectionReasonField, value) <> true) Then
                    Me.RejectionReasonField = value
                    Me.RaisePropertyChanged("RejectionReason")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property id() As Integer
            Get
                Return Me.idField
            End Get
            Set
                ' The event name passed must match the property name exactly, including its
                ' lowercase first letter, or handlers filtering on "id" will not see the change.
                If (Me.idField.Equals(value) <> true) Then
                    Me.idField = value
                    Me.RaisePropertyChanged("id")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Raised after the backing field is assigned, so a handler that reads the property sees
        ''' the new value.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so setting properties on an
        ''' instance nobody listens to costs only the comparison. Protected lets a derived class
        ''' raise the notification for its own members.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SearchesGeneralReport", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.Model.TelteNex"),  _
     System.SerializableAttribute()>  _
    Partial Public Class SearchesGeneralReport
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Same round-trip holder as in ERecording, kept separately for each instance of this
        ''' report row.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' With no Order given, the serializer writes members ordinally: Count, EarningsByCount,
        ''' Partner, UnitPrice. That matches the field order here, so an added member must follow
        ''' the same ordering to line up with what the service sends.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CountField As Integer
        
        ''' <summary>
        ''' EarningsByCount and UnitPrice are stored independently of Count. Nothing here keeps
        ''' EarningsByCount equal to Count times UnitPrice, so a caller that changes one must update
        ''' the others itself.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EarningsByCountField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PartnerField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UnitPriceField As Decimal
        
        ''' <summary>
        ''' Hidden from designers for the same reason as in ERecording. Replacing it with Nothing
        ''' drops any unknown elements before the next serialization.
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
        Public Property Count() As Integer
            Get
                Return Me.CountField
            End Get
            Set
                ' Integer.Equals is a plain value comparison, so Count 0 set to 0 raises nothing,
                ' while 0 to 3 stores 3 and raises one event.
                If (Me.CountField.Equals(value) <> true) Then
                    Me.CountField = value
                    Me.RaisePropertyChanged("Count")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EarningsByCount() As Decimal
            Get
                Return Me.EarningsByCountField
            End Get
            Set
                ' Decimal.Equals compares numerically, ignoring scale. Setting 2.5 over a stored
                ' 2.50 counts as equal, so the field keeps 2.50 with its two decimal places and no
                ' event is raised.
                If (Me.EarningsByCountField.Equals(value) <> true) Then
                    Me.EarningsByCountField = value
                    Me.RaisePropertyChanged("EarningsByCount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Partner() As String
            Get
                Return Me.PartnerField
            End Get
            Set
                ' A reference comparison like the other string setters: an equal partner name from
                ' a different string instance still counts as a change and notifies listeners.
                If (Object.ReferenceEquals(Me.PartnerField, value) <> true) Then
                    Me.PartnerField = value
                    Me.RaisePropertyChanged("Partner")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UnitPrice() As Decimal
            Get
                Return Me.UnitPriceField
            End Get
            Set
                ' The same scale-insensitive Decimal comparison as EarningsByCount: 3.0 over 3
                ' raises nothing and leaves the stored scale unchanged.
                If (Me.UnitPriceField.Equals(value) <> true) Then
                    Me.UnitPriceField = value
                    Me.RaisePropertyChanged("UnitPrice")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Subscribers are held by this instance. The runtime deserializer restores fields and not
        ''' event handlers, so listeners must be attached again after a copy is deserialized.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Called by each setter only after a real change, once per changed property, so a handler
        ''' sees one event for each assignment that altered a value.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="PerFileRates", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.Model.TelteNex"),  _
     System.SerializableAttribute()>  _
    Partial Public Class PerFileRates
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Unknown elements for a PerFileRates row are kept here between reading and writing it
        ''' back.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Long, unlike the Nullable client id in ERecording, so a row without this element
        ''' deserializes with 0 here and never with an empty value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCMasterIDField As Long
        
        ''' <summary>
        ''' ClientID is a String in this contract, so comparisons with the numeric ClientID of other
        ''' contracts here need a conversion. The setter compares references, like the other string
        ''' members.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientNameField As String
        
        ''' <summary>
        ''' Count, EarningsByCount and FileRate arrive as separate members. No code in this class
        ''' derives one from the others.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CountField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EarningsByCountField As Decimal
        
        ''' <summary>
        ''' FileRate is a Decimal, so the setter's Equals ignores trailing zeros: 15.00 assigned
        ''' over 15 is not stored and raises no event.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FileRateField As Decimal
        
        ''' <summary>
        ''' Hidden from property grids. It exists only so that members this class does not declare
        ''' survive a read followed by a write.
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
        Public Property CCMasterID() As Long
            Get
                Return Me.CCMasterIDField
            End Get
            Set
                ' A value comparison on Long: an unchanged id does not trigger PropertyChanged, so
                ' handlers can treat each event as a real change.
                If (Me.CCMasterIDField.Equals(value) <> true) Then
                    Me.CCMasterIDField = value
                    Me.RaisePropertyChanged("CCMasterID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClientID() As String
            Get
                Return Me.ClientIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ClientIDField, value) <> true) Then
                    Me.ClientIDField = value
                    Me.RaisePropertyChanged("ClientID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClientName() As String
            Get
                Return Me.ClientNameField
            End Get
            Set
                ' The reference comparison means reassigning the same ClientName object is free,
                ' while a freshly built equal string still notifies.
                If (Object.ReferenceEquals(Me.ClientNameField, value) <> true) Then
                    Me.ClientNameField = value
                    Me.RaisePropertyChanged("ClientName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Count() As Integer
            Get
                Return Me.CountField
            End Get
            Set
                ' As in SearchesGeneralReport, an unchanged Count is not reassigned and raises no
                ' event.
                If (Me.CountField.Equals(value) <> true) Then
                    Me.CountField = value
                    Me.RaisePropertyChanged("Count")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EarningsByCount() As Decimal
            Get
                Return Me.EarningsByCountField
            End Get
            Set
                ' Decimal equality ignores scale here as well, so 100.0 over 100 keeps the stored
                ' value and raises nothing.
                If (Me.EarningsByCountField.Equals(value) <> true) Then
                    Me.EarningsByCountField = value
                    Me.RaisePropertyChanged("EarningsByCount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FileRate() As Decimal
            Get
                Return Me.FileRateField
            End Get
            Set
                If (Me.FileRateField.Equals(value) <> true) Then
                    Me.FileRateField = value
                    Me.RaisePropertyChanged("FileRate")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Implements INotifyPropertyChanged for this report row so bound lists and grids can
        ''' refresh single cells when a value changes.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Creates a new PropertyChangedEventArgs for every raise and passes this instance as the
        ''' sender.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="PAYOFFSREQD", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Partial Public Class PAYOFFSREQD
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' This contract's namespace names a different model group from the other four classes, so
        ''' the service matches it separately. Changing the namespace string breaks deserialization
        ''' of this type.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' An empty value is a valid state: a payoff entry deserialized without a ClientID element
        ''' keeps Nothing, not 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientIDField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Ordinal member ordering puts POREQDDOC and POREQDITEM before PayoffReqdID, because
        ''' uppercase 'O' sorts before lowercase 'a'. That matches the field order here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private POREQDDOCField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private POREQDITEMField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PayoffReqdIDField As Integer
        
        ''' <summary>
        ''' Unknown elements sent for this payoff contract are kept here and written back on the
        ''' next serialization of the same instance.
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
        Public Property ClientID() As System.Nullable(Of Integer)
            Get
                Return Me.ClientIDField
            End Get
            Set
                ' Comparing Nothing with Nothing gives True, so clearing an already empty ClientID
                ' raises no event, while Nothing to 12 or 12 to Nothing raises one.
                If (Me.ClientIDField.Equals(value) <> true) Then
                    Me.ClientIDField = value
                    Me.RaisePropertyChanged("ClientID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property POREQDDOC() As String
            Get
                Return Me.POREQDDOCField
            End Get
            Set
                ' POREQDDOC is compared by reference like the other strings: the same instance is
                ' ignored, and equal text from elsewhere raises an event.
                If (Object.ReferenceEquals(Me.POREQDDOCField, value) <> true) Then
                    Me.POREQDDOCField = value
                    Me.RaisePropertyChanged("POREQDDOC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property POREQDITEM() As String
            Get
                Return Me.POREQDITEMField
            End Get
            Set
                ' The same reference check as POREQDDOC. Each of these two string members notifies
                ' on its own, so changing both raises two events.
                If (Object.ReferenceEquals(Me.POREQDITEMField, value) <> true) Then
                    Me.POREQDITEMField = value
                    Me.RaisePropertyChanged("POREQDITEM")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PayoffReqdID() As Integer
            Get
                Return Me.PayoffReqdIDField
            End Get
            Set
                ' PayoffReqdID is a non-nullable Integer, so a missing element leaves 0, which
                ' cannot be told apart from an id of 0 sent explicitly.
                If (Me.PayoffReqdIDField.Equals(value) <> true) Then
                    Me.PayoffReqdIDField = value
                    Me.RaisePropertyChanged("PayoffReqdID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The payoff contract exposes the same change notification as the others, so it can be
        ''' bound in the same way.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Forwards the given name unchanged. A misspelt name here would reach handlers as a
        ''' property that does not exist.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CCMasterWithLimitedInfo", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.Model.TelteNex"),  _
     System.SerializableAttribute()>  _
    Partial Public Class CCMasterWithLimitedInfo
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Round-trip holder for the reduced file record. Any members the service sends beyond the
        ''' eleven declared here end up in it.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Nullable(Of Boolean) gives Basefile three states. True, False and Nothing are each
        ''' distinct to the setter's Equals, so every switch between them raises an event.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BasefileField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Ordinal ordering puts CUSTNAME before Canceleddate, because 'U' (0x55) sorts before 'a'
        ''' (0x61). Likewise ORDEREDBY comes before Trackname, and the field order here follows that
        ''' ordering.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSTNAMEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CanceleddateField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' Spelt Ccmasterid here but CCMasterID in ERecording and PerFileRates, so the two map to
        ''' differently named elements and code cannot rely on one name across contracts.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CcmasteridField As Long
        
        ''' <summary>
        ''' A plain Integer, unlike the other ClientID members, so an absent element yields 0 rather
        ''' than Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClosedateField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CloseofcrField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CloseprepField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FilenoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FilestatusField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ORDEREDBYField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TracknameField As String
        
        ''' <summary>
        ''' Hidden from designers. It is set by the serializer and read again when the instance is
        ''' written out.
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
        Public Property Basefile() As System.Nullable(Of Boolean)
            Get
                Return Me.BasefileField
            End Get
            Set
                ' Nullable(Of Boolean).Equals returns True only when both values are empty or both
                ' hold the same Boolean, so setting False over Nothing raises PropertyChanged.
                If (Me.BasefileField.Equals(value) <> true) Then
                    Me.BasefileField = value
                    Me.RaisePropertyChanged("Basefile")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUSTNAME() As String
            Get
                Return Me.CUSTNAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CUSTNAMEField, value) <> true) Then
                    Me.CUSTNAMEField = value
                    Me.RaisePropertyChanged("CUSTNAME")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Canceleddate() As System.Nullable(Of Date)
            Get
                Return Me.CanceleddateField
            End Get
            Set
                ' For an empty date versus any date, Equals returns False and the event fires. For
                ' two dates, it compares ticks, so a change of Kind alone is ignored.
                If (Me.CanceleddateField.Equals(value) <> true) Then
                    Me.CanceleddateField = value
                    Me.RaisePropertyChanged("Canceleddate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Ccmasterid() As Long
            Get
                Return Me.CcmasteridField
            End Get
            Set
                ' An unchanged Ccmasterid is skipped, so reassigning the key during a refresh does
                ' not signal a change to bound views.
                If (Me.CcmasteridField.Equals(value) <> true) Then
                    Me.CcmasteridField = value
                    Me.RaisePropertyChanged("Ccmasterid")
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
        Public Property Closedate() As System.Nullable(Of Date)
            Get
                Return Me.ClosedateField
            End Get
            Set
                ' Same Nullable date comparison as Canceleddate: Nothing to Nothing raises
                ' nothing, and a real date replacing Nothing raises one event.
                If (Me.ClosedateField.Equals(value) <> true) Then
                    Me.ClosedateField = value
                    Me.RaisePropertyChanged("Closedate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Closeofcr() As String
            Get
                Return Me.CloseofcrField
            End Get
            Set
                ' Closeofcr is compared by reference, so only Nothing over Nothing or the same
                ' instance is treated as unchanged.
                If (Object.ReferenceEquals(Me.CloseofcrField, value) <> true) Then
                    Me.CloseofcrField = value
                    Me.RaisePropertyChanged("Closeofcr")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Closeprep() As String
            Get
                Return Me.CloseprepField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CloseprepField, value) <> true) Then
                    Me.CloseprepField = value
                    Me.RaisePropertyChanged("Closeprep")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Fileno() As String
            Get
                Return Me.FilenoField
            End Get
            Set
                ' Fileno is text, not a number, so leading zeros or letters reach the caller
                ' unchanged. The setter compares references, not text.
                If (Object.ReferenceEquals(Me.FilenoField, value) <> true) Then
                    Me.FilenoField = value
                    Me.RaisePropertyChanged("Fileno")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Filestatus() As String
            Get
                Return Me.FilestatusField
            End Get
            Set
                ' A reference comparison, as with the other strings: a status string rebuilt with
                ' the same text still raises PropertyChanged.
                If (Object.ReferenceEquals(Me.FilestatusField, value) <> true) Then
                    Me.FilestatusField = value
                    Me.RaisePropertyChanged("Filestatus")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ORDEREDBY() As String
            Get
                Return Me.ORDEREDBYField
            End Get
            Set
                ' ORDEREDBY keeps its uppercase spelling as the element name, because DataMember
                ' takes the property name as written.
                If (Object.ReferenceEquals(Me.ORDEREDBYField, value) <> true) Then
                    Me.ORDEREDBYField = value
                    Me.RaisePropertyChanged("ORDEREDBY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Trackname() As String
            Get
                Return Me.TracknameField
            End Get
            Set
                ' The last member in ordinal order, after ORDEREDBY, since 'T' follows 'O'.
                If (Object.ReferenceEquals(Me.TracknameField, value) <> true) Then
                    Me.TracknameField = value
                    Me.RaisePropertyChanged("Trackname")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers are kept per instance. Deserialization does not bring back subscribers, so they
        ''' must be attached again.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Every setter in this class routes through here, and each call creates a new event
        ''' argument carrying the changed property's name.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
