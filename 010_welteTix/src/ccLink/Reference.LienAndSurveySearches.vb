' Defines the lien search and survey request records that cross a DataContractSerializer boundary,
' and lets bound views observe edits to them. Each class pairs private backing fields with
' DataMember properties, and the serializer reads and writes through those properties. Every
' setter except ExtensionData stores the new value and raises PropertyChanged only when it differs
' from the old one. tblLienSearch holds an array of tblLienSearchRequestContent rows, and each row
' carries a numeric LienSearchID plus an object back-reference; tblSurveyRequestContent links to a
' tblSurvey the same way. Nothing keeps an ID and its matching reference in agreement, so callers
' set both, in any order.
Namespace ccLink
    
    ''' <summary>
    ''' The serializer matches this type on the wire by the contract Name and Namespace given here,
    ''' not by the VB class name. Renaming the class is harmless, but changing either argument stops
    ''' incoming data from binding to it. Serializable also admits field-based formatters.
    ''' DebuggerStepThrough makes the debugger step over every member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="tblLienSearchRequestContent", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex")>  _
    Public Class tblLienSearchRequestContent
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds any elements that incoming data contains but this contract does not declare, so
        ''' that they are written back unchanged when the object is serialized again. NonSerialized
        ''' keeps this field out of field-based formatting, where that round trip does not apply.
        ''' </summary>
        <System.NonSerialized()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a field-based formatter read older data that lacks this field; the
        ''' field then keeps its default, 0 for this Integer.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LienSearchIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LienSearchRequestContentField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private tblLienSearchField As tblLienSearch
        
        ''' <summary>
        ''' Browsable(False) hides this property from property grids. The setter neither compares
        ''' values nor raises PropertyChanged, because this is serializer bookkeeping rather than a
        ''' data member.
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
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set
                ' Integer Equals compares values, so assigning the current number again, for
                ' example 7 over 7, leaves the field alone and raises no event.
                If (Me.IDField.Equals(value) = false) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LienSearchID() As Integer
            Get
                Return Me.LienSearchIDField
            End Get
            Set
                ' LienSearchID is a plain number kept apart from the tblLienSearch reference
                ' below; changing either one leaves the other as it was.
                If (Me.LienSearchIDField.Equals(value) = false) Then
                    Me.LienSearchIDField = value
                    Me.RaisePropertyChanged("LienSearchID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LienSearchRequestContent() As String
            Get
                Return Me.LienSearchRequestContentField
            End Get
            Set
                ' ReferenceEquals tests instance identity, not text. Assigning a different String
                ' object with the same characters still raises PropertyChanged, while assigning
                ' Nothing over Nothing raises nothing.
                If (Object.ReferenceEquals(Me.LienSearchRequestContentField, value) = false) Then
                    Me.LienSearchRequestContentField = value
                    Me.RaisePropertyChanged("LienSearchRequestContent")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Back-reference to the owning search. Setting it does not add this row to that search's
        ''' tblLienSearchRequestContents array. The contract does not set IsReference, so if parent
        ''' and child point at each other they form a cycle, which DataContractSerializer only
        ''' writes with reference tracking turned on.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property tblLienSearch() As tblLienSearch
            Get
                Return Me.tblLienSearchField
            End Get
            Set
                If (Object.ReferenceEquals(Me.tblLienSearchField, value) = false) Then
                    Me.tblLienSearchField = value
                    Me.RaisePropertyChanged("tblLienSearch")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' VB backs this event with a hidden field named PropertyChangedEvent, which
        ''' RaisePropertyChanged reads; that field stays Nothing until a handler is added.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Every data setter calls this after assigning its field, so a handler that reads the
        ''' property sees the new value. It is Protected so that a derived class can raise the same
        ''' event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the delegate into a local means a handler removed on another thread between
            ' the test and the call cannot make the call dereference Nothing.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers, such as on a freshly deserialized object, nothing is raised and
            ' the call does no work.
            If (Not (propertyChanged) Is Nothing) Then
                ' Handlers receive this record as sender and the property name exactly as the
                ' setter spells it, so listeners that filter by name must match case.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Top-level lien search record. Members without an Order are written in ordinal name order,
    ''' with capitals first. hasBeenBilled, id, propertyAddress and tblLienSearchRequestContents
    ''' therefore go out after Userid, which matches their order here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="tblLienSearch", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex")>  _
    Public Class tblLienSearch
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerialized()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Long rather than Integer, so values above 2,147,483,647 fit. Assigning the same number
        ''' again is not treated as a change.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCMasterIDField As Long
        
        ''' <summary>
        ''' Nullable, so an absent client reads as Nothing rather than 0; the plain numeric fields
        ''' cannot tell a missing value from zero.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientIdField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CloudStorageIdField As Long
        
        ''' <summary>
        ''' If incoming data omits this field, it keeps Date.MinValue, since Date has no Nothing
        ''' state here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreateDatetimeField As Date
        
        ''' <summary>
        ''' The document identifiers are kept as text, not numbers, so leading zeros or letters
        ''' survive a round trip untouched.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DocumentIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DocumentTypeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DocumentnameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InvoiceDocumentIDField As String
        
        ''' <summary>
        ''' Stays raw text: nothing here parses or checks the format, so readers must convert it
        ''' themselves and must expect Nothing or malformed values.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NeedByDateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OrderIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OrderStatusField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PartnerField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PartnerInvoiceNumberField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PartnerOrderIDField As String
        
        ''' <summary>
        ''' Also text rather than a numeric type, so any arithmetic needs a parse by the caller, and
        ''' an empty or badly formed price is not rejected here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PriceField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UserNoteField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UseridField As String
        
        ''' <summary>
        ''' Three states: True, False, or Nothing when the data carried no value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private hasBeenBilledField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' This member name is lower-case id, and contract names are case-sensitive, so it travels
        ''' as "id", unlike the "ID" members on the content classes.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private idField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private propertyAddressField As String
        
        ''' <summary>
        ''' Child rows of this search, held as an array that stays Nothing until set or received. A
        ''' Nothing array and an empty array are distinct values here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private tblLienSearchRequestContentsField() As tblLienSearchRequestContent
        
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
                If (Me.CCMasterIDField.Equals(value) = false) Then
                    Me.CCMasterIDField = value
                    Me.RaisePropertyChanged("CCMasterID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClientId() As System.Nullable(Of Integer)
            Get
                Return Me.ClientIdField
            End Get
            Set
                ' Nullable Equals treats two Nothing values as equal and otherwise compares the
                ' contained numbers. Nothing over Nothing and 5 over 5 raise nothing, while
                ' Nothing changed to 0 does raise the event.
                If (Me.ClientIdField.Equals(value) = false) Then
                    Me.ClientIdField = value
                    Me.RaisePropertyChanged("ClientId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CloudStorageId() As Long
            Get
                Return Me.CloudStorageIdField
            End Get
            Set
                If (Me.CloudStorageIdField.Equals(value) = false) Then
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
                ' DateTime Equals compares only ticks. Assigning the same instant with a different
                ' Kind, Local versus Utc, counts as no change and raises nothing.
                If (Me.CreateDatetimeField.Equals(value) = false) Then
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
                ' Nothing and an empty string are different references, so switching between them
                ' raises PropertyChanged even though both may read as blank.
                If (Object.ReferenceEquals(Me.DocumentIDField, value) = false) Then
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
                If (Object.ReferenceEquals(Me.DocumentTypeField, value) = false) Then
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
                If (Object.ReferenceEquals(Me.DocumentnameField, value) = false) Then
                    Me.DocumentnameField = value
                    Me.RaisePropertyChanged("Documentname")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InvoiceDocumentID() As String
            Get
                Return Me.InvoiceDocumentIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.InvoiceDocumentIDField, value) = false) Then
                    Me.InvoiceDocumentIDField = value
                    Me.RaisePropertyChanged("InvoiceDocumentID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NeedByDate() As String
            Get
                Return Me.NeedByDateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NeedByDateField, value) = false) Then
                    Me.NeedByDateField = value
                    Me.RaisePropertyChanged("NeedByDate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OrderID() As String
            Get
                Return Me.OrderIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.OrderIDField, value) = false) Then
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
                If (Object.ReferenceEquals(Me.OrderStatusField, value) = false) Then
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
                If (Object.ReferenceEquals(Me.PartnerField, value) = false) Then
                    Me.PartnerField = value
                    Me.RaisePropertyChanged("Partner")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PartnerInvoiceNumber() As String
            Get
                Return Me.PartnerInvoiceNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PartnerInvoiceNumberField, value) = false) Then
                    Me.PartnerInvoiceNumberField = value
                    Me.RaisePropertyChanged("PartnerInvoiceNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PartnerOrderID() As String
            Get
                Return Me.PartnerOrderIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PartnerOrderIDField, value) = false) Then
                    Me.PartnerOrderIDField = value
                    Me.RaisePropertyChanged("PartnerOrderID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Price() As String
            Get
                Return Me.PriceField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PriceField, value) = false) Then
                    Me.PriceField = value
                    Me.RaisePropertyChanged("Price")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UserNote() As String
            Get
                Return Me.UserNoteField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UserNoteField, value) = false) Then
                    Me.UserNoteField = value
                    Me.RaisePropertyChanged("UserNote")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Userid() As String
            Get
                Return Me.UseridField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UseridField, value) = false) Then
                    Me.UseridField = value
                    Me.RaisePropertyChanged("Userid")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property hasBeenBilled() As System.Nullable(Of Boolean)
            Get
                Return Me.hasBeenBilledField
            End Get
            Set
                ' Follows the Nullable rule above: Nothing changed to False raises the event,
                ' while False over False does not.
                If (Me.hasBeenBilledField.Equals(value) = false) Then
                    Me.hasBeenBilledField = value
                    Me.RaisePropertyChanged("hasBeenBilled")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property id() As Integer
            Get
                Return Me.idField
            End Get
            Set
                If (Me.idField.Equals(value) = false) Then
                    Me.idField = value
                    Me.RaisePropertyChanged("id")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property propertyAddress() As String
            Get
                Return Me.propertyAddressField
            End Get
            Set
                If (Object.ReferenceEquals(Me.propertyAddressField, value) = false) Then
                    Me.propertyAddressField = value
                    Me.RaisePropertyChanged("propertyAddress")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property tblLienSearchRequestContents() As tblLienSearchRequestContent()
            Get
                Return Me.tblLienSearchRequestContentsField
            End Get
            Set
                ' Only the array reference is compared. Replacing an element inside the current
                ' array, or editing a row's properties, raises nothing on this object; assigning a
                ' new array is what notifies listeners.
                If (Object.ReferenceEquals(Me.tblLienSearchRequestContentsField, value) = false) Then
                    Me.tblLienSearchRequestContentsField = value
                    Me.RaisePropertyChanged("tblLienSearchRequestContents")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each class raises only its own event: a change to a row inside
        ''' tblLienSearchRequestContents is not reported through this search's PropertyChanged, so
        ''' listeners must subscribe to the rows as well.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Survey counterpart of tblLienSearchRequestContent, with SurveyID and a tblSurvey reference
    ''' in place of the lien search links. The same contract matching, change detection and cycle
    ''' rules apply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="tblSurveyRequestContent", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex")>  _
    Public Class tblSurveyRequestContent
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Keeps undeclared incoming elements for the next send, like the other classes; each
        ''' instance has its own store, which is never shared.
        ''' </summary>
        <System.NonSerialized()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' A missing value leaves 0 here, which cannot be told apart from a real 0 after
        ''' deserialization.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SurveyIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SurveyRequestContentField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private tblSurveyField As tblSurvey
        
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
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set
                If (Me.IDField.Equals(value) = false) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SurveyID() As Integer
            Get
                Return Me.SurveyIDField
            End Get
            Set
                If (Me.SurveyIDField.Equals(value) = false) Then
                    Me.SurveyIDField = value
                    Me.RaisePropertyChanged("SurveyID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SurveyRequestContent() As String
            Get
                Return Me.SurveyRequestContentField
            End Get
            Set
                ' Comparison is by reference, so storing a rebuilt copy of the same request text
                ' still notifies listeners.
                If (Object.ReferenceEquals(Me.SurveyRequestContentField, value) = false) Then
                    Me.SurveyRequestContentField = value
                    Me.RaisePropertyChanged("SurveyRequestContent")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property tblSurvey() As tblSurvey
            Get
                Return Me.tblSurveyField
            End Get
            Set
                ' Setting this reference does not change SurveyID, and setting SurveyID does not
                ' change this reference; the two can disagree unless the caller keeps them
                ' aligned.
                If (Object.ReferenceEquals(Me.tblSurveyField, value) = false) Then
                    Me.tblSurveyField = value
                    Me.RaisePropertyChanged("tblSurvey")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same copy-then-test guard as in the other classes: a handler unsubscribing concurrently
        ''' cannot cause a call through Nothing, and no handlers means no work.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
