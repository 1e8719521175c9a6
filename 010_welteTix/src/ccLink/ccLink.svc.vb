' These classes describe records exchanged through DataContractSerializer under the contract
' namespace given in each DataContract attribute. Three are billing records with nearly the same
' members, and one is a check record with its own member set and spellings. No base type or
' interface ties them together beyond the two standard ones, so code that handles billing records
' has to deal with each class on its own. Each class keeps its values in private backing fields
' and exposes them as DataMember properties. Every data-member setter stores a new value and
' raises PropertyChanged only when that value differs from the stored one. ExtensionData holds
' unknown elements so that a record can be read and written back without losing them.
Namespace ccLink

    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     System.Runtime.Serialization.DataContractAttribute(Name:="tblTheFundBilling", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"), _
     System.SerializableAttribute()> _
    Partial Public Class tblTheFundBilling
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' DataContractSerializer reaches this field through the ExtensionData property: it fills
        ''' it with elements the contract does not declare and writes them back when the record is
        ''' serialized again. NonSerialized leaves the field out when the object goes through a
        ''' formatter driven by SerializableAttribute instead, so those elements are lost on that
        ''' path.
        ''' </summary>
        <System.NonSerializedAttribute()> _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' OptionalField lets a formatter stream written without this field still load. The field
        ''' then keeps its default, so CCMasterID reads 0, and that cannot be told apart from a real
        ''' value of 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private CCMasterIDField As Long

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private ClientIdField As Integer

        ''' <summary>
        ''' CreateDateTime is a plain Date. A record that lacks it comes back as Date.MinValue
        ''' rather than Nothing, and only ModifiedDateTime below can express absence.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private CreateDateTimeField As Date

        ''' <summary>
        ''' String members start as Nothing and stay Nothing when a record omits them, so readers
        ''' need a null check before using them.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private CreatedbyField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private IDField As Long

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private ModifiedByField As String

        ''' <summary>
        ''' ModifiedDateTime is the only date in this class that can hold Nothing, so a missing
        ''' value stays Nothing instead of turning into Date.MinValue.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private ModifiedDateTimeField As System.Nullable(Of Date)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private OrderIdField As Long

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private OrderTypeField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private StatusField As String

        ''' <summary>
        ''' The serializer reads and writes ExtensionData; application code normally does not.
        ''' Unlike the data members, its setter raises no PropertyChanged, and replacing it discards
        ''' whatever unknown elements were held.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' A DataMember with no Name takes the property name as its element name. Renaming
        ''' CCMasterID, or changing its case, therefore changes the contract, and elements written
        ''' under the old name will no longer fill it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property CCMasterID() As Long
            Get
                Return Me.CCMasterIDField
            End Get
            Set(ByVal value As Long)
                ' Long.Equals compares values. Assigning 42 when 42 is stored writes nothing and
                ' raises nothing, while going from 42 to 43 stores 43 and raises exactly one
                ' event.
                If (Me.CCMasterIDField.Equals(value) <> True) Then
                    Me.CCMasterIDField = value
                    ' The field is assigned before the event is raised, so a handler that reads
                    ' CCMasterID sees the new value. Swapping these two lines would hand listeners
                    ' the old value.
                    Me.RaisePropertyChanged("CCMasterID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ClientId() As Integer
            Get
                Return Me.ClientIdField
            End Get
            Set(ByVal value As Integer)
                ' DataContractSerializer fills DataMember properties through their setters, so
                ' this comparison and event also run while a record is being read, not only when
                ' code edits it.
                If (Me.ClientIdField.Equals(value) <> True) Then
                    Me.ClientIdField = value
                    Me.RaisePropertyChanged("ClientId")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property CreateDateTime() As Date
            Get
                Return Me.CreateDateTimeField
            End Get
            Set(ByVal value As Date)
                ' Date.Equals compares ticks only and ignores Kind. A value with the same ticks
                ' but a different Kind therefore counts as unchanged: the stored Kind is kept and
                ' no event fires.
                If (Me.CreateDateTimeField.Equals(value) <> True) Then
                    Me.CreateDateTimeField = value
                    Me.RaisePropertyChanged("CreateDateTime")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Createdby() As String
            Get
                Return Me.CreatedbyField
            End Get
            Set(ByVal value As String)
                ' Strings are compared by reference, not by text. If "abc" was read from one
                ' message and another "abc" is built at run time, the two are different instances,
                ' so the field is replaced and an event is raised even though the text matches.
                ' Nothing to Nothing is the same reference and raises nothing.
                If (Object.ReferenceEquals(Me.CreatedbyField, value) <> True) Then
                    Me.CreatedbyField = value
                    Me.RaisePropertyChanged("Createdby")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ID() As Long
            Get
                Return Me.IDField
            End Get
            Set(ByVal value As Long)
                ' No uniqueness or sign check is made. Any Long, including negative values, is
                ' stored exactly as given.
                If (Me.IDField.Equals(value) <> True) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ModifiedBy() As String
            Get
                Return Me.ModifiedByField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.ModifiedByField, value) <> True) Then
                    Me.ModifiedByField = value
                    Me.RaisePropertyChanged("ModifiedBy")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ModifiedDateTime() As System.Nullable(Of Date)
            Get
                Return Me.ModifiedDateTimeField
            End Get
            Set(ByVal value As System.Nullable(Of Date))
                ' Nullable(Of Date).Equals treats two Nothing values as equal and Nothing against
                ' a date as different. Clearing an already empty ModifiedDateTime raises nothing,
                ' while clearing a set one raises one event. Two dates are compared by ticks, as
                ' in CreateDateTime.
                If (Me.ModifiedDateTimeField.Equals(value) <> True) Then
                    Me.ModifiedDateTimeField = value
                    Me.RaisePropertyChanged("ModifiedDateTime")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property OrderId() As Long
            Get
                Return Me.OrderIdField
            End Get
            Set(ByVal value As Long)
                ' OrderId is a Long here, while tblFloridaHomesteadCheck declares OrderID as a
                ' String, so moving a value between the two needs an explicit conversion.
                If (Me.OrderIdField.Equals(value) <> True) Then
                    Me.OrderIdField = value
                    Me.RaisePropertyChanged("OrderId")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property OrderType() As String
            Get
                Return Me.OrderTypeField
            End Get
            Set(ByVal value As String)
                ' OrderType and Status accept any string, Nothing included. This class enforces no
                ' list of allowed values.
                If (Object.ReferenceEquals(Me.OrderTypeField, value) <> True) Then
                    Me.OrderTypeField = value
                    Me.RaisePropertyChanged("OrderType")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Status() As String
            Get
                Return Me.StatusField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.StatusField, value) <> True) Then
                    Me.StatusField = value
                    Me.RaisePropertyChanged("Status")
                End If
            End Set
        End Property

        ''' <summary>
        ''' The event is declared with Implements, so binding code that listens through
        ''' INotifyPropertyChanged receives it. No handler is attached inside this class.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' RaisePropertyChanged wraps the name in PropertyChangedEventArgs and raises the event
        ''' with this record as sender. RaiseEvent does nothing when no handler is attached, so a
        ''' setter on a record nobody observes only stores the value.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The name passed must match the property name exactly, including case, because
            ' listeners match on it. A mismatch leaves a bound value stale without raising any
            ' error.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     System.Runtime.Serialization.DataContractAttribute(Name:="tblSytatoBilling", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"), _
     System.SerializableAttribute()> _
    Partial Public Class tblSytatoBilling
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' This field is kept per instance, so copying the data members into a new tblSytatoBilling
        ''' does not carry the unknown elements along; ExtensionData has to be copied as well.
        ''' </summary>
        <System.NonSerializedAttribute()> _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private CCMasterIDField As Long

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private ClientIdField As Integer

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private CreateDateTimeField As Date

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private CreatedbyField As String

        ''' <summary>
        ''' RennoMexOrderID is a String kept apart from the Long OrderId, and nothing in this class
        ''' keeps the two consistent with each other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private RennoMexOrderIDField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private IDField As Long

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private ModifiedByField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private ModifiedDateTimeField As System.Nullable(Of Date)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private OrderIdField As Long

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private OrderTypeField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private StatusField As String

        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property CCMasterID() As Long
            Get
                Return Me.CCMasterIDField
            End Get
            Set(ByVal value As Long)
                ' The value-typed members here follow the same rule as in tblTheFundBilling: a
                ' setter stores the value and notifies only when Equals reports a difference.
                If (Me.CCMasterIDField.Equals(value) <> True) Then
                    Me.CCMasterIDField = value
                    Me.RaisePropertyChanged("CCMasterID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ClientId() As Integer
            Get
                Return Me.ClientIdField
            End Get
            Set(ByVal value As Integer)
                If (Me.ClientIdField.Equals(value) <> True) Then
                    Me.ClientIdField = value
                    Me.RaisePropertyChanged("ClientId")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property CreateDateTime() As Date
            Get
                Return Me.CreateDateTimeField
            End Get
            Set(ByVal value As Date)
                If (Me.CreateDateTimeField.Equals(value) <> True) Then
                    Me.CreateDateTimeField = value
                    Me.RaisePropertyChanged("CreateDateTime")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Createdby() As String
            Get
                Return Me.CreatedbyField
            End Get
            Set(ByVal value As String)
                ' Createdby has a lowercase b here and in tblAlliantNationalBilling, but
                ' tblFloridaHomesteadCheck uses CreatedBy. Because element names come from
                ' property names, these are different elements in the contract.
                If (Object.ReferenceEquals(Me.CreatedbyField, value) <> True) Then
                    Me.CreatedbyField = value
                    Me.RaisePropertyChanged("Createdby")
                End If
            End Set
        End Property

        ''' <summary>
        ''' RennoMexOrderID appears only in this billing record. The other two billing contracts have
        ''' no such member, so shared code that handles all three cannot rely on it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property RennoMexOrderID() As String
            Get
                Return Me.RennoMexOrderIDField
            End Get
            Set(ByVal value As String)
                ' Assigning the very instance already held is ignored. Any other instance, even
                ' one with equal text or Nothing replacing a string, is stored and raises
                ' "RennoMexOrderID".
                If (Object.ReferenceEquals(Me.RennoMexOrderIDField, value) <> True) Then
                    Me.RennoMexOrderIDField = value
                    Me.RaisePropertyChanged("RennoMexOrderID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ID() As Long
            Get
                Return Me.IDField
            End Get
            Set(ByVal value As Long)
                If (Me.IDField.Equals(value) <> True) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ModifiedBy() As String
            Get
                Return Me.ModifiedByField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.ModifiedByField, value) <> True) Then
                    Me.ModifiedByField = value
                    Me.RaisePropertyChanged("ModifiedBy")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ModifiedDateTime() As System.Nullable(Of Date)
            Get
                Return Me.ModifiedDateTimeField
            End Get
            Set(ByVal value As System.Nullable(Of Date))
                ' Assigning Nothing to a set ModifiedDateTime clears it and notifies. Code that
                ' reads it must check HasValue before reading Value, because Value on an empty
                ' Nullable throws InvalidOperationException.
                If (Me.ModifiedDateTimeField.Equals(value) <> True) Then
                    Me.ModifiedDateTimeField = value
                    Me.RaisePropertyChanged("ModifiedDateTime")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property OrderId() As Long
            Get
                Return Me.OrderIdField
            End Get
            Set(ByVal value As Long)
                If (Me.OrderIdField.Equals(value) <> True) Then
                    Me.OrderIdField = value
                    Me.RaisePropertyChanged("OrderId")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property OrderType() As String
            Get
                Return Me.OrderTypeField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.OrderTypeField, value) <> True) Then
                    Me.OrderTypeField = value
                    Me.RaisePropertyChanged("OrderType")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Status() As String
            Get
                Return Me.StatusField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.StatusField, value) <> True) Then
                    Me.StatusField = value
                    Me.RaisePropertyChanged("Status")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Handlers are held per instance, so listening to one record does not report changes made
        ''' to another.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' RaisePropertyChanged is Protected, so only this class and types derived from it can
        ''' raise the event directly. Other code triggers it only by assigning a different value
        ''' through a property.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     System.Runtime.Serialization.DataContractAttribute(Name:="tblAlliantNationalBilling", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"), _
     System.SerializableAttribute()> _
    Partial Public Class tblAlliantNationalBilling
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' The same ExtensionData rules apply here: kept through DataContractSerializer, dropped by
        ''' a SerializableAttribute-based formatter.
        ''' </summary>
        <System.NonSerializedAttribute()> _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' The member set and types match tblTheFundBilling, but the contract name differs.
        ''' DataContractSerializer checks the root element name, so a record serialized as one class
        ''' fails to deserialize as the other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private CCMasterIDField As Long

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private ClientIdField As Integer

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private CreateDateTimeField As Date

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private CreatedbyField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private IDField As Long

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private ModifiedByField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private ModifiedDateTimeField As System.Nullable(Of Date)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private OrderIdField As Long

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private OrderTypeField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private StatusField As String

        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property CCMasterID() As Long
            Get
                Return Me.CCMasterIDField
            End Get
            Set(ByVal value As Long)
                ' CCMasterID accepts any Long. Zero is also what a missing element leaves behind,
                ' so zero alone does not show that a value was sent.
                If (Me.CCMasterIDField.Equals(value) <> True) Then
                    Me.CCMasterIDField = value
                    Me.RaisePropertyChanged("CCMasterID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ClientId() As Integer
            Get
                Return Me.ClientIdField
            End Get
            Set(ByVal value As Integer)
                If (Me.ClientIdField.Equals(value) <> True) Then
                    Me.ClientIdField = value
                    Me.RaisePropertyChanged("ClientId")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property CreateDateTime() As Date
            Get
                Return Me.CreateDateTimeField
            End Get
            Set(ByVal value As Date)
                ' Because deserialization goes through this setter, a record read in with
                ' CreateDateTime absent stays at Date.MinValue and raises no event, since that
                ' equals the default.
                If (Me.CreateDateTimeField.Equals(value) <> True) Then
                    Me.CreateDateTimeField = value
                    Me.RaisePropertyChanged("CreateDateTime")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Createdby() As String
            Get
                Return Me.CreatedbyField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.CreatedbyField, value) <> True) Then
                    Me.CreatedbyField = value
                    Me.RaisePropertyChanged("Createdby")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ID() As Long
            Get
                Return Me.IDField
            End Get
            Set(ByVal value As Long)
                If (Me.IDField.Equals(value) <> True) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ModifiedBy() As String
            Get
                Return Me.ModifiedByField
            End Get
            Set(ByVal value As String)
                ' ModifiedBy follows the reference rule: assigning Nothing over a stored name
                ' clears it and notifies, and reassigning the same instance does nothing.
                If (Object.ReferenceEquals(Me.ModifiedByField, value) <> True) Then
                    Me.ModifiedByField = value
                    Me.RaisePropertyChanged("ModifiedBy")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ModifiedDateTime() As System.Nullable(Of Date)
            Get
                Return Me.ModifiedDateTimeField
            End Get
            Set(ByVal value As System.Nullable(Of Date))
                ' The event fires only after the new Nullable has been stored, so a handler
                ' reading ModifiedDateTime sees either the new date or Nothing.
                If (Me.ModifiedDateTimeField.Equals(value) <> True) Then
                    Me.ModifiedDateTimeField = value
                    Me.RaisePropertyChanged("ModifiedDateTime")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property OrderId() As Long
            Get
                Return Me.OrderIdField
            End Get
            Set(ByVal value As Long)
                If (Me.OrderIdField.Equals(value) <> True) Then
                    Me.OrderIdField = value
                    Me.RaisePropertyChanged("OrderId")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property OrderType() As String
            Get
                Return Me.OrderTypeField
            End Get
            Set(ByVal value As String)
                ' Assigning a string with the same text but a different instance still raises
                ' "OrderType", so listeners may receive events without any visible change.
                If (Object.ReferenceEquals(Me.OrderTypeField, value) <> True) Then
                    Me.OrderTypeField = value
                    Me.RaisePropertyChanged("OrderType")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Status() As String
            Get
                Return Me.StatusField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.StatusField, value) <> True) Then
                    Me.StatusField = value
                    Me.RaisePropertyChanged("Status")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' As in the other classes, the event is raised only when a handler is attached, and the
        ''' sender is this record.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     System.Runtime.Serialization.DataContractAttribute(Name:="tblFloridaHomesteadCheck", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"), _
     System.SerializableAttribute()> _
    Partial Public Class tblFloridaHomesteadCheck
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()> _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' Active is a Boolean, so a record that omits it reads as False, and nothing distinguishes
        ''' "not sent" from an explicit False.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private ActiveField As Boolean

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private CCMasterIDField As Long

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private CheckTypeField As String

        ''' <summary>
        ''' ClientID ends in an uppercase D here, while the billing classes use ClientId. Element
        ''' names are case-sensitive, so a ClientId element would not fill this member.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private ClientIDField As Integer

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private CreatedByField As String

        ''' <summary>
        ''' CreatedDateTime and CreatedBy differ in spelling from CreateDateTime and Createdby in
        ''' the billing classes, so shared mapping code must name each one separately.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private CreatedDateTimeField As Date

        ''' <summary>
        ''' OrderID is a String in this class, unlike the Long OrderId in the billing records; this
        ''' class neither parses it nor checks its format.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private OrderIDField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private OrderStatusField As String

        ''' <summary>
        ''' The member is named id in lowercase, so its element is "id". An element named ID would
        ''' not match, because data member names are case-sensitive.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private idField As Long

        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Active() As Boolean
            Get
                Return Me.ActiveField
            End Get
            Set(ByVal value As Boolean)
                ' Boolean.Equals means assigning True over True is ignored, and only a real flip
                ' from False to True, or back, stores the value and raises "Active".
                If (Me.ActiveField.Equals(value) <> True) Then
                    Me.ActiveField = value
                    Me.RaisePropertyChanged("Active")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property CCMasterID() As Long
            Get
                Return Me.CCMasterIDField
            End Get
            Set(ByVal value As Long)
                If (Me.CCMasterIDField.Equals(value) <> True) Then
                    Me.CCMasterIDField = value
                    Me.RaisePropertyChanged("CCMasterID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property CheckType() As String
            Get
                Return Me.CheckTypeField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.CheckTypeField, value) <> True) Then
                    Me.CheckTypeField = value
                    Me.RaisePropertyChanged("CheckType")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ClientID() As Integer
            Get
                Return Me.ClientIDField
            End Get
            Set(ByVal value As Integer)
                If (Me.ClientIDField.Equals(value) <> True) Then
                    Me.ClientIDField = value
                    ' The event name keeps the uppercase D so that it matches this property. Using
                    ' ClientId as in the billing classes would leave bindings to ClientID
                    ' unrefreshed.
                    Me.RaisePropertyChanged("ClientID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property CreatedBy() As String
            Get
                Return Me.CreatedByField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.CreatedByField, value) <> True) Then
                    Me.CreatedByField = value
                    Me.RaisePropertyChanged("CreatedBy")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property CreatedDateTime() As Date
            Get
                Return Me.CreatedDateTimeField
            End Get
            Set(ByVal value As Date)
                If (Me.CreatedDateTimeField.Equals(value) <> True) Then
                    Me.CreatedDateTimeField = value
                    Me.RaisePropertyChanged("CreatedDateTime")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property OrderID() As String
            Get
                Return Me.OrderIDField
            End Get
            Set(ByVal value As String)
                ' OrderID is compared by reference like the other strings, so a new instance
                ' carrying the same order text still replaces the field and raises "OrderID".
                If (Object.ReferenceEquals(Me.OrderIDField, value) <> True) Then
                    Me.OrderIDField = value
                    Me.RaisePropertyChanged("OrderID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property OrderStatus() As String
            Get
                Return Me.OrderStatusField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.OrderStatusField, value) <> True) Then
                    Me.OrderStatusField = value
                    Me.RaisePropertyChanged("OrderStatus")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property id() As Long
            Get
                Return Me.idField
            End Get
            Set(ByVal value As Long)
                If (Me.idField.Equals(value) <> True) Then
                    Me.idField = value
                    ' The lowercase "id" must stay matched to the property name id, not to the ID
                    ' used by the billing classes.
                    Me.RaisePropertyChanged("id")
                End If
            End Set
        End Property

        ''' <summary>
        ''' The event is declared per class rather than inherited, so a handler has to be attached
        ''' to each tblFloridaHomesteadCheck instance it wants to follow.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The event is raised synchronously on the thread that ran the setter, so handlers
            ' finish before the setter returns to its caller.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
