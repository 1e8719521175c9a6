' Defines two data-contract classes that carry records across a service boundary: TIOWNER, with 51
' data members, and a second record with seven. Each public property is backed by a private field.
' DataContractSerializer reads and writes the properties, while formatter-based serialization
' copies the fields directly. Every setter compares the incoming value with its field, stores it
' only when it differs, and then calls RaisePropertyChanged, so a listener gets one
' PropertyChanged event per detected change. ExtensionData keeps elements the contract does not
' map, so a record that is read and then written back still carries them.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace ccLink
    
    ''' <summary>
    ''' The contract Name and Namespace, not the VB class name, identify this type in the message.
    ''' The class can therefore be renamed without effect, but changing either attribute string
    ''' stops it matching the other side's elements. SerializableAttribute also lets formatter-based
    ''' serializers copy the private fields directly.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TIOWNER", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex")>  _
    Public Class TIOWNER
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Marked NonSerialized, so formatter serialization skips it. Only DataContractSerializer
        ''' fills it, through the ExtensionData property, and it stays Nothing for an object built
        ''' in code.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a formatter stream that lacks this field still deserialize, leaving
        ''' the field at its default, here Nothing. Every data field below carries the same
        ''' attribute, so streams written without any one of them still load without error.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AGENTCODEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BATCHIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BOOKNOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BOOKNO2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BOOKNO3Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CALCTECODEField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCMasterIDField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private COVERAGEField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EFFDATEField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' The TIME fields (EFFTIME, ISSUETIME, RECTIME and its numbered variants) are plain
        ''' nullable Integers. No code here converts them to a time of day or checks them as one, so
        ''' any Integer, including a negative one, is held as sent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EFFTIMEField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ENCUMAMT2Field As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ENCUMAMT3Field As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ESTATETYPField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HOMECOVERField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HOMEDISCNTField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INFOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INSTRDATEField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INSTRDATE2Field As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INSTRDATE3Field As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INSTRNAMEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INSTRNAME2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INSTRNAME3Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ISSUEDATEField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ISSUETIMEField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OWN2COVERField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PAGENOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PAGENO2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PAGENO3Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private POLICYNOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PREMIUMField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PREVUWAREAField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RECDATEField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RECDATE2Field As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RECDATE3Field As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RECTIMEField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RECTIME2Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RECTIME3Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private REISSUEAMTField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private REISSUEAPPField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private REISSUEPRMField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private REISSUERMTField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private REISSUEYRSField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private REMITTANCEField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RSKPREMIUMField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SIGNEDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SPLITPREMField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private STATUSField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TIOwnersIDField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UWAREAField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UWCODEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UWSTATEField As String
        
        ''' <summary>
        ''' Raised synchronously by RaisePropertyChanged, on the thread that runs the setter. With
        ''' no handlers attached, RaiseEvent does nothing and throws no exception, so properties can
        ''' be set before anyone subscribes.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Not a DataMember. The serializer fills it with any elements it reads but cannot map to a
        ''' property, and writes them out again on the next serialization, so extra elements survive
        ''' a read-then-write round trip. Its setter raises no PropertyChanged.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' Assigning Nothing discards the held unknown elements, so they are not written on
                ' the next serialization.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With no Name given, the element name is the property name exactly, case included.
        ''' Renaming this property changes the element name, and the value would no longer be read
        ''' from or written to the existing element. The same holds for every DataMember in both
        ''' classes.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AGENTCODE() As String
            Get
                Return Me.AGENTCODEField
            End Get
            Set
                ' Strings are compared by reference, not by content. Assigning a new String with
                ' the same characters as the old one still stores it and raises the event.
                ' Assigning Nothing when the field is already Nothing does neither, so listeners
                ' may see events with no visible change.
                If (Object.ReferenceEquals(Me.AGENTCODEField, value) <> true) Then
                    Me.AGENTCODEField = value
                    ' The field is written before the event fires, so a handler that reads
                    ' AGENTCODE gets the new value.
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
                If (Object.ReferenceEquals(Me.BATCHIDField, value) <> true) Then
                    Me.BATCHIDField = value
                    Me.RaisePropertyChanged("BATCHID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' BOOKNO, BOOKNO2 and BOOKNO3 are separate members with separate fields and elements, as
        ''' are the numbered INSTRDATE, INSTRNAME, PAGENO, RECDATE and RECTIME sets. No code keeps
        ''' them in step, so each must be set on its own, and a gap such as a set third value with
        ''' an empty second one is accepted as is.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BOOKNO() As String
            Get
                Return Me.BOOKNOField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BOOKNOField, value) <> true) Then
                    Me.BOOKNOField = value
                    Me.RaisePropertyChanged("BOOKNO")
                End If
            End Set
        End Property
        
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
        Public Property CALCTECODE() As System.Nullable(Of Integer)
            Get
                Return Me.CALCTECODEField
            End Get
            Set
                ' Nullable(Of Integer).Equals treats two Nothing values as equal and otherwise
                ' compares the numbers. Nothing to Nothing, or 7 to 7, raises nothing. Nothing to
                ' 7, or 7 to Nothing, stores the value and raises the event.
                If (Me.CALCTECODEField.Equals(value) <> true) Then
                    Me.CALCTECODEField = value
                    Me.RaisePropertyChanged("CALCTECODE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CCMasterID() As Long
            Get
                Return Me.CCMasterIDField
            End Get
            Set
                ' Long.Equals compares values, so assigning 42 over a stored 42 neither writes the
                ' field nor notifies.
                If (Me.CCMasterIDField.Equals(value) <> true) Then
                    Me.CCMasterIDField = value
                    Me.RaisePropertyChanged("CCMasterID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property COVERAGE() As System.Nullable(Of Decimal)
            Get
                Return Me.COVERAGEField
            End Get
            Set
                ' Decimal equality ignores trailing zeros. If COVERAGE holds 100.0 and 100.00 is
                ' assigned, Equals returns True, the field keeps 100.0 with its original scale,
                ' and no event fires.
                If (Me.COVERAGEField.Equals(value) <> true) Then
                    Me.COVERAGEField = value
                    Me.RaisePropertyChanged("COVERAGE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EFFDATE() As System.Nullable(Of Date)
            Get
                Return Me.EFFDATEField
            End Get
            Set
                ' DateTime equality compares ticks only and ignores Kind. Assigning a UTC value
                ' with the same ticks as a stored local value counts as no change, so the field
                ' keeps the old Kind. That Kind then decides how the serializer writes the
                ' time-zone part.
                If (Me.EFFDATEField.Equals(value) <> true) Then
                    Me.EFFDATEField = value
                    Me.RaisePropertyChanged("EFFDATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EFFTIME() As System.Nullable(Of Integer)
            Get
                Return Me.EFFTIMEField
            End Get
            Set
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
        Public Property HOMECOVER() As System.Nullable(Of Decimal)
            Get
                Return Me.HOMECOVERField
            End Get
            Set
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
                ' No length limit is applied here. A long string is stored and serialized whole.
                If (Object.ReferenceEquals(Me.INFOField, value) <> true) Then
                    Me.INFOField = value
                    Me.RaisePropertyChanged("INFO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INSTRDATE() As System.Nullable(Of Date)
            Get
                Return Me.INSTRDATEField
            End Get
            Set
                If (Me.INSTRDATEField.Equals(value) <> true) Then
                    Me.INSTRDATEField = value
                    Me.RaisePropertyChanged("INSTRDATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INSTRDATE2() As System.Nullable(Of Date)
            Get
                Return Me.INSTRDATE2Field
            End Get
            Set
                If (Me.INSTRDATE2Field.Equals(value) <> true) Then
                    Me.INSTRDATE2Field = value
                    Me.RaisePropertyChanged("INSTRDATE2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INSTRDATE3() As System.Nullable(Of Date)
            Get
                Return Me.INSTRDATE3Field
            End Get
            Set
                If (Me.INSTRDATE3Field.Equals(value) <> true) Then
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
        
        ''' <summary>
        ''' A Nothing ISSUEDATE is serialized as a nil element rather than left out, because
        ''' EmitDefaultValue keeps its default. The reading side therefore sees the element present
        ''' but empty.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ISSUEDATE() As System.Nullable(Of Date)
            Get
                Return Me.ISSUEDATEField
            End Get
            Set
                If (Me.ISSUEDATEField.Equals(value) <> true) Then
                    Me.ISSUEDATEField = value
                    Me.RaisePropertyChanged("ISSUEDATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ISSUETIME() As System.Nullable(Of Integer)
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
                ' Only reference identity decides whether an event fires, so an empty string
                ' replacing Nothing raises it, even though both may look blank to a user.
                If (Object.ReferenceEquals(Me.POLICYNOField, value) <> true) Then
                    Me.POLICYNOField = value
                    Me.RaisePropertyChanged("POLICYNO")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Each amount setter touches only its own field. No total or ratio among PREMIUM,
        ''' RSKPREMIUM, SPLITPREM, REMITTANCE or the REISSUE amounts is computed or checked in this
        ''' class.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PREMIUM() As System.Nullable(Of Decimal)
            Get
                Return Me.PREMIUMField
            End Get
            Set
                If (Me.PREMIUMField.Equals(value) <> true) Then
                    Me.PREMIUMField = value
                    Me.RaisePropertyChanged("PREMIUM")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' PREVUWAREA is not updated when UWAREA changes, because the two setters are independent.
        ''' A caller that needs the earlier UWAREA here must copy it before assigning the new one.
        ''' </summary>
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
        Public Property RECDATE() As System.Nullable(Of Date)
            Get
                Return Me.RECDATEField
            End Get
            Set
                If (Me.RECDATEField.Equals(value) <> true) Then
                    Me.RECDATEField = value
                    Me.RaisePropertyChanged("RECDATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RECDATE2() As System.Nullable(Of Date)
            Get
                Return Me.RECDATE2Field
            End Get
            Set
                If (Me.RECDATE2Field.Equals(value) <> true) Then
                    Me.RECDATE2Field = value
                    Me.RaisePropertyChanged("RECDATE2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RECDATE3() As System.Nullable(Of Date)
            Get
                Return Me.RECDATE3Field
            End Get
            Set
                If (Me.RECDATE3Field.Equals(value) <> true) Then
                    Me.RECDATE3Field = value
                    Me.RaisePropertyChanged("RECDATE3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RECTIME() As System.Nullable(Of Integer)
            Get
                Return Me.RECTIMEField
            End Get
            Set
                If (Me.RECTIMEField.Equals(value) <> true) Then
                    Me.RECTIMEField = value
                    Me.RaisePropertyChanged("RECTIME")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RECTIME2() As System.Nullable(Of Integer)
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
        Public Property RECTIME3() As System.Nullable(Of Integer)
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
        Public Property REISSUEAPP() As System.Nullable(Of Boolean)
            Get
                Return Me.REISSUEAPPField
            End Get
            Set
                ' A Nullable(Of Boolean) has three states: Nothing, False and True. Going from
                ' Nothing to False counts as a change and raises the event, because Nothing and
                ' False are not equal.
                If (Me.REISSUEAPPField.Equals(value) <> true) Then
                    Me.REISSUEAPPField = value
                    Me.RaisePropertyChanged("REISSUEAPP")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property REISSUEPRM() As System.Nullable(Of Decimal)
            Get
                Return Me.REISSUEPRMField
            End Get
            Set
                If (Me.REISSUEPRMField.Equals(value) <> true) Then
                    Me.REISSUEPRMField = value
                    Me.RaisePropertyChanged("REISSUEPRM")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property REISSUERMT() As System.Nullable(Of Decimal)
            Get
                Return Me.REISSUERMTField
            End Get
            Set
                If (Me.REISSUERMTField.Equals(value) <> true) Then
                    Me.REISSUERMTField = value
                    Me.RaisePropertyChanged("REISSUERMT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' No range is enforced: zero or negative counts are stored, notified and serialized as
        ''' given.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property REISSUEYRS() As System.Nullable(Of Integer)
            Get
                Return Me.REISSUEYRSField
            End Get
            Set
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
                ' A negative amount such as -25.00 is stored and notified like any other value,
                ' because the setter validates nothing.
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
        
        ''' <summary>
        ''' SIGNED is a String, not a Boolean, so any text is accepted, and nothing here maps it to
        ''' a yes or no value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SIGNED() As String
            Get
                Return Me.SIGNEDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SIGNEDField, value) <> true) Then
                    Me.SIGNEDField = value
                    Me.RaisePropertyChanged("SIGNED")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SPLITPREM() As System.Nullable(Of Decimal)
            Get
                Return Me.SPLITPREMField
            End Get
            Set
                If (Me.SPLITPREMField.Equals(value) <> true) Then
                    Me.SPLITPREMField = value
                    Me.RaisePropertyChanged("SPLITPREM")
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
        ''' Like CCMasterID, a non-nullable Long. Assigning 0 to a new object raises no event,
        ''' because the field already holds 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TIOwnersID() As Long
            Get
                Return Me.TIOwnersIDField
            End Get
            Set
                If (Me.TIOwnersIDField.Equals(value) <> true) Then
                    Me.TIOwnersIDField = value
                    Me.RaisePropertyChanged("TIOwnersID")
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
                ' No casing or code-list check is done, so "ab" and "AB" are stored as different
                ' values and switching between them raises the event.
                If (Object.ReferenceEquals(Me.UWSTATEField, value) <> true) Then
                    Me.UWSTATEField = value
                    Me.RaisePropertyChanged("UWSTATE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Protected, so derived classes can notify through the same event. The name passed must
        ''' match a property name exactly, including case, because listeners compare it with
        ''' property names. A misspelled name fires an event that matches no property.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Each call allocates new event args, and handlers run before the setter returns. An
            ' exception thrown by a handler propagates out of the property setter after the field
            ' has already been updated.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Shares no code or state with TIOWNER but repeats the same field, setter and notification
    ''' pattern. A change to one class's behaviour is therefore not picked up by the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="uspGetCCMasterIDAndClientIDandFileNoAndSettlementAgencyByEmail_Result", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex")>  _
    Public Class uspGetCCMasterIDAndClientIDandFileNoAndSettlementAgencyByEmail_Result
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Both classes carry a CCMasterID Long, but nothing links them, so copying a value from
        ''' one to the other is left to the caller.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCMasterIDField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FileNoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StatusField As String
        
        ''' <summary>
        ''' clientid is an Integer, not a Long like CCMasterID. A value in the message above
        ''' 2,147,483,647 cannot fit and makes deserialization fail.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private clientidField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private propertyaddressField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private shortlegalField As String
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The mixed and lowercase member names are kept exactly. XML element names are
        ''' case-sensitive, so an element named ClientID would not fill clientid.
        ''' </summary>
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
        
        ''' <summary>
        ''' This Status differs from TIOWNER's STATUS only by case. They are different members on
        ''' different contracts, and each notifies with its own spelling.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property clientid() As Integer
            Get
                Return Me.clientidField
            End Get
            Set
                ' Compared by value. Assigning 0 while clientid still holds its default 0 raises
                ' no event, so a listener cannot detect that an explicit 0 was set.
                If (Me.clientidField.Equals(value) <> true) Then
                    Me.clientidField = value
                    Me.RaisePropertyChanged("clientid")
                End If
            End Set
        End Property
        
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property shortlegal() As String
            Get
                Return Me.shortlegalField
            End Get
            Set
                If (Object.ReferenceEquals(Me.shortlegalField, value) <> true) Then
                    Me.shortlegalField = value
                    Me.RaisePropertyChanged("shortlegal")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Behaves like TIOWNER's method but is a separate copy. Listeners of this class receive
        ''' names such as clientid and propertyaddress in their lowercase form, exactly as passed by
        ''' the setters.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
