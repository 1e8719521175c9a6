' Defines a data contract that carries one row of file information keyed by a CCMasterID:
' borrower, lender, agent, realty and property fields, plus loan and sale figures. The serializer
' fills an instance through the property setters and writes it back out from the getters. Each
' setter stores the new value in its private backing field and raises PropertyChanged only when
' the value counts as different, so bound views refresh just on real changes. Members the contract
' does not know are kept in ExtensionData, so reading and then rewriting an object does not drop
' them.
Namespace ccLink
    
    ''' <summary>
    ''' The contract name and namespace set the XML element names on the wire, so renaming the class
    ''' leaves the message format as it is. SerializableAttribute also opens the type to binary
    ''' serialization. DebuggerStepThrough makes the debugger step over these accessors instead of
    ''' into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="uspGetFileInfoByCCMasterID_Result", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Public Class uspGetFileInfoByCCMasterID_Result
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds members read from an incoming message that match no property here, so they are
        ''' written back out unchanged. NonSerialized keeps this field out of binary serialization,
        ''' which has its own handling of unknown data.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary deserialization accept a stream that lacks this field and
        ''' leave it Nothing instead of failing; every backing field below carries the same
        ''' attribute for the same reason.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AgentNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSCITYField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSEMAIL1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSFIRSTField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSFLAGField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSLASTNAMEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSNAMEField As String
        
        ''' <summary>
        ''' Nullable, so a missing or nil value stays Nothing and is not read as 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSORDERField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSPHONE1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSSTATEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSSTREETField As String
        
        ''' <summary>
        ''' A plain Long, unlike the nullable numbers, so when the value is absent it reads as 0 and
        ''' cannot be told apart from a real 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCMasterIDField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CLOSETYPEField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Non-nullable like CCMasterIDField, so it defaults to 0 when the message leaves it out.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientIdField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FILENOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDEMAILField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDNAMEField As String
        
        ''' <summary>
        ''' Nullable Integer, so it holds whole amounts only, while SALESPRICEField below uses
        ''' Decimal and can keep fractions.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LOANAMOUNTField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LOANNOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROPCITYField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROPSTATEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROPSTREETField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROPZIPField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private REALTYCO1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private REALTYCO2Field As String
        
        ''' <summary>
        ''' Three states: True, False or Nothing when no value was sent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private REFINANCEField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT1AGTEMLField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT2AGTEMLField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SALESPRICEField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' The lowercase name is kept as written, and the property name must match it exactly.
        ''' Under the serializer's default ordinal member order it sorts after all the uppercase
        ''' names, so it comes last on the wire.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private bszipField As String
        
        ''' <summary>
        ''' Its setter raises no PropertyChanged, because this holds serializer state rather than a
        ''' value shown to a user.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No Name is given, so the element name is the property name, case included; IsRequired is
        ''' left at its default, so a message may leave the member out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AgentName() As String
            Get
                Return Me.AgentNameField
            End Get
            Set
                ' Strings are compared by reference, not by content. If the field holds one
                ' "Smith" instance, assigning that same instance does nothing, but assigning a
                ' different instance that also holds "Smith" stores it and raises the event.
                ' Assigning Nothing over Nothing raises nothing.
                If (Object.ReferenceEquals(Me.AgentNameField, value) <> true) Then
                    Me.AgentNameField = value
                    ' The event is raised after the assignment, so a handler that reads AgentName
                    ' sees the new value.
                    Me.RaisePropertyChanged("AgentName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSCITY() As String
            Get
                Return Me.BSCITYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSCITYField, value) <> true) Then
                    Me.BSCITYField = value
                    Me.RaisePropertyChanged("BSCITY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSEMAIL1() As String
            Get
                Return Me.BSEMAIL1Field
            End Get
            Set
                ' This setter uses the same reference test as AgentName, and so does every other
                ' String property in this class.
                If (Object.ReferenceEquals(Me.BSEMAIL1Field, value) <> true) Then
                    Me.BSEMAIL1Field = value
                    Me.RaisePropertyChanged("BSEMAIL1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSFIRST() As String
            Get
                Return Me.BSFIRSTField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSFIRSTField, value) <> true) Then
                    Me.BSFIRSTField = value
                    Me.RaisePropertyChanged("BSFIRST")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSFLAG() As String
            Get
                Return Me.BSFLAGField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSFLAGField, value) <> true) Then
                    Me.BSFLAGField = value
                    Me.RaisePropertyChanged("BSFLAG")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSLASTNAME() As String
            Get
                Return Me.BSLASTNAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSLASTNAMEField, value) <> true) Then
                    Me.BSLASTNAMEField = value
                    Me.RaisePropertyChanged("BSLASTNAME")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSNAME() As String
            Get
                Return Me.BSNAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSNAMEField, value) <> true) Then
                    Me.BSNAMEField = value
                    Me.RaisePropertyChanged("BSNAME")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSORDER() As System.Nullable(Of Integer)
            Get
                Return Me.BSORDERField
            End Get
            Set
                ' Nullable.Equals compares by value: Nothing against Nothing is equal and raises
                ' nothing, while a change from 3 to Nothing, or from Nothing to 3, raises the
                ' event.
                If (Me.BSORDERField.Equals(value) <> true) Then
                    Me.BSORDERField = value
                    Me.RaisePropertyChanged("BSORDER")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSPHONE1() As String
            Get
                Return Me.BSPHONE1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSPHONE1Field, value) <> true) Then
                    Me.BSPHONE1Field = value
                    Me.RaisePropertyChanged("BSPHONE1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSSTATE() As String
            Get
                Return Me.BSSTATEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSSTATEField, value) <> true) Then
                    Me.BSSTATEField = value
                    Me.RaisePropertyChanged("BSSTATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSSTREET() As String
            Get
                Return Me.BSSTREETField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSSTREETField, value) <> true) Then
                    Me.BSSTREETField = value
                    Me.RaisePropertyChanged("BSSTREET")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CCMasterID() As Long
            Get
                Return Me.CCMasterIDField
            End Get
            Set
                ' A value comparison on Long: assigning 42 when the field already holds 42 raises
                ' no event.
                If (Me.CCMasterIDField.Equals(value) <> true) Then
                    Me.CCMasterIDField = value
                    Me.RaisePropertyChanged("CCMasterID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CLOSETYPE() As System.Nullable(Of Integer)
            Get
                Return Me.CLOSETYPEField
            End Get
            Set
                If (Me.CLOSETYPEField.Equals(value) <> true) Then
                    Me.CLOSETYPEField = value
                    ' The string passed must match the property name exactly, since listeners look
                    ' the property up by this name. A misspelled name still raises the event but
                    ' does not refresh the binding.
                    Me.RaisePropertyChanged("CLOSETYPE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClientId() As Integer
            Get
                Return Me.ClientIdField
            End Get
            Set
                ' Assigning 0 to a new instance raises nothing, because the field already starts
                ' at 0.
                If (Me.ClientIdField.Equals(value) <> true) Then
                    Me.ClientIdField = value
                    Me.RaisePropertyChanged("ClientId")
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
                    ' Any change to FILENO is reported here, including a change to Nothing.
                    Me.RaisePropertyChanged("FILENO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDEMAIL() As String
            Get
                Return Me.LENDEMAILField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LENDEMAILField, value) <> true) Then
                    Me.LENDEMAILField = value
                    Me.RaisePropertyChanged("LENDEMAIL")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDNAME() As String
            Get
                Return Me.LENDNAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LENDNAMEField, value) <> true) Then
                    Me.LENDNAMEField = value
                    Me.RaisePropertyChanged("LENDNAME")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LOANAMOUNT() As System.Nullable(Of Integer)
            Get
                Return Me.LOANAMOUNTField
            End Get
            Set
                ' For example, with the field at 250000, assigning 250000 again raises nothing,
                ' but assigning Nothing raises the event.
                If (Me.LOANAMOUNTField.Equals(value) <> true) Then
                    Me.LOANAMOUNTField = value
                    Me.RaisePropertyChanged("LOANAMOUNT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LOANNO() As String
            Get
                Return Me.LOANNOField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LOANNOField, value) <> true) Then
                    Me.LOANNOField = value
                    Me.RaisePropertyChanged("LOANNO")
                End If
            End Set
        End Property
        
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROPZIP() As String
            Get
                Return Me.PROPZIPField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PROPZIPField, value) <> true) Then
                    Me.PROPZIPField = value
                    Me.RaisePropertyChanged("PROPZIP")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property REALTYCO1() As String
            Get
                Return Me.REALTYCO1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.REALTYCO1Field, value) <> true) Then
                    Me.REALTYCO1Field = value
                    Me.RaisePropertyChanged("REALTYCO1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property REALTYCO2() As String
            Get
                Return Me.REALTYCO2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.REALTYCO2Field, value) <> true) Then
                    Me.REALTYCO2Field = value
                    Me.RaisePropertyChanged("REALTYCO2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property REFINANCE() As System.Nullable(Of Boolean)
            Get
                Return Me.REFINANCEField
            End Get
            Set
                ' A change from False to Nothing counts as a change and raises the event, since
                ' Nothing is a third state and not the same as False.
                If (Me.REFINANCEField.Equals(value) <> true) Then
                    Me.REFINANCEField = value
                    Me.RaisePropertyChanged("REFINANCE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT1AGTEML() As String
            Get
                Return Me.RLT1AGTEMLField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT1AGTEMLField, value) <> true) Then
                    Me.RLT1AGTEMLField = value
                    Me.RaisePropertyChanged("RLT1AGTEML")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT2AGTEML() As String
            Get
                Return Me.RLT2AGTEMLField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT2AGTEMLField, value) <> true) Then
                    Me.RLT2AGTEMLField = value
                    Me.RaisePropertyChanged("RLT2AGTEML")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SALESPRICE() As System.Nullable(Of Decimal)
            Get
                Return Me.SALESPRICEField
            End Get
            Set
                ' Decimal equality compares numeric value and ignores scale, so assigning 1.00
                ' when the field holds 1.0 raises no event and keeps the old 1.0 instance.
                If (Me.SALESPRICEField.Equals(value) <> true) Then
                    Me.SALESPRICEField = value
                    Me.RaisePropertyChanged("SALESPRICE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property bszip() As String
            Get
                Return Me.bszipField
            End Get
            Set
                ' Uses the same reference test as the other String setters.
                If (Object.ReferenceEquals(Me.bszipField, value) <> true) Then
                    Me.bszipField = value
                    Me.RaisePropertyChanged("bszip")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' When the serializer fills a new instance through the setters above, nothing has
        ''' subscribed yet, so no handler sees those values arrive. Only changes made after a
        ''' listener attaches are reported.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so that a derived class can report its own properties through the same event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached. With handlers attached, they
            ' run one after another on the thread that called the setter. If a handler throws, the
            ' exception leaves the setter after the backing field has already changed.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
