' Carries one record's values between this program and a service as a data contract, with a
' private backing field and a public property for each value. Values arrive in one of three ways:
' the data-contract serializer calls the property setters, field-based serialization writes the
' fields directly, or code assigns the properties. Each setter except ExtensionData's compares the
' new value with the stored one and stores it only when they differ. It then reports the property
' name through RaisePropertyChanged, so bound listeners can refresh. The fields are the only
' state, and members may be set in any sequence. Option Strict Off permits implicit narrowing
' conversions and late binding in this file, while Option Explicit On still requires every
' variable to be declared.
Option Strict Off
Option Explicit On

Imports System.Runtime.Serialization

Namespace ccLink
    ''' <summary>
    ''' Two serializers can handle this type. The data-contract serializer goes through the
    ''' DataMember properties. Field-based serialization, enabled by SerializableAttribute, reads
    ''' and writes the private fields directly. Name and Namespace must match the contract the
    ''' service uses. Changing either one, or renaming a DataMember property, changes the element
    ''' names, and the data no longer binds. No member sets Order, so members are written in
    ''' alphabetical order. No member sets IsRequired, so any member may be absent on read.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),
     System.Runtime.Serialization.DataContractAttribute(Name:="TILENDER", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),
     System.SerializableAttribute()>
    Public Class TILENDER
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' This field is excluded from field-based serialization. Anything held in ExtensionData is
        ''' therefore lost when an instance goes through that path. Only the data-contract
        ''' serializer fills this value and writes it back.
        ''' </summary>
        <NonSerialized>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' OptionalField lets field-based deserialization accept a stream that lacks this field.
        ''' The field is then left at its default, which is Nothing here, 0 for the Long fields, and
        ''' Nothing for the nullable ones. It has no effect on the data-contract path. Every field
        ''' below carries it for the same reason.
        ''' </summary>
        <OptionalField>
        Private AGENTCODEField As String

        ''' <summary>
        ''' Each backing field has its property's name with Field appended. Field-based
        ''' serialization writes members under these field names. Renaming a field therefore changes
        ''' that stream's layout, even though the data-contract element names, which come from the
        ''' properties, stay the same.
        ''' </summary>
        <OptionalField>
        Private BATCHIDField As String

        <OptionalField>
        Private BOOKNOField As String

        <OptionalField>
        Private BOOKNO2Field As String

        <OptionalField>
        Private BOOKNO3Field As String

        ''' <summary>
        ''' The question mark on the field name makes it Nullable(Of Integer), the same type as the
        ''' Integer? property it backs. In Visual Basic, placing ? on the name or on the type means
        ''' the same thing.
        ''' </summary>
        <OptionalField>
        Private CALCTECODEField? As Integer

        ''' <summary>
        ''' CCMasterIDField and TILendersIDField are the only non-nullable value fields. Every other
        ''' non-String field here is nullable, so only these two cannot tell a missing value from a
        ''' real 0.
        ''' </summary>
        <OptionalField>
        Private CCMasterIDField As Long

        <OptionalField>
        Private COVERAGEField? As Decimal

        ''' <summary>
        ''' Date in Visual Basic is System.DateTime, so this nullable field keeps the calendar date,
        ''' the time of day and the Kind together.
        ''' </summary>
        <OptionalField>
        Private EFFDATEField? As Date

        ''' <summary>
        ''' EFFTIMEField is a separate Integer?, not derived from EFFDATEField. The two are stored
        ''' and compared independently.
        ''' </summary>
        <OptionalField>
        Private EFFTIMEField? As Integer

        <OptionalField>
        Private ENCUMAMT2Field? As Decimal

        <OptionalField>
        Private ENCUMAMT3Field? As Decimal

        <OptionalField>
        Private ESTATETYPField As String

        <OptionalField>
        Private EXTENDISField? As Integer

        <OptionalField>
        Private EXTENINCField? As Decimal

        <OptionalField>
        Private HOMECOVERField? As Decimal

        <OptionalField>
        Private HOMEDISCNTField? As Decimal

        <OptionalField>
        Private INFOField As String

        <OptionalField>
        Private INSTRDATEField? As Date

        <OptionalField>
        Private INSTRDATE2Field? As Date

        <OptionalField>
        Private INSTRDATE3Field? As Date

        <OptionalField>
        Private INSTRNAMEField As String

        <OptionalField>
        Private INSTRNAME2Field As String

        <OptionalField>
        Private INSTRNAME3Field As String

        <OptionalField>
        Private ISSUEDATEField? As Date

        <OptionalField>
        Private ISSUETIMEField? As Integer

        <OptionalField>
        Private LEASEAMTField? As Decimal

        <OptionalField>
        Private MTGSECONDField As String

        <OptionalField>
        Private OWN2COVERField? As Decimal

        <OptionalField>
        Private PAGENOField As String

        <OptionalField>
        Private PAGENO2Field As String

        <OptionalField>
        Private PAGENO3Field As String

        <OptionalField>
        Private POLICYNOField As String

        <OptionalField>
        Private PREMIUMField? As Decimal

        ''' <summary>
        ''' PREVUWAREAField and UWAREAField are separate storage. No code in this class copies one
        ''' into the other when either changes.
        ''' </summary>
        <OptionalField>
        Private PREVUWAREAField As String

        <OptionalField>
        Private RECDATEField? As Date

        <OptionalField>
        Private RECDATE2Field? As Date

        <OptionalField>
        Private RECDATE3Field? As Date

        <OptionalField>
        Private RECTIMEField? As Integer

        <OptionalField>
        Private RECTIME2Field? As Integer

        <OptionalField>
        Private RECTIME3Field? As Integer

        <OptionalField>
        Private REISSUEAMTField? As Decimal

        <OptionalField>
        Private REISSUEPRMField? As Decimal

        <OptionalField>
        Private REISSUERMTField? As Decimal

        <OptionalField>
        Private REISSUEYRSField? As Integer

        <OptionalField>
        Private REMITTANCEField? As Decimal

        <OptionalField>
        Private RSKPREMIUMField? As Decimal

        <OptionalField>
        Private SHOPPEDField? As Integer

        <OptionalField>
        Private SIGNEDField As String

        <OptionalField>
        Private SPLITPREMField? As Decimal

        <OptionalField>
        Private STATUSField As String

        <OptionalField>
        Private SUBSTAMTField? As Decimal

        <OptionalField>
        Private SUBSTYRSField? As Integer

        <OptionalField>
        Private TILendersIDField As Long

        <OptionalField>
        Private UWAREAField As String

        <OptionalField>
        Private UWCODEField As String

        <OptionalField>
        Private UWSTATEField As String

        ''' <summary>
        ''' On read, the data-contract serializer keeps here any elements this class does not
        ''' recognise, and it writes them out again on the next write. Values the service added to
        ''' its contract therefore survive a round trip through this class. Assigning this property
        ''' raises no PropertyChanged.
        ''' </summary>
        Public Property ExtensionData As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' Returns Nothing on a fresh instance, so a write from such an instance carries no
                ' extra elements. It holds something only after data-contract deserialization of a
                ' message with unknown elements, or after an explicit assignment.
                Return Me.extensionDataField
            End Get
            Set(value As System.Runtime.Serialization.ExtensionDataObject)
                ' Stored with no comparison. Assigning Nothing drops any elements kept from an
                ' earlier read, so the next data-contract write omits them. Assigning the object
                ' taken from another instance makes this one write that instance's unknown
                ' elements.
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' DataMemberAttribute has no Name here, so the property name itself is the element name on
        ''' the wire. Renaming the property changes the contract.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property AGENTCODE As String
            Get
                ' Returns the stored reference unchanged, with no trimming or defaulting. Callers
                ' get Nothing when the member was absent on read or was never assigned.
                Return Me.AGENTCODEField
            End Get
            Set(value As String)
                ' ReferenceEquals compares instances, not text. A different String object with the
                ' same characters counts as a change, for example "A1" built at run time against
                ' the literal "A1". The field is then replaced and PropertyChanged fires. Only the
                ' very same instance, or Nothing over Nothing, is ignored. Every String property
                ' in this class follows this rule.
                If (Object.ReferenceEquals(Me.AGENTCODEField, value) <> True) Then
                    Me.AGENTCODEField = value
                    ' The field is stored before the event is raised. If a handler throws, the
                    ' exception reaches whoever called the setter and the new value stays in
                    ' place. Handlers later in the invocation list do not run.
                    Me.RaisePropertyChanged("AGENTCODE")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property BATCHID As String
            Get
                Return Me.BATCHIDField
            End Get
            Set(value As String)
                ' Nothing and String.Empty are different references. Assigning an empty string
                ' over Nothing stores it and raises BATCHID, and assigning Nothing back raises it
                ' again.
                If (Object.ReferenceEquals(Me.BATCHIDField, value) <> True) Then
                    Me.BATCHIDField = value
                    ' A handler that assigns the same string instance back to BATCHID finds
                    ' ReferenceEquals true and causes no second event. Assigning an equal string
                    ' built anew raises BATCHID again and re-enters the handlers.
                    Me.RaisePropertyChanged("BATCHID")
                End If
            End Set
        End Property

        ''' <summary>
        ''' BOOKNO, PAGENO, INSTRNAME, INSTRDATE, RECDATE and RECTIME each come in three numbered
        ''' sets. Nothing in this class keeps a set complete or consistent; each member is stored
        ''' and notified on its own.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property BOOKNO As String
            Get
                Return Me.BOOKNOField
            End Get
            Set(value As String)
                ' Assigning BOOKNO leaves BOOKNO2 and BOOKNO3 untouched and raises only BOOKNO. A
                ' listener that needs the whole set must watch all three names.
                If (Object.ReferenceEquals(Me.BOOKNOField, value) <> True) Then
                    Me.BOOKNOField = value
                    Me.RaisePropertyChanged("BOOKNO")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property BOOKNO2 As String
            Get
                Return Me.BOOKNO2Field
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.BOOKNO2Field, value) <> True) Then
                    Me.BOOKNO2Field = value
                    Me.RaisePropertyChanged("BOOKNO2")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property BOOKNO3 As String
            Get
                Return Me.BOOKNO3Field
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.BOOKNO3Field, value) <> True) Then
                    Me.BOOKNO3Field = value
                    Me.RaisePropertyChanged("BOOKNO3")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property CALCTECODE As Integer?
            Get
                ' Returns the nullable as stored. Reading .Value on it when HasValue is False
                ' throws InvalidOperationException, so callers test HasValue or use
                ' GetValueOrDefault, which gives 0.
                Return Me.CALCTECODEField
            End Get
            Set(value As Integer?)
                ' Nothing and 0 are different values here. Setting 0 over Nothing stores it and
                ' raises the event, while Nothing over Nothing does neither. Every Integer?
                ' property in this class follows the same rule.
                If (Me.CALCTECODEField.Equals(value) <> True) Then
                    ' Equals boxes value and follows Nullable rules. With the field holding 5 and
                    ' value Nothing, HasValue is True and the boxed argument is Nothing, so Equals
                    ' returns False and Nothing is stored. With both holding 5 it returns True and
                    ' the assignment is skipped.
                    Me.CALCTECODEField = value
                    Me.RaisePropertyChanged("CALCTECODE")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property CCMasterID As Long
            Get
                ' Returns 0 both for an instance never assigned and for a message that lacked
                ' CCMasterID. A 0 read here therefore cannot be told apart from an assigned 0.
                Return Me.CCMasterIDField
            End Get
            Set(value As Long)
                ' A plain Long cannot hold "no value". A fresh instance, or a message without this
                ' member, reads as 0, and assigning 0 then raises nothing. TILendersID works the
                ' same way.
                If (Me.CCMasterIDField.Equals(value) <> True) Then
                    ' Long.Equals compares values. From 0, assigning 42 stores it and raises
                    ' CCMasterID. Assigning 42 again does nothing, and assigning 0 afterwards
                    ' stores 0 and raises again.
                    Me.CCMasterIDField = value
                    Me.RaisePropertyChanged("CCMasterID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property COVERAGE As Decimal?
            Get
                ' Returns Nothing when coverage was never set or was absent on read. Visual Basic
                ' arithmetic on a Nothing Decimal? yields Nothing rather than throwing, so a sum
                ' built from this value becomes Nothing.
                Return Me.COVERAGEField
            End Get
            Set(value As Decimal?)
                ' Nullable(Of Decimal).Equals compares numeric value, so 1.0 and 1.00 are equal.
                ' Assigning 1.00 over 1.0 raises no event and leaves the field untouched, so the
                ' old scale is what gets serialized. Nothing over Nothing is also no change, but
                ' Nothing to 0 is one. Every Decimal? property here behaves the same way.
                If (Me.COVERAGEField.Equals(value) <> True) Then
                    ' Tracing Nothing to 0: the field has no value and the boxed 0D is not
                    ' Nothing, so Equals is False, 0D is stored and COVERAGE fires. Assigning
                    ' 0.00D next compares 0D with 0.00D, which are numerically equal, so nothing
                    ' changes.
                    Me.COVERAGEField = value
                    Me.RaisePropertyChanged("COVERAGE")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property EFFDATE As Date?
            Get
                ' Returns the DateTime with the Kind it was stored with. ToLocalTime on the result
                ' shifts a Utc value but returns a Local value unchanged, whatever Kind a later
                ' same-tick assignment carried.
                Return Me.EFFDATEField
            End Get
            Set(value As Date?)
                ' DateTime equality compares ticks only and ignores Kind. A value with the same
                ' ticks but a different Kind, Utc over Local, counts as no change: the stored Kind
                ' stays and no event fires. Every Date? property here behaves this way.
                If (Me.EFFDATEField.Equals(value) <> True) Then
                    Me.EFFDATEField = value
                    Me.RaisePropertyChanged("EFFDATE")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property EFFTIME As Integer?
            Get
                Return Me.EFFTIMEField
            End Get
            Set(value As Integer?)
                ' No range check is made. Negative numbers and Integer.MaxValue are stored like
                ' any other value, and only an exact match with the current value is skipped.
                If (Me.EFFTIMEField.Equals(value) <> True) Then
                    Me.EFFTIMEField = value
                    Me.RaisePropertyChanged("EFFTIME")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ENCUMAMT2 As Decimal?
            Get
                Return Me.ENCUMAMT2Field
            End Get
            Set(value As Decimal?)
                ' Amounts are stored as given, with no sign, rounding or scale check. A negative
                ' figure, or one with many decimal places, passes straight through to listeners
                ' and the serializer.
                If (Me.ENCUMAMT2Field.Equals(value) <> True) Then
                    Me.ENCUMAMT2Field = value
                    Me.RaisePropertyChanged("ENCUMAMT2")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ENCUMAMT3 As Decimal?
            Get
                Return Me.ENCUMAMT3Field
            End Get
            Set(value As Decimal?)
                If (Me.ENCUMAMT3Field.Equals(value) <> True) Then
                    Me.ENCUMAMT3Field = value
                    Me.RaisePropertyChanged("ENCUMAMT3")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ESTATETYP As String
            Get
                Return Me.ESTATETYPField
            End Get
            Set(value As String)
                ' Any text is accepted, including empty or whitespace-only strings. No length
                ' limit or allowed set is applied before storing.
                If (Object.ReferenceEquals(Me.ESTATETYPField, value) <> True) Then
                    Me.ESTATETYPField = value
                    Me.RaisePropertyChanged("ESTATETYP")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property EXTENDIS As Integer?
            Get
                Return Me.EXTENDISField
            End Get
            Set(value As Integer?)
                ' EXTENDIS is an Integer? while EXTENINC is a Decimal?. The two are stored
                ' separately, and nothing here keeps one in step with the other.
                If (Me.EXTENDISField.Equals(value) <> True) Then
                    Me.EXTENDISField = value
                    Me.RaisePropertyChanged("EXTENDIS")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property EXTENINC As Decimal?
            Get
                Return Me.EXTENINCField
            End Get
            Set(value As Decimal?)
                If (Me.EXTENINCField.Equals(value) <> True) Then
                    Me.EXTENINCField = value
                    Me.RaisePropertyChanged("EXTENINC")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property HOMECOVER As Decimal?
            Get
                Return Me.HOMECOVERField
            End Get
            Set(value As Decimal?)
                ' Setting HOMECOVER neither recalculates nor checks HOMEDISCNT, and only the
                ' HOMECOVER name is raised.
                If (Me.HOMECOVERField.Equals(value) <> True) Then
                    Me.HOMECOVERField = value
                    Me.RaisePropertyChanged("HOMECOVER")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property HOMEDISCNT As Decimal?
            Get
                Return Me.HOMEDISCNTField
            End Get
            Set(value As Decimal?)
                If (Me.HOMEDISCNTField.Equals(value) <> True) Then
                    Me.HOMEDISCNTField = value
                    Me.RaisePropertyChanged("HOMEDISCNT")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property INFO As String
            Get
                Return Me.INFOField
            End Get
            Set(value As String)
                ' Assigning the string just read from INFO passes the same instance and raises
                ' nothing. A new string with the same characters, such as one from New
                ' String(chars), is a different instance, so it is stored and INFO is raised.
                If (Object.ReferenceEquals(Me.INFOField, value) <> True) Then
                    Me.INFOField = value
                    Me.RaisePropertyChanged("INFO")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property INSTRDATE As Date?
            Get
                Return Me.INSTRDATEField
            End Get
            Set(value As Date?)
                ' The time of day is part of the compared value, so a date at midnight and the
                ' same date at 10:30 differ. Assigning the second over the first stores it and
                ' raises INSTRDATE.
                If (Me.INSTRDATEField.Equals(value) <> True) Then
                    Me.INSTRDATEField = value
                    Me.RaisePropertyChanged("INSTRDATE")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property INSTRDATE2 As Date?
            Get
                Return Me.INSTRDATE2Field
            End Get
            Set(value As Date?)
                ' INSTRDATE2 is compared only with its own field. Holding the same value as
                ' INSTRDATE neither blocks the assignment nor suppresses the event.
                If (Me.INSTRDATE2Field.Equals(value) <> True) Then
                    Me.INSTRDATE2Field = value
                    Me.RaisePropertyChanged("INSTRDATE2")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property INSTRDATE3 As Date?
            Get
                Return Me.INSTRDATE3Field
            End Get
            Set(value As Date?)
                If (Me.INSTRDATE3Field.Equals(value) <> True) Then
                    Me.INSTRDATE3Field = value
                    Me.RaisePropertyChanged("INSTRDATE3")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property INSTRNAME As String
            Get
                Return Me.INSTRNAMEField
            End Get
            Set(value As String)
                ' Case and surrounding spaces are kept exactly as assigned. No normalisation runs
                ' before the reference check or the store.
                If (Object.ReferenceEquals(Me.INSTRNAMEField, value) <> True) Then
                    Me.INSTRNAMEField = value
                    Me.RaisePropertyChanged("INSTRNAME")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property INSTRNAME2 As String
            Get
                Return Me.INSTRNAME2Field
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.INSTRNAME2Field, value) <> True) Then
                    Me.INSTRNAME2Field = value
                    Me.RaisePropertyChanged("INSTRNAME2")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property INSTRNAME3 As String
            Get
                Return Me.INSTRNAME3Field
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.INSTRNAME3Field, value) <> True) Then
                    Me.INSTRNAME3Field = value
                    Me.RaisePropertyChanged("INSTRNAME3")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ISSUEDATE As Date?
            Get
                Return Me.ISSUEDATEField
            End Get
            Set(value As Date?)
                ' ISSUEDATE and ISSUETIME live in separate fields. A time of day inside the
                ' ISSUEDATE value is kept as given and is not moved into ISSUETIME.
                If (Me.ISSUEDATEField.Equals(value) <> True) Then
                    Me.ISSUEDATEField = value
                    Me.RaisePropertyChanged("ISSUEDATE")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ISSUETIME As Integer?
            Get
                Return Me.ISSUETIMEField
            End Get
            Set(value As Integer?)
                If (Me.ISSUETIMEField.Equals(value) <> True) Then
                    Me.ISSUETIMEField = value
                    Me.RaisePropertyChanged("ISSUETIME")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property LEASEAMT As Decimal?
            Get
                Return Me.LEASEAMTField
            End Get
            Set(value As Decimal?)
                ' LEASEAMT keeps whatever sign and scale it is given and is not limited to zero or
                ' more.
                If (Me.LEASEAMTField.Equals(value) <> True) Then
                    Me.LEASEAMTField = value
                    Me.RaisePropertyChanged("LEASEAMT")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property MTGSECOND As String
            Get
                Return Me.MTGSECONDField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.MTGSECONDField, value) <> True) Then
                    Me.MTGSECONDField = value
                    Me.RaisePropertyChanged("MTGSECOND")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property OWN2COVER As Decimal?
            Get
                Return Me.OWN2COVERField
            End Get
            Set(value As Decimal?)
                If (Me.OWN2COVERField.Equals(value) <> True) Then
                    Me.OWN2COVERField = value
                    Me.RaisePropertyChanged("OWN2COVER")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property PAGENO As String
            Get
                Return Me.PAGENOField
            End Get
            Set(value As String)
                ' PAGENO is held as text, so leading zeros and non-digit characters survive a
                ' round trip unchanged.
                If (Object.ReferenceEquals(Me.PAGENOField, value) <> True) Then
                    Me.PAGENOField = value
                    Me.RaisePropertyChanged("PAGENO")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property PAGENO2 As String
            Get
                Return Me.PAGENO2Field
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.PAGENO2Field, value) <> True) Then
                    Me.PAGENO2Field = value
                    Me.RaisePropertyChanged("PAGENO2")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property PAGENO3 As String
            Get
                Return Me.PAGENO3Field
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.PAGENO3Field, value) <> True) Then
                    Me.PAGENO3Field = value
                    Me.RaisePropertyChanged("PAGENO3")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property POLICYNO As String
            Get
                Return Me.POLICYNOField
            End Get
            Set(value As String)
                ' Nothing here checks that POLICYNO is unique or non-empty, so two instances may
                ' carry the same value.
                If (Object.ReferenceEquals(Me.POLICYNOField, value) <> True) Then
                    Me.POLICYNOField = value
                    Me.RaisePropertyChanged("POLICYNO")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property PREMIUM As Decimal?
            Get
                Return Me.PREMIUMField
            End Get
            Set(value As Decimal?)
                ' PREMIUM is stored alone. RSKPREMIUM, SPLITPREM and REMITTANCE are not derived
                ' from it and are not updated when it changes.
                If (Me.PREMIUMField.Equals(value) <> True) Then
                    Me.PREMIUMField = value
                    Me.RaisePropertyChanged("PREMIUM")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property PREVUWAREA As String
            Get
                Return Me.PREVUWAREAField
            End Get
            Set(value As String)
                ' Assigning a new UWAREA does not move the old value here. PREVUWAREA changes only
                ' when it is assigned itself.
                If (Object.ReferenceEquals(Me.PREVUWAREAField, value) <> True) Then
                    Me.PREVUWAREAField = value
                    Me.RaisePropertyChanged("PREVUWAREA")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property RECDATE As Date?
            Get
                Return Me.RECDATEField
            End Get
            Set(value As Date?)
                ' RECDATE, RECDATE2 and RECDATE3 may be set in any order, and the later ones may
                ' stay Nothing while the first holds a value.
                If (Me.RECDATEField.Equals(value) <> True) Then
                    Me.RECDATEField = value
                    Me.RaisePropertyChanged("RECDATE")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property RECDATE2 As Date?
            Get
                Return Me.RECDATE2Field
            End Get
            Set(value As Date?)
                If (Me.RECDATE2Field.Equals(value) <> True) Then
                    Me.RECDATE2Field = value
                    Me.RaisePropertyChanged("RECDATE2")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property RECDATE3 As Date?
            Get
                Return Me.RECDATE3Field
            End Get
            Set(value As Date?)
                If (Me.RECDATE3Field.Equals(value) <> True) Then
                    Me.RECDATE3Field = value
                    Me.RaisePropertyChanged("RECDATE3")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property RECTIME As Integer?
            Get
                Return Me.RECTIMEField
            End Get
            Set(value As Integer?)
                ' RECTIME is an Integer? kept apart from the time of day inside RECDATE. The two
                ' are neither combined nor checked against each other.
                If (Me.RECTIMEField.Equals(value) <> True) Then
                    Me.RECTIMEField = value
                    Me.RaisePropertyChanged("RECTIME")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property RECTIME2 As Integer?
            Get
                Return Me.RECTIME2Field
            End Get
            Set(value As Integer?)
                If (Me.RECTIME2Field.Equals(value) <> True) Then
                    Me.RECTIME2Field = value
                    Me.RaisePropertyChanged("RECTIME2")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property RECTIME3 As Integer?
            Get
                Return Me.RECTIME3Field
            End Get
            Set(value As Integer?)
                If (Me.RECTIME3Field.Equals(value) <> True) Then
                    Me.RECTIME3Field = value
                    Me.RaisePropertyChanged("RECTIME3")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property REISSUEAMT As Decimal?
            Get
                Return Me.REISSUEAMTField
            End Get
            Set(value As Decimal?)
                ' REISSUEAMT, REISSUEPRM, REISSUERMT and REISSUEYRS are four independent values.
                ' Changing the years does not recompute any of the amounts.
                If (Me.REISSUEAMTField.Equals(value) <> True) Then
                    Me.REISSUEAMTField = value
                    Me.RaisePropertyChanged("REISSUEAMT")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property REISSUEPRM As Decimal?
            Get
                Return Me.REISSUEPRMField
            End Get
            Set(value As Decimal?)
                If (Me.REISSUEPRMField.Equals(value) <> True) Then
                    Me.REISSUEPRMField = value
                    Me.RaisePropertyChanged("REISSUEPRM")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property REISSUERMT As Decimal?
            Get
                Return Me.REISSUERMTField
            End Get
            Set(value As Decimal?)
                If (Me.REISSUERMTField.Equals(value) <> True) Then
                    Me.REISSUERMTField = value
                    Me.RaisePropertyChanged("REISSUERMT")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property REISSUEYRS As Integer?
            Get
                Return Me.REISSUEYRSField
            End Get
            Set(value As Integer?)
                If (Me.REISSUEYRSField.Equals(value) <> True) Then
                    Me.REISSUEYRSField = value
                    Me.RaisePropertyChanged("REISSUEYRS")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property REMITTANCE As Decimal?
            Get
                Return Me.REMITTANCEField
            End Get
            Set(value As Decimal?)
                If (Me.REMITTANCEField.Equals(value) <> True) Then
                    Me.REMITTANCEField = value
                    Me.RaisePropertyChanged("REMITTANCE")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property RSKPREMIUM As Decimal?
            Get
                Return Me.RSKPREMIUMField
            End Get
            Set(value As Decimal?)
                If (Me.RSKPREMIUMField.Equals(value) <> True) Then
                    Me.RSKPREMIUMField = value
                    Me.RaisePropertyChanged("RSKPREMIUM")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property SHOPPED As Integer?
            Get
                Return Me.SHOPPEDField
            End Get
            Set(value As Integer?)
                ' SHOPPED is an Integer?, not a Boolean, so any integer can be stored. To this
                ' setter, Nothing, 0 and 1 are three distinct states, and each change between them
                ' raises SHOPPED.
                If (Me.SHOPPEDField.Equals(value) <> True) Then
                    Me.SHOPPEDField = value
                    Me.RaisePropertyChanged("SHOPPED")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property SIGNED As String
            Get
                Return Me.SIGNEDField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.SIGNEDField, value) <> True) Then
                    Me.SIGNEDField = value
                    Me.RaisePropertyChanged("SIGNED")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property SPLITPREM As Decimal?
            Get
                Return Me.SPLITPREMField
            End Get
            Set(value As Decimal?)
                If (Me.SPLITPREMField.Equals(value) <> True) Then
                    Me.SPLITPREMField = value
                    Me.RaisePropertyChanged("SPLITPREM")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property STATUS As String
            Get
                Return Me.STATUSField
            End Get
            Set(value As String)
                ' Any string is stored, and no list of allowed status values is checked. A value
                ' that differs only in case is a different string, so it is stored and raises
                ' STATUS.
                If (Object.ReferenceEquals(Me.STATUSField, value) <> True) Then
                    Me.STATUSField = value
                    Me.RaisePropertyChanged("STATUS")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property SUBSTAMT As Decimal?
            Get
                Return Me.SUBSTAMTField
            End Get
            Set(value As Decimal?)
                If (Me.SUBSTAMTField.Equals(value) <> True) Then
                    Me.SUBSTAMTField = value
                    Me.RaisePropertyChanged("SUBSTAMT")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property SUBSTYRS As Integer?
            Get
                Return Me.SUBSTYRSField
            End Get
            Set(value As Integer?)
                ' SUBSTYRS is stored independently of SUBSTAMT. Changing either one leaves the
                ' other as it was.
                If (Me.SUBSTYRSField.Equals(value) <> True) Then
                    Me.SUBSTYRSField = value
                    Me.RaisePropertyChanged("SUBSTYRS")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property TILendersID As Long
            Get
                Return Me.TILendersIDField
            End Get
            Set(value As Long)
                ' TILendersID and CCMasterID are stored separately, and nothing links one to the
                ' other or checks them against each other.
                If (Me.TILendersIDField.Equals(value) <> True) Then
                    Me.TILendersIDField = value
                    Me.RaisePropertyChanged("TILendersID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property UWAREA As String
            Get
                Return Me.UWAREAField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.UWAREAField, value) <> True) Then
                    Me.UWAREAField = value
                    Me.RaisePropertyChanged("UWAREA")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property UWCODE As String
            Get
                Return Me.UWCODEField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.UWCODEField, value) <> True) Then
                    Me.UWCODEField = value
                    Me.RaisePropertyChanged("UWCODE")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property UWSTATE As String
            Get
                Return Me.UWSTATEField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.UWSTATEField, value) <> True) Then
                    Me.UWSTATEField = value
                    ' Like every setter here, this passes its own property name. It never passes
                    ' an empty name, which listeners would read as all properties changed, so each
                    ' notification names exactly one member.
                    Me.RaisePropertyChanged("UWSTATE")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Handlers run synchronously on the thread that calls the setter, after the new value is
        ''' stored, so they read the updated value. Field-based deserialization sets the fields
        ''' directly and raises nothing. During data-contract deserialization the setters run on an
        ''' object that has no subscribers yet, so nothing is notified either.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Protected so that subclasses can raise notifications for values they compute. The
        ''' argument is passed through unchecked, so Nothing or an empty string reaches listeners
        ''' as-is.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so the setters need no null
            ' check. The name passed in must match the property name exactly, or bound listeners
            ' will not match it to a property.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub

    End Class

End Namespace
