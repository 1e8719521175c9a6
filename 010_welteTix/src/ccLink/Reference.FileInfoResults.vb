' Two row types carry results returned by a remote service. One holds file, party, loan and
' property columns; the other holds a bulletin message with its author and date. In each type, a
' private field backs one public property marked DataMember, and the serializer reads and writes
' those properties, so incoming data passes through the same setters that callers use. Each setter
' compares the new value with the stored one; only when they differ does it assign the field and
' then call RaisePropertyChanged with the property's name, which raises PropertyChanged for bound
' views. Elements the types do not declare are kept in ExtensionData, so they survive when a row
' is read, changed and sent back.
Namespace ccLink
    
    ''' <summary>
    ''' Holds one row of file, party, loan and property data. The contract Name and Namespace must
    ''' stay equal to what the service sends, because the serializer matches elements by that pair.
    ''' The class name itself can change, since Name fixes the wire name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="uspGetFileInfoWithBSINFOByCCMasterID_Result", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Public Class uspGetFileInfoWithBSINFOByCCMasterID_Result
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Members the service sends that this type does not declare are kept here, so they go back
        ''' out on a round trip. NonSerialized keeps them out of binary serialization driven by
        ''' SerializableAttribute.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary deserialization of a stream that lacks this field succeed and
        ''' leave the field at its default. The same holds for every field marked this way below.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AgentNameField As String
        
        ''' <summary>
        ''' Reference-type fields such as this start as Nothing, so when a row omits the element the
        ''' property returns Nothing rather than an empty string.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSATTACHField As String
        
        ''' <summary>
        ''' BSCITY, BSSTATE, BSSTREET and BSZIP are separate members, and no code here keeps them
        ''' consistent with one another.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSCITYField As String
        
        ''' <summary>
        ''' The three numbered e-mail slots are independent fields. Clearing one does not shift the
        ''' values of the others.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSEMAIL1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSEMAIL2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSEMAIL3Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSFIRSTField As String
        
        ''' <summary>
        ''' Held as String, not Boolean, so any text the service sends is kept as it is and nothing
        ''' here converts it to True or False.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSFLAGField As String
        
        ''' <summary>
        ''' The field starts as Nothing, not 0, so HasValue stays False until a value is
        ''' deserialized or assigned.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSFOREIGNField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' Kept as text rather than System.Guid, so no parsing or format check happens here and
        ''' malformed text is stored unchanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSGUIDField As String
        
        ''' <summary>
        ''' This is not nullable, so a row without this member leaves 0, which cannot be told apart
        ''' from a sent 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSInfoIDField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSJOININGField As String
        
        ''' <summary>
        ''' Each name part is its own member. Setting one raises PropertyChanged only for that
        ''' property, so a view that shows a combined name must listen for each part.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSLASTNAMEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSMIDDLEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSNAMEField As String
        
        ''' <summary>
        ''' A separate member: changing the name-part properties does not rebuild it, and setting it
        ''' does not split it back into parts.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSNAMESJOINEDField As String
        
        ''' <summary>
        ''' No length limit is applied here, so text of any size that the service sends is kept
        ''' whole.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSNOTESField As String
        
        ''' <summary>
        ''' Nothing when absent, so callers ordering rows by this value must place Nothing
        ''' themselves.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSORDERField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Each of the three phones has a number field with EX and TY companions. The nine fields
        ''' are independent, so clearing a number leaves its EX and TY values in place.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSPHONE1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSPHONE1EXField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSPHONE1TYField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSPHONE2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSPHONE2EXField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSPHONE2TYField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSPHONE3Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSPHONE3EXField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSPHONE3TYField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSPREFIXField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSPRONOUNField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSSIGNHUDField As String
        
        ''' <summary>
        ''' Stored as sent. No member here derives it from the other fields or refreshes it when
        ''' they change.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSSOUNDEXField As String
        
        ''' <summary>
        ''' Kept as text, so leading zeros survive; a numeric type would drop them.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSSSNTAXIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSSTATEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSSTREETField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSSUFFIXField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSTYPEField As String
        
        ''' <summary>
        ''' Nothing means the service sent no value, which is distinct from False.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSVETERANField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Text, so leading zeros and any extended format sent by the service are preserved.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSZIPField As String
        
        ''' <summary>
        ''' A Long, like BSInfoID, and the field starts at 0. ClientId below is an Integer, which is
        ''' narrower.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCMasterIDField As Long
        
        ''' <summary>
        ''' Nothing when absent; 0 is a distinct sent value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CLOSETYPEField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Integer, unlike the Long identifiers above, so it holds values only up to 2,147,483,647.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientIdField As Integer
        
        ''' <summary>
        ''' Held as text, so any prefix or padding that the service sends is kept. It is compared by
        ''' reference in its setter, like the other strings.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FILENOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INFACCCODEField As String
        
        ''' <summary>
        ''' Nullable Integer: Nothing when absent. A sent 0 is stored as a value and can be told
        ''' apart from Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INFNOTICEField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Three states: Nothing, False and True. The field starts as Nothing, the same pattern as
        ''' BSVETERAN.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INFORMANTField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INFPASSWRDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDNAMEField As String
        
        ''' <summary>
        ''' An Integer caps the amount at 2,147,483,647, while SALESPRICE is a Decimal with a far
        ''' wider range.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LOANAMOUNTField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Text, unlike LOANAMOUNT, so leading zeros and non-digit characters are kept exactly as
        ''' sent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LOANNOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROCESS1099Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROPCITYField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROPSTATEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROPSTREETField As String
        
        ''' <summary>
        ''' Text, so leading zeros survive, the same as BSZIP.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROPZIPField As String
        
        ''' <summary>
        ''' Decimal keeps the scale it was parsed with, so a price sent as 100.50 reads back with
        ''' two decimals, even though equality ignores that scale.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SALESPRICEField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' Browsable(false) hides this member from property grids and binding lists. Unlike the
        ''' data members, its setter stores without comparing and raises no PropertyChanged.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' Returns the stored ExtensionDataObject itself, so the serializer writes back
                ' whatever this instance currently holds.
                Return Me.extensionDataField
            End Get
            Set
                ' Assigning Nothing drops the unknown members, and the next serialization writes
                ' only the declared members.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With no Name given, the property name is the element name on the wire, so renaming a
        ''' property changes the contract. With no Order given, members are written in ordinal name
        ''' order, which puts "CLOSETYPE" before "ClientId" because 'L' (0x4C) sorts below 'l'
        ''' (0x6C).
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AgentName() As String
            Get
                ' The getter returns the field as stored, with no trimming or Nothing-to-empty
                ' conversion, so callers must handle Nothing themselves.
                Return Me.AgentNameField
            End Get
            Set
                ' Strings are compared by reference, not by content, so assigning equal text held
                ' in a different string instance still stores it and raises PropertyChanged, while
                ' assigning the same instance, or Nothing over Nothing, raises nothing. Every
                ' String setter in both classes follows this rule.
                If (Object.ReferenceEquals(Me.AgentNameField, value) <> true) Then
                    ' The value is stored as given. No length check, trimming or format check is
                    ' applied in this or any other setter of the two types.
                    Me.AgentNameField = value
                    ' The field is assigned before the event is raised, so handlers that read the
                    ' property see the new value.
                    Me.RaisePropertyChanged("AgentName")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' As on every DataMember here, IsRequired keeps its default of False, so a message missing
        ''' this element deserializes without error. EmitDefaultValue also keeps its default, so
        ''' Nothing is still written, as an element marked nil.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSATTACH() As String
            Get
                Return Me.BSATTACHField
            End Get
            Set
                ' Example: the field holds "A" read from the wire and a caller assigns a
                ' separately built "A". ReferenceEquals returns False, so the field is replaced
                ' and the event fires even though the text is the same.
                If (Object.ReferenceEquals(Me.BSATTACHField, value) <> true) Then
                    Me.BSATTACHField = value
                    ' If this block is copied for a new member and the literal is left unchanged,
                    ' the event would report the wrong property and bindings to the new one would
                    ' not refresh.
                    Me.RaisePropertyChanged("BSATTACH")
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
                If (Object.ReferenceEquals(Me.BSEMAIL1Field, value) <> true) Then
                    Me.BSEMAIL1Field = value
                    Me.RaisePropertyChanged("BSEMAIL1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSEMAIL2() As String
            Get
                Return Me.BSEMAIL2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSEMAIL2Field, value) <> true) Then
                    Me.BSEMAIL2Field = value
                    Me.RaisePropertyChanged("BSEMAIL2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSEMAIL3() As String
            Get
                Return Me.BSEMAIL3Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSEMAIL3Field, value) <> true) Then
                    Me.BSEMAIL3Field = value
                    Me.RaisePropertyChanged("BSEMAIL3")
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
        Public Property BSFOREIGN() As System.Nullable(Of Decimal)
            Get
                ' The getter returns a Nullable value. Check HasValue before reading Value,
                ' because Value on an empty Nullable throws InvalidOperationException.
                Return Me.BSFOREIGNField
            End Get
            Set
                ' Nullable equality compares values: Nothing over Nothing raises no event, but
                ' Nothing to 0 does. Decimal equality ignores scale, so replacing 1.0 with 1.00
                ' raises no event and the stored value keeps the scale of 1.0.
                If (Me.BSFOREIGNField.Equals(value) <> true) Then
                    ' This runs only when Equals reported a difference. Example: the field is
                    ' Nothing and 0 is assigned; Equals returns False, so 0 is stored and the
                    ' event fires.
                    Me.BSFOREIGNField = value
                    Me.RaisePropertyChanged("BSFOREIGN")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSGUID() As String
            Get
                Return Me.BSGUIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSGUIDField, value) <> true) Then
                    Me.BSGUIDField = value
                    Me.RaisePropertyChanged("BSGUID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSInfoID() As Long
            Get
                ' The getter returns 0 both for a row that sent 0 and for a row that omitted the
                ' element.
                Return Me.BSInfoIDField
            End Get
            Set
                ' Long equality compares values, so setting the current number again raises no
                ' event.
                If (Me.BSInfoIDField.Equals(value) <> true) Then
                    ' The assignment happens only for a different number. Example: the field holds
                    ' 7 and 7 is assigned again, so the setter does nothing.
                    Me.BSInfoIDField = value
                    Me.RaisePropertyChanged("BSInfoID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSJOINING() As String
            Get
                Return Me.BSJOININGField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSJOININGField, value) <> true) Then
                    Me.BSJOININGField = value
                    Me.RaisePropertyChanged("BSJOINING")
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
        Public Property BSMIDDLE() As String
            Get
                Return Me.BSMIDDLEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSMIDDLEField, value) <> true) Then
                    Me.BSMIDDLEField = value
                    Me.RaisePropertyChanged("BSMIDDLE")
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
        Public Property BSNAMESJOINED() As String
            Get
                Return Me.BSNAMESJOINEDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSNAMESJOINEDField, value) <> true) Then
                    Me.BSNAMESJOINEDField = value
                    Me.RaisePropertyChanged("BSNAMESJOINED")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSNOTES() As String
            Get
                Return Me.BSNOTESField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSNOTESField, value) <> true) Then
                    Me.BSNOTESField = value
                    Me.RaisePropertyChanged("BSNOTES")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSORDER() As System.Nullable(Of Integer)
            Get
                ' In Visual Basic, comparing two Nullable(Of Integer) with < yields Nothing when
                ' either side is Nothing, and If treats that as False. Sorting code must therefore
                ' handle Nothing itself.
                Return Me.BSORDERField
            End Get
            Set
                ' Example: the field is Nothing and 5 is assigned, so Equals is False and the
                ' event fires. The field holds 5 and 5 is assigned, so Equals is True and nothing
                ' is raised.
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
        Public Property BSPHONE1EX() As String
            Get
                Return Me.BSPHONE1EXField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSPHONE1EXField, value) <> true) Then
                    Me.BSPHONE1EXField = value
                    Me.RaisePropertyChanged("BSPHONE1EX")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSPHONE1TY() As String
            Get
                Return Me.BSPHONE1TYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSPHONE1TYField, value) <> true) Then
                    Me.BSPHONE1TYField = value
                    Me.RaisePropertyChanged("BSPHONE1TY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSPHONE2() As String
            Get
                Return Me.BSPHONE2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSPHONE2Field, value) <> true) Then
                    Me.BSPHONE2Field = value
                    Me.RaisePropertyChanged("BSPHONE2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSPHONE2EX() As String
            Get
                Return Me.BSPHONE2EXField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSPHONE2EXField, value) <> true) Then
                    Me.BSPHONE2EXField = value
                    Me.RaisePropertyChanged("BSPHONE2EX")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSPHONE2TY() As String
            Get
                Return Me.BSPHONE2TYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSPHONE2TYField, value) <> true) Then
                    Me.BSPHONE2TYField = value
                    Me.RaisePropertyChanged("BSPHONE2TY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSPHONE3() As String
            Get
                Return Me.BSPHONE3Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSPHONE3Field, value) <> true) Then
                    Me.BSPHONE3Field = value
                    Me.RaisePropertyChanged("BSPHONE3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSPHONE3EX() As String
            Get
                Return Me.BSPHONE3EXField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSPHONE3EXField, value) <> true) Then
                    Me.BSPHONE3EXField = value
                    Me.RaisePropertyChanged("BSPHONE3EX")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSPHONE3TY() As String
            Get
                Return Me.BSPHONE3TYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSPHONE3TYField, value) <> true) Then
                    Me.BSPHONE3TYField = value
                    Me.RaisePropertyChanged("BSPHONE3TY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSPREFIX() As String
            Get
                Return Me.BSPREFIXField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSPREFIXField, value) <> true) Then
                    Me.BSPREFIXField = value
                    Me.RaisePropertyChanged("BSPREFIX")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSPRONOUN() As String
            Get
                Return Me.BSPRONOUNField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSPRONOUNField, value) <> true) Then
                    Me.BSPRONOUNField = value
                    Me.RaisePropertyChanged("BSPRONOUN")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSSIGNHUD() As String
            Get
                Return Me.BSSIGNHUDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSSIGNHUDField, value) <> true) Then
                    Me.BSSIGNHUDField = value
                    Me.RaisePropertyChanged("BSSIGNHUD")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSSOUNDEX() As String
            Get
                Return Me.BSSOUNDEXField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSSOUNDEXField, value) <> true) Then
                    Me.BSSOUNDEXField = value
                    Me.RaisePropertyChanged("BSSOUNDEX")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSSSNTAXID() As String
            Get
                Return Me.BSSSNTAXIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSSSNTAXIDField, value) <> true) Then
                    Me.BSSSNTAXIDField = value
                    Me.RaisePropertyChanged("BSSSNTAXID")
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
        Public Property BSSUFFIX() As String
            Get
                Return Me.BSSUFFIXField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSSUFFIXField, value) <> true) Then
                    Me.BSSUFFIXField = value
                    Me.RaisePropertyChanged("BSSUFFIX")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSTYPE() As String
            Get
                Return Me.BSTYPEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSTYPEField, value) <> true) Then
                    Me.BSTYPEField = value
                    Me.RaisePropertyChanged("BSTYPE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSVETERAN() As System.Nullable(Of Boolean)
            Get
                ' In Visual Basic, If BSVETERAN Then treats Nothing as False. Code that must tell
                ' an unsent value from False should check HasValue first.
                Return Me.BSVETERANField
            End Get
            Set
                ' Three states: Nothing, False and True. Moving from Nothing to False counts as a
                ' change and raises the event.
                If (Me.BSVETERANField.Equals(value) <> true) Then
                    ' After this assignment, HasValue reflects whether the caller passed Nothing.
                    ' Assigning Nothing over True clears the value and raises the event.
                    Me.BSVETERANField = value
                    Me.RaisePropertyChanged("BSVETERAN")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSZIP() As String
            Get
                Return Me.BSZIPField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSZIPField, value) <> true) Then
                    Me.BSZIPField = value
                    Me.RaisePropertyChanged("BSZIP")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Not nullable: an absent member reads as 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CCMasterID() As Long
            Get
                ' The getter returns 0 when the element was absent, so a 0 here does not prove
                ' that the service sent 0.
                Return Me.CCMasterIDField
            End Get
            Set
                ' Example: on a newly deserialized row that lacked this element, assigning 0
                ' raises nothing, because the field already holds 0.
                If (Me.CCMasterIDField.Equals(value) <> true) Then
                    Me.CCMasterIDField = value
                    Me.RaisePropertyChanged("CCMasterID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CLOSETYPE() As System.Nullable(Of Integer)
            Get
                ' A Nullable getter: Nothing means no value arrived, and 0 means the service sent
                ' 0.
                Return Me.CLOSETYPEField
            End Get
            Set
                ' Nothing to 0 counts as a change and raises the event. 0 to 0 and Nothing to
                ' Nothing raise nothing.
                If (Me.CLOSETYPEField.Equals(value) <> true) Then
                    Me.CLOSETYPEField = value
                    Me.RaisePropertyChanged("CLOSETYPE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Not nullable: an absent member reads as 0, the same as a sent 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClientId() As Integer
            Get
                ' The getter returns 0 for a missing element, the same as for a sent 0.
                Return Me.ClientIdField
            End Get
            Set
                ' Integer equality compares values. Example: 12 over 12 raises nothing, and 12
                ' over 0 stores 12 and raises the event.
                If (Me.ClientIdField.Equals(value) <> true) Then
                    Me.ClientIdField = value
                    Me.RaisePropertyChanged("ClientId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FILENO() As String
            Get
                ' The getter returns the text as stored, with no trimming, so surrounding spaces
                ' sent by the service stay in the value.
                Return Me.FILENOField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FILENOField, value) <> true) Then
                    Me.FILENOField = value
                    Me.RaisePropertyChanged("FILENO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INFACCCODE() As String
            Get
                Return Me.INFACCCODEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.INFACCCODEField, value) <> true) Then
                    Me.INFACCCODEField = value
                    Me.RaisePropertyChanged("INFACCCODE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INFNOTICE() As System.Nullable(Of Integer)
            Get
                ' A Nullable getter; reading Value while it is Nothing throws
                ' InvalidOperationException.
                Return Me.INFNOTICEField
            End Get
            Set
                ' Values are compared, so assigning the current number again leaves the field as
                ' it is and raises no event.
                If (Me.INFNOTICEField.Equals(value) <> true) Then
                    Me.INFNOTICEField = value
                    Me.RaisePropertyChanged("INFNOTICE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INFORMANT() As System.Nullable(Of Boolean)
            Get
                ' In Visual Basic, Nothing in an If condition counts as False, so test HasValue
                ' when an unsent value must be treated differently.
                Return Me.INFORMANTField
            End Get
            Set
                ' Example: the field is Nothing and False is assigned, so Equals is False, False
                ' is stored, and the event fires.
                If (Me.INFORMANTField.Equals(value) <> true) Then
                    Me.INFORMANTField = value
                    Me.RaisePropertyChanged("INFORMANT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INFPASSWRD() As String
            Get
                ' The getter returns the stored text unchanged. No member of this type transforms
                ' it on the way in or out.
                Return Me.INFPASSWRDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.INFPASSWRDField, value) <> true) Then
                    Me.INFPASSWRDField = value
                    Me.RaisePropertyChanged("INFPASSWRD")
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
                ' A number beyond the Integer range cannot reach this setter; converting it to
                ' Integer in caller code throws OverflowException before the assignment.
                Return Me.LOANAMOUNTField
            End Get
            Set
                ' Example: the field holds 150000 and 150000 is assigned, so Equals is True and
                ' nothing happens. Assigning Nothing over 150000 clears the value and fires the
                ' event.
                If (Me.LOANAMOUNTField.Equals(value) <> true) Then
                    Me.LOANAMOUNTField = value
                    Me.RaisePropertyChanged("LOANAMOUNT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LOANNO() As String
            Get
                ' The getter returns the text as sent, so leading zeros in the number survive,
                ' which they would not in LOANAMOUNT's numeric type.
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
        Public Property PROCESS1099() As String
            Get
                Return Me.PROCESS1099Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.PROCESS1099Field, value) <> true) Then
                    Me.PROCESS1099Field = value
                    Me.RaisePropertyChanged("PROCESS1099")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Like the other property-address fields, this one is set and raised on its own. Nothing
        ''' updates the address as a unit.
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
        Public Property SALESPRICE() As System.Nullable(Of Decimal)
            Get
                ' The getter returns the value with the scale it was stored with, which affects
                ' how ToString formats it.
                Return Me.SALESPRICEField
            End Get
            Set
                ' Example: the field holds 250000.0 and 250000 is assigned. Decimal equality is
                ' True, so no event is raised and the field still formats as 250000.0.
                If (Me.SALESPRICEField.Equals(value) <> true) Then
                    Me.SALESPRICEField = value
                    Me.RaisePropertyChanged("SALESPRICE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' While the serializer fills a new instance through the setters, these events reach no
        ''' handler, because none can be attached yet.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached. Handlers run synchronously on the
        ''' thread that called the setter, so an exception thrown by a handler leaves the setter
        ''' with the field already changed.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Bindings match on this string, so it must equal the property name exactly. A
            ' different spelling still raises the event but refreshes nothing bound to the
            ' property.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds one bulletin message with its author and creation date. The same Name and Namespace
    ''' rule applies: the serializer binds by that pair, not by the class name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="uspGetBulletinMessageAndCreatingUserByCCMasterID_Result", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Public Class uspGetBulletinMessageAndCreatingUserByCCMasterID_Result
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Keeps members the service sent but this type does not declare, for round trips. It is
        ''' excluded from binary serialization.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Starts as Nothing. An absent element leaves it that way, while an empty element in the
        ''' message deserializes to an empty string.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BulletinMessageField As String
        
        ''' <summary>
        ''' Nothing when the row carries no date. Equality ignores Kind, as the setter below shows.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreatedDateField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' Plain text that is independent of CreatedDate. Nothing in this type links an author to a
        ''' date.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PostedByField As String
        
        ''' <summary>
        ''' Hidden from designers and binding lists. Its setter raises no PropertyChanged.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' Returns the stored object itself, so unknown members read from the service are
                ' written back unchanged.
                Return Me.extensionDataField
            End Get
            Set
                ' Assigning Nothing discards the unknown members, so a later send carries only
                ' BulletinMessage, CreatedDate and PostedBy.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The property name is the wire element name, so renaming it changes the contract.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BulletinMessage() As String
            Get
                ' Returns the message exactly as stored. Line breaks and spacing from the service
                ' are not altered.
                Return Me.BulletinMessageField
            End Get
            Set
                ' Compared by reference, so equal text in a new string instance still raises the
                ' event.
                If (Object.ReferenceEquals(Me.BulletinMessageField, value) <> true) Then
                    ' Stored as given, with no length limit or trimming, before the event is
                    ' raised.
                    Me.BulletinMessageField = value
                    Me.RaisePropertyChanged("BulletinMessage")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The serializer writes a Date according to its Kind: UTC with a Z suffix, Local with an
        ''' offset, and Unspecified with neither. The Kind of the stored value therefore shapes the
        ''' wire text.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CreatedDate() As System.Nullable(Of Date)
            Get
                ' Check HasValue before reading Value, because Value throws
                ' InvalidOperationException when no date was sent.
                Return Me.CreatedDateField
            End Get
            Set
                ' Date equality compares ticks only and ignores Kind. A local and a UTC value with
                ' the same ticks count as equal, so no event is raised and the stored value keeps
                ' its old Kind.
                If (Me.CreatedDateField.Equals(value) <> true) Then
                    ' The new value, including its Kind, is stored only when the ticks differ.
                    ' Example: a stored value at noon UTC is replaced by 13:00 local, so the ticks
                    ' differ and both the ticks and the Kind change.
                    Me.CreatedDateField = value
                    Me.RaisePropertyChanged("CreatedDate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PostedBy() As String
            Get
                ' The getter returns Nothing when the message carried no author element.
                Return Me.PostedByField
            End Get
            Set
                ' Compared by reference, like the other string setters; Nothing over Nothing
                ' raises no event.
                If (Object.ReferenceEquals(Me.PostedByField, value) <> true) Then
                    ' Stored as given, then the event is raised, so a handler that reads PostedBy
                    ' sees the new author.
                    Me.PostedByField = value
                    Me.RaisePropertyChanged("PostedBy")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Each instance keeps its own handler list. A handler attached here keeps its subscriber
        ''' reachable for as long as this row is reachable, unless it is removed.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Does nothing when no handler is attached. Handlers run synchronously on the setter's
        ''' thread, after the field is already assigned.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' A new PropertyChangedEventArgs is built on every call, even when no handler is
            ' attached to receive it.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
