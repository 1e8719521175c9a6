' Defines two data contract records exchanged with a service, each a flat set of optional values
' with change notification. Each class keeps every member value in a private OptionalField backing
' field and exposes it through a DataMember property, so the data contract serializer works
' through the properties while binary serialization works on the fields. Each setter compares the
' incoming value with the stored one, by reference for strings and by Equals for value types and
' nullables, and only on a difference assigns the field and then calls its class's
' RaisePropertyChanged, which fires PropertyChanged with that property's name. ExtensionData holds
' elements the contract does not know, so a deserialized object can be written back without losing
' them. The two classes share no state, and each instance owns its own fields, extension data and
' event.
Imports System.Runtime.Serialization
Imports System.ServiceModel

Namespace ccLink
    
    ''' <summary>
    ''' Party record for a buyer or seller. Every field is optional on the wire, and every property
    ''' setter reports a real change through PropertyChanged.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="BSINFO", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex")>  _
    Public Class BSINFO
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps the extension data out of binary serialization. Only the data
        ''' contract path carries unknown elements through.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a binary stream that lacks this field still deserialize, leaving the
        ''' field at its default (Nothing for strings).
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSATTACHField As String
        
        ''' <summary>
        ''' Binary serialization records fields by their private names, not by property names.
        ''' Renaming a backing field such as this one breaks reading older binary streams even
        ''' though the data contract, which uses the property name, is unaffected.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSCITYField As String
        
        ''' <summary>
        ''' The three e-mail slots are independent fields. Nothing in the class fills one from
        ''' another or keeps them in any order.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSEMAIL1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSEMAIL2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSEMAIL3Field As String
        
        ''' <summary>
        ''' Absent elements leave string fields like this one at Nothing, which is distinct from an
        ''' empty string both here and in the setters' reference comparison.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSFIRSTField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSFLAGField As String
        
        ''' <summary>
        ''' The Nullable type lets Nothing mean "not supplied" apart from zero. A plain Decimal
        ''' could not tell the two apart.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSFOREIGNField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' Held as a String rather than a Guid, so the class does no format check. Whatever text
        ''' arrives, with any casing or braces, is stored and returned unchanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSGUIDField As String
        
        ''' <summary>
        ''' Long has no null state. When the element is absent the value stays 0, which reads the
        ''' same as an explicit 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSInfoIDField As Long
        
        ''' <summary>
        ''' Like the other string fields, this one carries no length limit or validation in this
        ''' class.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSJOININGField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSLASTNAMEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSMIDDLEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSNAMEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSNAMESJOINEDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSNAMESJOINEDSELECTEDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSNOTESField As String
        
        ''' <summary>
        ''' Nullable Integer, so an absent element reads Nothing rather than 0, unlike the Long
        ''' identifiers in this class.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSORDERField As System.Nullable(Of Integer)
        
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
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSSOUNDEXField As String
        
        ''' <summary>
        ''' Kept as a String, so leading zeros and any separators in the supplied text are preserved
        ''' exactly as given.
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
        Private BSTITLEVESTEDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSTYPEField As String
        
        ''' <summary>
        ''' Binary serialization keeps the Nullable as a whole, so Nothing survives a binary round
        ''' trip as Nothing and does not become False.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSVETERANField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSZIPField As String
        
        ''' <summary>
        ''' Same rule as BSInfoID: a Long with no null state, so a message without this element and
        ''' one with an explicit 0 produce the same object.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCMasterIDField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INFACCCODEField As String
        
        ''' <summary>
        ''' Nullable Integer, so the three cases Nothing, 0 and a positive number stay
        ''' distinguishable after deserialization.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INFNOTICEField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INFORMANTField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' The class stores and returns this string exactly as assigned and does no transformation
        ''' of its own.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INFPASSWRDField As String
        
        ''' <summary>
        ''' Typed as String, not Boolean or a number, so any text is accepted and no interpretation
        ''' happens here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROCESS1099Field As String
        
        ''' <summary>
        ''' Assigning ExtensionData raises no PropertyChanged. Listeners are never told when unknown
        ''' elements are replaced.
        ''' </summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' On an object created with New this returns Nothing until something assigns it,
                ' typically the data contract serializer during deserialization.
                Return Me.extensionDataField
            End Get
            Set
                ' When the object is serialized again, the data contract serializer writes
                ' whatever is stored here back out. Assigning Nothing means previously carried
                ' unknown elements are not written.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With no Name given, the wire element name is the property name itself, so renaming a
        ''' property changes the contract. Without an Order, the data contract serializer writes
        ''' members in ordinal alphabetical order, so adding a member can move others in the XML.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSATTACH() As String
            Get
                ' DebuggerStepThrough on the class makes the debugger step over this getter and
                ' the other members rather than into them.
                Return Me.BSATTACHField
            End Get
            Set
                ' This compares string instances, not text. Two different strings with the same
                ' characters count as a change and raise the event. Nothing to Nothing does not
                ' raise.
                If (Object.ReferenceEquals(Me.BSATTACHField, value) <> true) Then
                    Me.BSATTACHField = value
                    ' The literal must match the property name exactly. If the property is renamed
                    ' and this string is not, listeners receive a name that no longer matches any
                    ' property.
                    Me.RaisePropertyChanged("BSATTACH")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' DataMember defaults apply here: IsRequired is False, so a missing element is accepted,
        ''' and EmitDefaultValue is True, so a Nothing value is still written, as an element marked
        ''' nil.
        ''' </summary>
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
                ' Nothing to an empty string raises, because they are different references. Two
                ' empty string literals in code are the same interned instance, so assigning ""
                ' over "" raises nothing.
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
                ' Same reference check as the other strings. For example, a value read back from a
                ' text box is a new instance each time, so writing it repeatedly raises the event
                ' each time.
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
                ' No trimming or case folding happens before the comparison or the store, so "
                ' Ann" and "Ann" are kept as different values.
                If (Object.ReferenceEquals(Me.BSFIRSTField, value) <> true) Then
                    Me.BSFIRSTField = value
                    Me.RaisePropertyChanged("BSFIRST")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSFLAG() As String
            Get
                ' Any text is accepted. The class does not restrict this to particular flag
                ' values.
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
                ' The getter hands back the Nullable as is. Callers reading .Value without
                ' checking HasValue get an InvalidOperationException when nothing was supplied.
                Return Me.BSFOREIGNField
            End Get
            Set
                ' Nullable Equals compares by value. Nothing to Nothing raises nothing, and
                ' Nothing to 0 raises. Decimal equality ignores scale, so 1.5 replacing 1.50
                ' raises no event and the old 1.50 stays stored.
                If (Me.BSFOREIGNField.Equals(value) <> true) Then
                    ' Worked case: the field is Nothing and the caller sets 0D. Nothing.Equals(0D)
                    ' is False, so 0D is stored and "BSFOREIGN" is raised. Setting 0D again then
                    ' compares equal and does nothing.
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
        
        ''' <summary>
        ''' With ordinal ordering, "BSInfoID" lands after "BSGUID" and before "BSJOINING", because
        ''' its fourth character 'I' sorts after 'G' and before 'J'.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSInfoID() As Long
            Get
                Return Me.BSInfoIDField
            End Get
            Set
                ' Value comparison, so setting the same number again raises no event.
                If (Me.BSInfoIDField.Equals(value) <> true) Then
                    ' Worked case: 0 to 42 stores 42 and raises "BSInfoID". 42 to 42 compares
                    ' equal, so nothing happens.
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
                ' Reference comparison again, so the check costs nothing per character, but
                ' value-equal strings from different sources still count as changes.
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
                ' Only BSLASTNAME's own event is raised. Derived text such as BSNAMESJOINED is not
                ' touched.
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
                ' Nothing here links the middle name to any other name field. Each name part
                ' changes alone.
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
                ' Stored independently of BSFIRST, BSMIDDLE and BSLASTNAME. Changing those parts
                ' neither rebuilds this value nor raises its event, so callers keep it in step
                ' themselves.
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
        Public Property BSNAMESJOINEDSELECTED() As String
            Get
                Return Me.BSNAMESJOINEDSELECTEDField
            End Get
            Set
                ' Like BSNAMESJOINED, this is a plain stored string with no link to the other name
                ' fields.
                If (Object.ReferenceEquals(Me.BSNAMESJOINEDSELECTEDField, value) <> true) Then
                    Me.BSNAMESJOINEDSELECTEDField = value
                    Me.RaisePropertyChanged("BSNAMESJOINEDSELECTED")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSNOTES() As String
            Get
                Return Me.BSNOTESField
            End Get
            Set
                ' Any length of text is stored. The class imposes no limit, so only the service
                ' side can reject an oversized value.
                If (Object.ReferenceEquals(Me.BSNOTESField, value) <> true) Then
                    Me.BSNOTESField = value
                    Me.RaisePropertyChanged("BSNOTES")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSORDER() As System.Nullable(Of Integer)
            Get
                Return Me.BSORDERField
            End Get
            Set
                ' Worked case: Nothing to 1 raises "BSORDER". 1 to 1 does not. 1 to Nothing raises
                ' again, since Nothing and 1 are unequal.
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
                ' The number, extension and type for each phone slot are three separate
                ' properties. Setting one does not clear or check the other two.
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
                ' An extension can be set with no matching phone number. The class does not
                ' enforce the pairing.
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
                ' Free text with no list of allowed values in this class.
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
                ' Slots 2 and 3 follow exactly the same rules as slot 1. Nothing shifts numbers
                ' between slots when one is cleared.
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
                ' Setting this to Nothing from a non-Nothing value raises the event, since the
                ' references differ.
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
                ' Prefix, first, middle, last and suffix are independent fields, so an empty
                ' prefix has no effect on the others.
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
                ' The class never derives this value from the name fields. It changes only when
                ' assigned, so it can fall out of step with BSLASTNAME.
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
                ' No format check is made. Both digits-only and punctuated text are accepted and
                ' compared by reference.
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
                ' Free text with no length or code validation here.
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
                ' Same reference rule as the other strings.
                If (Object.ReferenceEquals(Me.BSSUFFIXField, value) <> true) Then
                    Me.BSSUFFIXField = value
                    Me.RaisePropertyChanged("BSSUFFIX")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSTITLEVESTED() As String
            Get
                Return Me.BSTITLEVESTEDField
            End Get
            Set
                ' Any text is accepted.
                If (Object.ReferenceEquals(Me.BSTITLEVESTEDField, value) <> true) Then
                    Me.BSTITLEVESTEDField = value
                    Me.RaisePropertyChanged("BSTITLEVESTED")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSTYPE() As String
            Get
                Return Me.BSTYPEField
            End Get
            Set
                ' Free text with no list of allowed types in this class.
                If (Object.ReferenceEquals(Me.BSTYPEField, value) <> true) Then
                    Me.BSTYPEField = value
                    Me.RaisePropertyChanged("BSTYPE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSVETERAN() As System.Nullable(Of Boolean)
            Get
                Return Me.BSVETERANField
            End Get
            Set
                ' Three states are possible: Nothing, True and False. Nothing to False counts as a
                ' change and raises the event, while False to False does not.
                If (Me.BSVETERANField.Equals(value) <> true) Then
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
                ' As a String, a value like "02134" keeps its leading zero, which a numeric type
                ' would drop.
                If (Object.ReferenceEquals(Me.BSZIPField, value) <> true) Then
                    Me.BSZIPField = value
                    Me.RaisePropertyChanged("BSZIP")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CCMasterID() As Long
            Get
                ' This getter returns 0 both for a fresh object and for a message that lacked the
                ' element.
                Return Me.CCMasterIDField
            End Get
            Set
                ' Setting 0 on a fresh object raises nothing, because 0 is already the default.
                If (Me.CCMasterIDField.Equals(value) <> true) Then
                    Me.CCMasterIDField = value
                    Me.RaisePropertyChanged("CCMasterID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INFACCCODE() As String
            Get
                ' Reference comparison, so assigning the same code from a newly built string
                ' raises the event.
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
                Return Me.INFNOTICEField
            End Get
            Set
                ' Nothing and 0 are different here. Going from one to the other raises the event.
                If (Me.INFNOTICEField.Equals(value) <> true) Then
                    Me.INFNOTICEField = value
                    Me.RaisePropertyChanged("INFNOTICE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INFORMANT() As System.Nullable(Of Boolean)
            Get
                ' Same three-state rule as BSVETERAN: Nothing, True and False are all distinct
                ' values for the change check.
                Return Me.INFORMANTField
            End Get
            Set
                If (Me.INFORMANTField.Equals(value) <> true) Then
                    Me.INFORMANTField = value
                    Me.RaisePropertyChanged("INFORMANT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INFPASSWRD() As String
            Get
                ' The getter returns the stored text directly, with no masking.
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
        Public Property PROCESS1099() As String
            Get
                ' Compared by reference like every other string in this class.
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
        ''' RaiseEvent with no handlers attached does nothing, so setters work without any listener.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' No check is made that propertyName names a real property. Each setter passes its own
        ''' name, matching case exactly, and binding code looks properties up by that exact string.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Handlers run synchronously on the setter's thread, after the field has been
            ' assigned, so they see the new value. An exception from a handler leaves the setter
            ' with the field already changed.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply from a payoff-tracking partner. It follows the same rules as BSINFO: optional members,
    ''' ExtensionData round-tripping and change notification on real changes only.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="tblPayoffTrackingPartnerResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex")>  _
    Public Class tblPayoffTrackingPartnerResponse
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Each instance of this class has its own extension data, separate from any BSINFO
        ''' object's.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Boolean has no null state. When the element is absent, Active reads False, the same as
        ''' an explicit False.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActiveField As Boolean
        
        ''' <summary>
        ''' CCMasterId differs in case from BSINFO.CCMasterID. XML element names are case sensitive,
        ''' so these are two different elements on the wire.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCMasterIdField As Long
        
        ''' <summary>
        ''' An absent ClientId reads 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientIdField As Integer
        
        ''' <summary>
        ''' An absent date stays at Date.MinValue, which is what callers see for a reply with no
        ''' timestamp.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreatedDateTimeField As Date
        
        ''' <summary>
        ''' OrderId is a String while ClientId is an Integer and id a Long, so an OrderId element is
        ''' read as text whatever digits it holds.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OrderIdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PartnerField As String
        
        ''' <summary>
        ''' On serialization the data contract serializer writes this as string content, so markup
        ''' characters in it are escaped rather than nested as child elements.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PayoffAgentXMLField As String
        
        ''' <summary>
        ''' The lowercase name carries through to the property and the wire element "id". Changing
        ''' its case breaks matching with the service.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private idField As Long
        
        ''' <summary>
        ''' ExtensionData has no DataMember attribute, so it is never written as an element of its
        ''' own. Only its contents are merged back into the output.
        ''' </summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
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
                ' Returns False both for an explicit False and for a missing element.
                Return Me.ActiveField
            End Get
            Set
                ' Value comparison on Boolean. Writing the current value raises no event.
                If (Me.ActiveField.Equals(value) <> true) Then
                    ' Worked case: False to True stores True and raises "Active". True to True
                    ' does nothing.
                    Me.ActiveField = value
                    Me.RaisePropertyChanged("Active")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CCMasterId() As Long
            Get
                Return Me.CCMasterIdField
            End Get
            Set
                ' The property name "CCMasterId" is what listeners receive, so code written for
                ' BSINFO's "CCMasterID" does not match it.
                If (Me.CCMasterIdField.Equals(value) <> true) Then
                    Me.CCMasterIdField = value
                    Me.RaisePropertyChanged("CCMasterId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClientId() As Integer
            Get
                Return Me.ClientIdField
            End Get
            Set
                ' An Integer holds at most Integer.MaxValue, so a larger number in a message
                ' cannot be represented in this field.
                If (Me.ClientIdField.Equals(value) <> true) Then
                    Me.ClientIdField = value
                    Me.RaisePropertyChanged("ClientId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CreatedDateTime() As Date
            Get
                ' A reply without a timestamp yields Date.MinValue here, so callers test for that
                ' value rather than for Nothing.
                Return Me.CreatedDateTimeField
            End Get
            Set
                ' DateTime.Equals compares ticks only and ignores Kind. A value that differs only
                ' in Kind, such as Local against Utc with the same ticks, raises no event and is
                ' not stored.
                If (Me.CreatedDateTimeField.Equals(value) <> true) Then
                    ' Worked case: the field holds Date.MinValue and a real timestamp is set. The
                    ' ticks differ, so it is stored and "CreatedDateTime" is raised.
                    Me.CreatedDateTimeField = value
                    Me.RaisePropertyChanged("CreatedDateTime")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OrderId() As String
            Get
                Return Me.OrderIdField
            End Get
            Set
                ' Reference comparison, as in BSINFO. An equal string held in a different instance
                ' still raises the event.
                If (Object.ReferenceEquals(Me.OrderIdField, value) <> true) Then
                    Me.OrderIdField = value
                    Me.RaisePropertyChanged("OrderId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Partner() As String
            Get
                Return Me.PartnerField
            End Get
            Set
                ' Same reference check as OrderId.
                If (Object.ReferenceEquals(Me.PartnerField, value) <> true) Then
                    Me.PartnerField = value
                    Me.RaisePropertyChanged("Partner")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PayoffAgentXML() As String
            Get
                ' The getter returns the text as received. Any parsing of the XML happens in
                ' callers.
                Return Me.PayoffAgentXMLField
            End Get
            Set
                ' The XML travels as plain text inside a string element, and this type never
                ' parses it. Equality here is by reference, so re-reading the same document into a
                ' new string raises the event.
                If (Object.ReferenceEquals(Me.PayoffAgentXMLField, value) <> true) Then
                    Me.PayoffAgentXMLField = value
                    Me.RaisePropertyChanged("PayoffAgentXML")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Under ordinal ordering the lowercase "id" sorts after every capitalised member, so it is
        ''' written last, after "PayoffAgentXML".
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property id() As Long
            Get
                ' Returns 0 when the element was missing, the same as an explicit 0.
                Return Me.idField
            End Get
            Set
                ' Value comparison on Long. Setting the same id again raises no event.
                If (Me.idField.Equals(value) <> true) Then
                    ' Worked case: 0 to 7 stores 7 and raises "id". 7 to 7 does nothing.
                    Me.idField = value
                    Me.RaisePropertyChanged("id")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' This event is separate from BSINFO's. Listeners must subscribe to each object they
        ''' watch.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The property name passed in is not checked. Each setter passes its own name with
        ''' matching case.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' A new PropertyChangedEventArgs is built on every call, and the sender is this
            ' instance, so a handler shared by several objects can tell them apart by sender.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
