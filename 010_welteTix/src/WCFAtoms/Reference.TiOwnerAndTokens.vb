' Three data-contract classes carry an owner record and two token replies between this program and
' a service, and each can also go through binary serialization. Every public property wraps one
' private field. Its setter compares the new value with the stored one and, only when they differ,
' stores it and then calls the class's protected RaisePropertyChanged to raise PropertyChanged.
' The data-contract serializer works through the properties, while binary serialization works on
' the fields. No class validates, converts or cross-checks values: each holds exactly what was
' assigned or received.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization

Namespace WCFAtoms
    
    ''' <summary>
    ''' Data contract for an owner's policy record. The contract Name and Namespace must match what
    ''' the service sends. If either changes, incoming elements no longer bind to these members:
    ''' they land in ExtensionData or are dropped, and the properties stay at their defaults.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TIOWNER", [Namespace]:="http://schemas.datacontract.org/2004/07/AtomPublic.Common.Data"),  _
     System.SerializableAttribute()>  _
    Public Class TIOWNER
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Excluded from binary (Serializable) serialization, so unknown members carried in
        ''' ExtensionData survive only a data-contract round trip, not a binary one.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a binary stream that lacks this field still deserialize, leaving the
        ''' field at its default. The same pattern applies to every field below.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AGENTCODEField As String
        
        ''' <summary>
        ''' Each field starts at its type default when an object is built with New: Nothing for
        ''' every String and every Decimal?, and 0 for the Long identifier. No constructor is
        ''' declared, so nothing else sets a starting value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BATCHIDField As String
        
        ''' <summary>
        ''' BOOKNO, BOOKNO2 and BOOKNO3 are three separate slots. Nothing in this class requires the
        ''' second to be filled before the third or keeps them in step. PAGENO, INSTRDATE,
        ''' INSTRNAME, RECDATE and RECTIME follow the same numbered pattern.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BOOKNOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BOOKNO2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BOOKNO3Field As String
        
        ''' <summary>
        ''' Declared as Decimal? rather than Decimal, so an absent value (Nothing) stays distinct
        ''' from a value of 0, and HasValue tells the two apart.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CALCTECODEField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private COMPANYIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private COVERAGEField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' Dates are held as String and never parsed here, so whatever text is assigned or received
        ''' is kept as is, with no format check.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EFFDATEField As String
        
        ''' <summary>
        ''' Held apart from EFFDATE. The class never combines a date field with a time field, so
        ''' code that needs one moment must join them itself.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EFFTIMEField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' Independent of ENCUMAMT3. No sum, bound or ordering between the amount fields (COVERAGE,
        ''' PREMIUM, RSKPREMIUM and the rest) is enforced here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ENCUMAMT2Field As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ENCUMAMT3Field As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ESTATETYPField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FILENOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HOMECOVERField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HOMEDISCNTField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INFOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INSTRDATEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INSTRDATE2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INSTRDATE3Field As String
        
        ''' <summary>
        ''' Names are plain text. Nothing here looks them up or checks them against any other
        ''' record.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INSTRNAMEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INSTRNAME2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INSTRNAME3Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ISSUEDATEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ISSUETIMEField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OWN2COVERField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PAGENOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PAGENO2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PAGENO3Field As String
        
        ''' <summary>
        ''' Kept as text, so leading zeros or letters inside a number survive a round trip
        ''' unchanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private POLICYNOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PREMIUMField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PREVUWAREAField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RECDATEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RECDATE2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RECDATE3Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RECTIMEField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RECTIME2Field As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RECTIME3Field As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private REISSUEAMTField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private REISSUEYRSField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private REMITTANCEField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RSKPREMIUMField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SIGNEDField As String
        
        ''' <summary>
        ''' Free text. No set of allowed values is checked when it is assigned or received.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private STATUSField As String
        
        ''' <summary>
        ''' The only non-nullable member. When the element is absent from a message, it deserializes
        ''' as 0, so a missing identifier cannot be told apart from an identifier of 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TIOWNERSIDField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UWAREAField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UWCODEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UWSTATEField As String
        
        ''' <summary>
        ''' Holds elements the service sent that this class has no member for, so they are written
        ''' back when the object is returned to the service. Hidden from property grids.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' Returns Nothing until the serializer has read a message into this object, so an
                ' object made with New carries no unknown elements.
                Return Me.extensionDataField
            End Get
            Set
                ' The setter stores whatever it is given, with no comparison and no
                ' PropertyChanged. Assigning Nothing discards any unknown elements kept so far.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No IsRequired or Order is given on any DataMember. A missing element therefore leaves
        ''' the property at Nothing rather than failing, and the serializer writes members in
        ''' alphabetical order of name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AGENTCODE() As String
            Get
                ' Returns the stored reference unchanged, Nothing included. Callers must handle
                ' Nothing on any String property of a new or sparsely filled object.
                Return Me.AGENTCODEField
            End Get
            Set
                ' The comparison is by reference, not by text. Setting a new String instance that
                ' holds the same characters still stores it and raises PropertyChanged. Setting
                ' Nothing over Nothing, or the very same instance, does neither. The same rule
                ' holds for every String property in this class.
                If (Object.ReferenceEquals(Me.AGENTCODEField, value) <> true) Then
                    ' The field is written only inside the If. Every stored change is therefore
                    ' announced once, and an assignment that fails the check leaves both the field
                    ' and listeners untouched.
                    Me.AGENTCODEField = value
                    ' The field is assigned before the event is raised, so a handler that reads
                    ' the property sees the new value. Keep this order.
                    Me.RaisePropertyChanged("AGENTCODE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BATCHID() As String
            Get
                Return Me.BATCHIDField
            End Get
            Set
                ' Worked example: assigning the literal "B7" twice stores it once and raises one
                ' event, because Visual Basic interns equal literals into one instance. Assigning
                ' New String("x"c, 3) twice raises two events, because each call builds a fresh
                ' instance with the same text.
                If (Object.ReferenceEquals(Me.BATCHIDField, value) <> true) Then
                    Me.BATCHIDField = value
                    Me.RaisePropertyChanged("BATCHID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' When the data-contract serializer reads a message, it assigns each element that is
        ''' present through these setters. PropertyChanged fires then too, but only handlers already
        ''' attached to that instance see it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BOOKNO() As String
            Get
                ' The class carries DebuggerStepThrough, so stepping into this getter from calling
                ' code moves straight past it.
                Return Me.BOOKNOField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BOOKNOField, value) <> true) Then
                    Me.BOOKNOField = value
                    ' If a PropertyChanged handler throws, the exception leaves this setter after
                    ' the new value is already stored. The property then keeps the new value even
                    ' though the caller sees a failure.
                    Me.RaisePropertyChanged("BOOKNO")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Worked example of the name ordering: BOOKNO is a prefix of BOOKNO2, so it sorts first.
        ''' The serializer writes BOOKNO, then BOOKNO2, then BOOKNO3, then CALCTECODE.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BOOKNO2() As String
            Get
                Return Me.BOOKNO2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.BOOKNO2Field, value) <> true) Then
                    Me.BOOKNO2Field = value
                    Me.RaisePropertyChanged("BOOKNO2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BOOKNO3() As String
            Get
                Return Me.BOOKNO3Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.BOOKNO3Field, value) <> true) Then
                    Me.BOOKNO3Field = value
                    Me.RaisePropertyChanged("BOOKNO3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CALCTECODE() As System.Nullable(Of Decimal)
            Get
                Return Me.CALCTECODEField
            End Get
            Set
                ' Nullable(Of Decimal).Equals compares by value. Nothing over Nothing is equal, so
                ' no event is raised; Nothing against a value is unequal. Decimal equality ignores
                ' scale: setting 1.00 when the field holds 1.0 counts as equal, so the field keeps
                ' 1.0 and no event fires. The same applies to every Decimal? property below.
                If (Me.CALCTECODEField.Equals(value) <> true) Then
                    Me.CALCTECODEField = value
                    Me.RaisePropertyChanged("CALCTECODE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' DataMember gives no Name, so the element name is the property name itself. Renaming
        ''' COMPANYID, or any property here, changes the wire name, and incoming COMPANYID elements
        ''' then fall into ExtensionData.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property COMPANYID() As String
            Get
                Return Me.COMPANYIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.COMPANYIDField, value) <> true) Then
                    Me.COMPANYIDField = value
                    ' The literal must be changed by hand whenever the property is renamed. If it
                    ' is not, listeners get a name that matches no property and do not refresh.
                    Me.RaisePropertyChanged("COMPANYID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property COVERAGE() As System.Nullable(Of Decimal)
            Get
                Return Me.COVERAGEField
            End Get
            Set
                ' Worked example: with the field at Nothing, assigning 0D fires PropertyChanged
                ' and stores 0. Assigning 0D again is silent. Assigning Nothing then fires again
                ' and clears it. So 0 and Nothing are distinct states here, unlike TIOWNERSID.
                If (Me.COVERAGEField.Equals(value) <> true) Then
                    Me.COVERAGEField = value
                    Me.RaisePropertyChanged("COVERAGE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EFFDATE() As String
            Get
                Return Me.EFFDATEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EFFDATEField, value) <> true) Then
                    Me.EFFDATEField = value
                    Me.RaisePropertyChanged("EFFDATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EFFTIME() As System.Nullable(Of Decimal)
            Get
                Return Me.EFFTIMEField
            End Get
            Set
                ' With Option Strict On, a Double or a String must be converted explicitly, for
                ' example with CDec, before it can be assigned here. An Integer widens to Decimal?
                ' without a cast.
                If (Me.EFFTIMEField.Equals(value) <> true) Then
                    Me.EFFTIMEField = value
                    Me.RaisePropertyChanged("EFFTIME")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ENCUMAMT2() As System.Nullable(Of Decimal)
            Get
                Return Me.ENCUMAMT2Field
            End Get
            Set
                If (Me.ENCUMAMT2Field.Equals(value) <> true) Then
                    Me.ENCUMAMT2Field = value
                    Me.RaisePropertyChanged("ENCUMAMT2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ENCUMAMT3() As System.Nullable(Of Decimal)
            Get
                Return Me.ENCUMAMT3Field
            End Get
            Set
                If (Me.ENCUMAMT3Field.Equals(value) <> true) Then
                    Me.ENCUMAMT3Field = value
                    Me.RaisePropertyChanged("ENCUMAMT3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ESTATETYP() As String
            Get
                Return Me.ESTATETYPField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ESTATETYPField, value) <> true) Then
                    Me.ESTATETYPField = value
                    Me.RaisePropertyChanged("ESTATETYP")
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HOMECOVER() As System.Nullable(Of Decimal)
            Get
                Return Me.HOMECOVERField
            End Get
            Set
                ' Any Decimal is accepted, including negative values and 0. No range check applies
                ' to these amounts.
                If (Me.HOMECOVERField.Equals(value) <> true) Then
                    Me.HOMECOVERField = value
                    Me.RaisePropertyChanged("HOMECOVER")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HOMEDISCNT() As System.Nullable(Of Decimal)
            Get
                Return Me.HOMEDISCNTField
            End Get
            Set
                If (Me.HOMEDISCNTField.Equals(value) <> true) Then
                    Me.HOMEDISCNTField = value
                    Me.RaisePropertyChanged("HOMEDISCNT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INFO() As String
            Get
                Return Me.INFOField
            End Get
            Set
                ' Text of any length is stored as given. No trimming, casing or length limit is
                ' applied here.
                If (Object.ReferenceEquals(Me.INFOField, value) <> true) Then
                    Me.INFOField = value
                    Me.RaisePropertyChanged("INFO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INSTRDATE() As String
            Get
                Return Me.INSTRDATEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.INSTRDATEField, value) <> true) Then
                    Me.INSTRDATEField = value
                    Me.RaisePropertyChanged("INSTRDATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INSTRDATE2() As String
            Get
                Return Me.INSTRDATE2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.INSTRDATE2Field, value) <> true) Then
                    Me.INSTRDATE2Field = value
                    Me.RaisePropertyChanged("INSTRDATE2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INSTRDATE3() As String
            Get
                Return Me.INSTRDATE3Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.INSTRDATE3Field, value) <> true) Then
                    Me.INSTRDATE3Field = value
                    Me.RaisePropertyChanged("INSTRDATE3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INSTRNAME() As String
            Get
                Return Me.INSTRNAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.INSTRNAMEField, value) <> true) Then
                    Me.INSTRNAMEField = value
                    Me.RaisePropertyChanged("INSTRNAME")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INSTRNAME2() As String
            Get
                Return Me.INSTRNAME2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.INSTRNAME2Field, value) <> true) Then
                    Me.INSTRNAME2Field = value
                    Me.RaisePropertyChanged("INSTRNAME2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INSTRNAME3() As String
            Get
                Return Me.INSTRNAME3Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.INSTRNAME3Field, value) <> true) Then
                    Me.INSTRNAME3Field = value
                    Me.RaisePropertyChanged("INSTRNAME3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ISSUEDATE() As String
            Get
                Return Me.ISSUEDATEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ISSUEDATEField, value) <> true) Then
                    Me.ISSUEDATEField = value
                    Me.RaisePropertyChanged("ISSUEDATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ISSUETIME() As System.Nullable(Of Decimal)
            Get
                Return Me.ISSUETIMEField
            End Get
            Set
                If (Me.ISSUETIMEField.Equals(value) <> true) Then
                    Me.ISSUETIMEField = value
                    Me.RaisePropertyChanged("ISSUETIME")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OWN2COVER() As System.Nullable(Of Decimal)
            Get
                Return Me.OWN2COVERField
            End Get
            Set
                If (Me.OWN2COVERField.Equals(value) <> true) Then
                    Me.OWN2COVERField = value
                    Me.RaisePropertyChanged("OWN2COVER")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PAGENO() As String
            Get
                Return Me.PAGENOField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PAGENOField, value) <> true) Then
                    Me.PAGENOField = value
                    Me.RaisePropertyChanged("PAGENO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PAGENO2() As String
            Get
                Return Me.PAGENO2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.PAGENO2Field, value) <> true) Then
                    Me.PAGENO2Field = value
                    Me.RaisePropertyChanged("PAGENO2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PAGENO3() As String
            Get
                Return Me.PAGENO3Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.PAGENO3Field, value) <> true) Then
                    Me.PAGENO3Field = value
                    Me.RaisePropertyChanged("PAGENO3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property POLICYNO() As String
            Get
                Return Me.POLICYNOField
            End Get
            Set
                If (Object.ReferenceEquals(Me.POLICYNOField, value) <> true) Then
                    Me.POLICYNOField = value
                    Me.RaisePropertyChanged("POLICYNO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PREMIUM() As System.Nullable(Of Decimal)
            Get
                Return Me.PREMIUMField
            End Get
            Set
                ' Decimal holds base-10 values exactly, so an amount like 0.1 is stored as 0.1
                ' with no binary rounding. Rounding can enter only when a Double is converted
                ' before assignment.
                If (Me.PREMIUMField.Equals(value) <> true) Then
                    Me.PREMIUMField = value
                    Me.RaisePropertyChanged("PREMIUM")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PREVUWAREA() As String
            Get
                Return Me.PREVUWAREAField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PREVUWAREAField, value) <> true) Then
                    Me.PREVUWAREAField = value
                    Me.RaisePropertyChanged("PREVUWAREA")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RECDATE() As String
            Get
                Return Me.RECDATEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RECDATEField, value) <> true) Then
                    Me.RECDATEField = value
                    Me.RaisePropertyChanged("RECDATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RECDATE2() As String
            Get
                Return Me.RECDATE2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.RECDATE2Field, value) <> true) Then
                    Me.RECDATE2Field = value
                    Me.RaisePropertyChanged("RECDATE2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RECDATE3() As String
            Get
                Return Me.RECDATE3Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.RECDATE3Field, value) <> true) Then
                    Me.RECDATE3Field = value
                    Me.RaisePropertyChanged("RECDATE3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RECTIME() As System.Nullable(Of Decimal)
            Get
                Return Me.RECTIMEField
            End Get
            Set
                ' Times kept as numbers compare by value, so an equal time assigned again is
                ' silent. The String dates beside them notify whenever the instance differs.
                If (Me.RECTIMEField.Equals(value) <> true) Then
                    Me.RECTIMEField = value
                    Me.RaisePropertyChanged("RECTIME")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RECTIME2() As System.Nullable(Of Decimal)
            Get
                Return Me.RECTIME2Field
            End Get
            Set
                If (Me.RECTIME2Field.Equals(value) <> true) Then
                    Me.RECTIME2Field = value
                    Me.RaisePropertyChanged("RECTIME2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RECTIME3() As System.Nullable(Of Decimal)
            Get
                Return Me.RECTIME3Field
            End Get
            Set
                If (Me.RECTIME3Field.Equals(value) <> true) Then
                    Me.RECTIME3Field = value
                    Me.RaisePropertyChanged("RECTIME3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property REISSUEAMT() As System.Nullable(Of Decimal)
            Get
                Return Me.REISSUEAMTField
            End Get
            Set
                If (Me.REISSUEAMTField.Equals(value) <> true) Then
                    Me.REISSUEAMTField = value
                    Me.RaisePropertyChanged("REISSUEAMT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property REISSUEYRS() As System.Nullable(Of Decimal)
            Get
                Return Me.REISSUEYRSField
            End Get
            Set
                ' Held as Decimal?, so fractional values are accepted, and nothing here rounds
                ' them to a whole number.
                If (Me.REISSUEYRSField.Equals(value) <> true) Then
                    Me.REISSUEYRSField = value
                    Me.RaisePropertyChanged("REISSUEYRS")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property REMITTANCE() As System.Nullable(Of Decimal)
            Get
                Return Me.REMITTANCEField
            End Get
            Set
                If (Me.REMITTANCEField.Equals(value) <> true) Then
                    Me.REMITTANCEField = value
                    Me.RaisePropertyChanged("REMITTANCE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RSKPREMIUM() As System.Nullable(Of Decimal)
            Get
                Return Me.RSKPREMIUMField
            End Get
            Set
                If (Me.RSKPREMIUMField.Equals(value) <> true) Then
                    Me.RSKPREMIUMField = value
                    Me.RaisePropertyChanged("RSKPREMIUM")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SIGNED() As String
            Get
                Return Me.SIGNEDField
            End Get
            Set
                ' Held as String, not Boolean. Any text is accepted, and nothing maps it to true
                ' or false.
                If (Object.ReferenceEquals(Me.SIGNEDField, value) <> true) Then
                    Me.SIGNEDField = value
                    Me.RaisePropertyChanged("SIGNED")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property STATUS() As String
            Get
                Return Me.STATUSField
            End Get
            Set
                If (Object.ReferenceEquals(Me.STATUSField, value) <> true) Then
                    Me.STATUSField = value
                    Me.RaisePropertyChanged("STATUS")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Under Option Strict On, an Integer widens into this Long without a cast. A Decimal needs
        ''' CLng, which rounds half to even (CLng(2.5D) is 2) and throws OverflowException outside
        ''' the Long range.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TIOWNERSID() As Long
            Get
                Return Me.TIOWNERSIDField
            End Get
            Set
                ' Long.Equals compares by value, so assigning the current number again, including
                ' the default 0, raises no event.
                If (Me.TIOWNERSIDField.Equals(value) <> true) Then
                    ' Worked example: the field starts at 0, so assigning 0 is silent. Assigning
                    ' 42 stores it and raises one event, and assigning 42 again is silent.
                    Me.TIOWNERSIDField = value
                    Me.RaisePropertyChanged("TIOWNERSID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UWAREA() As String
            Get
                Return Me.UWAREAField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UWAREAField, value) <> true) Then
                    Me.UWAREAField = value
                    Me.RaisePropertyChanged("UWAREA")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UWCODE() As String
            Get
                Return Me.UWCODEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UWCODEField, value) <> true) Then
                    Me.UWCODEField = value
                    Me.RaisePropertyChanged("UWCODE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UWSTATE() As String
            Get
                Return Me.UWSTATEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UWSTATEField, value) <> true) Then
                    Me.UWSTATEField = value
                    Me.RaisePropertyChanged("UWSTATE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers run synchronously on the thread that calls the setter, once per actual change.
        ''' Data binding that listens here is updated only through the property setters; writing to
        ''' the backing fields directly bypasses notification.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The propertyName passed here must equal the public property name exactly, including
        ''' case, or bound listeners will not match it. RaiseEvent does nothing when there are no
        ''' subscribers.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Passes Me as the sender, so a handler attached to several objects can tell which one
            ' changed. The event args carry only the name, so a handler reads the property to get
            ' the new value, which is already stored.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Data contract for a reply carrying an error text and a list of strings. It shares the
    ''' AtomPublic.Common.Data contract namespace with TIOWNER, and its Name must match what the
    ''' service sends.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="msTokenStrings", [Namespace]:="http://schemas.datacontract.org/2004/07/AtomPublic.Common.Data"),  _
     System.SerializableAttribute()>  _
    Public Class msTokenStrings
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' A String, so the reply's error is free text. Nothing means the element was absent or
        ''' never set, and no other flag tells those two apart.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private errorField As String
        
        ''' <summary>
        ''' An array reference that stays Nothing when the element is absent. Callers should check
        ''' for Nothing before enumerating.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private stringsField() As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' Copying the known properties from one object to another does not carry this
                ' store across. Unknown elements go back out only with the object that received
                ' them, unless this property is copied too.
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The brackets only escape the Visual Basic keyword. The property, and so the data member
        ''' and the change notification, is named "error".
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property [error]() As String
            Get
                Return Me.errorField
            End Get
            Set
                ' Setting error does not clear strings, and setting strings does not clear error.
                ' A caller that reuses one object for several replies must reset both.
                If (Object.ReferenceEquals(Me.errorField, value) <> true) Then
                    Me.errorField = value
                    ' The notification uses the unbracketed name "error", matching the property
                    ' name that binding sees.
                    Me.RaisePropertyChanged("error")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' An array member is written as one element with one child per item. Nothing is written as
        ''' a nil element, while a zero-length array gives an element with no children.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property strings() As String()
            Get
                ' Worked example: reading strings into s, writing s(0) = "x", and assigning s back
                ' raises nothing, because the reference is unchanged. Assigning CType(s.Clone(),
                ' String()) instead raises one event.
                Return Me.stringsField
            End Get
            Set
                ' The array is compared by reference. Replacing or editing elements inside the
                ' existing array raises no PropertyChanged; only assigning a different array
                ' instance does. Assigning the same instance again, or Nothing over Nothing, is
                ' silent.
                If (Object.ReferenceEquals(Me.stringsField, value) <> true) Then
                    ' Keeps the caller's array, not a copy. Later writes by whoever still holds
                    ' that array show up through this property without any notification.
                    Me.stringsField = value
                    ' A zero-length array is a real instance, distinct from Nothing, so going from
                    ' Nothing to an empty array notifies.
                    Me.RaisePropertyChanged("strings")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Separate from the TIOWNER event. Each class raises only its own, and nothing forwards a
        ''' change from one object to another.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Not Overridable. A derived class can call it to notify, but cannot intercept or replace
        ''' how notifications are raised.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Data contract for a reply carrying an error text with a single role and a list of roles, in
    ''' the same contract namespace as the other two classes.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="msTokenRoles", [Namespace]:="http://schemas.datacontract.org/2004/07/AtomPublic.Common.Data"),  _
     System.SerializableAttribute()>  _
    Public Class msTokenRoles
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private errorField As String
        
        ''' <summary>
        ''' Holds a single role next to the roles array. Both are optional and either may be Nothing
        ''' after deserialization.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private roleField As aspnet_Roles
        
        ''' <summary>
        ''' The single role and the roles array are independent references. Nothing keeps role
        ''' inside roles or in step with it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private rolesField() As aspnet_Roles
        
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
        Public Property [error]() As String
            Get
                Return Me.errorField
            End Get
            Set
                If (Object.ReferenceEquals(Me.errorField, value) <> true) Then
                    Me.errorField = value
                    Me.RaisePropertyChanged("error")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property role() As aspnet_Roles
            Get
                Return Me.roleField
            End Get
            Set
                ' Compared by reference, so assigning a different instance with identical contents
                ' still raises PropertyChanged. Changing members of the current instance does not
                ' raise this class's event.
                If (Object.ReferenceEquals(Me.roleField, value) <> true) Then
                    ' Worked example: assigning r, then Nothing, then r again raises three events
                    ' and ends holding r.
                    Me.roleField = value
                    Me.RaisePropertyChanged("role")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The element name is roles in lower case. XML names match case-sensitively, so an element
        ''' spelled Roles would not bind here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property roles() As aspnet_Roles()
            Get
                ' Nothing when the reply carried no roles element. An element with no items gives
                ' an empty array instead, so Is Nothing and Length = 0 are separate checks.
                Return Me.rolesField
            End Get
            Set
                ' As with strings in msTokenStrings, changes inside the existing array go
                ' unnoticed. Assign a new array to notify listeners.
                If (Object.ReferenceEquals(Me.rolesField, value) <> true) Then
                    Me.rolesField = value
                    Me.RaisePropertyChanged("roles")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The handlers attached here are held by this object. A handler attached and never removed
        ''' keeps its target reachable for as long as this object is.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Kept Protected, so only this class, or a class derived from it, can raise change
        ''' notifications.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' With more than one handler, they run in the order they were attached. If one throws,
            ' the later ones are not called for that change.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
