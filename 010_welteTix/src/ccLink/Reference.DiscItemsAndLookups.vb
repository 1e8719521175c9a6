' Defines four data contract classes for records exchanged with a remote service: a disbursement
' line item, an outside partner contact, a product type entry and a document viewer entry. Each
' class keeps one private field per wire member behind a public property. DataContractSerializer
' reads and writes those properties by name in ordinal order, and stores elements it does not
' recognise in ExtensionData so they are written back when that instance is sent again. Every data
' member setter compares the incoming value with the stored one, and only when they differ does it
' store the value and call RaisePropertyChanged, which fires PropertyChanged for bound views.
' Instances share no state, and the classes need no particular call order.
Option Strict On
Option Explicit On


Namespace ccLink
    
    ''' <summary>
    ''' DISCITEM is one disbursement line item. Name and Namespace must match the service's contract
    ''' exactly or DataContractSerializer will not map the element, so the class itself can be
    ''' renamed only if Name stays. No member sets an Order, so members go on the wire in ordinal
    ''' alphabetical order of their names, uppercase before lowercase: DESCKEY, then DESCNAME, then
    ''' DiscItemsID.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DISCITEM", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Public Class DISCITEM
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Elements the service sends that this class has no member for are kept here, so a
        ''' received item sent back keeps them. NonSerialized means they are dropped when the object
        ''' goes through the Serializable (binary) path instead of the data contract path.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets the Serializable path read a stream that lacks this field, and is on
        ''' every field below for the same reason. Nothing in a Nullable amount means the member was
        ''' absent or nil, which is not the same as 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ANNUALField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' CCMasterID is a plain Long, so when the member is absent it reads as 0 and cannot be
        ''' told apart from a sent 0. DiscItemsID behaves the same.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCMasterIDField As Long
        
        ''' <summary>
        ''' A Nullable Integer, so setting 0 over Nothing counts as a change and raises the event. A
        ''' Nothing read back means the member was absent or nil, not zero.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CHECKField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Strings start as Nothing, so an absent DESCKEY reads as Nothing. EmitDefaultValue is
        ''' left at its default of True, so a Nothing value is written back out as a nil element
        ''' rather than left out.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DESCKEYField As String
        
        ''' <summary>
        ''' DESCNAME and DiscItemsID differ first at their second character, E (69) against i (105),
        ''' so DESCNAME goes first. The fields are declared in the same order the wire uses.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DESCNAMEField As String
        
        ''' <summary>
        ''' Declared as Long, so copying DiscItemsID into an Integer needs an explicit CInt under
        ''' Option Strict, and that conversion throws OverflowException for any value above
        ''' 2,147,483,647.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DiscItemsIDField As Long
        
        ''' <summary>
        ''' Three states: Nothing, False and True. Nothing goes out as a nil element and False as
        ''' false, so absent and false stay distinct on the wire.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FINANCEDField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Held as a String rather than a Boolean or Date, so whatever text the service sends is
        ''' kept unparsed, and no format is checked on set.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FIRSTTIMEField As String
        
        ''' <summary>
        ''' DataContractSerializer writes a Date as an xsd dateTime whose zone suffix follows the
        ''' value's Kind. Values with equal ticks but Local, Utc or Unspecified Kind can therefore
        ''' go out differently.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FROMDATEField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' Kept apart from DiscItemsIDField and CCMasterIDField. Nothing in this class links the
        ''' three or checks them against one another.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IDField As System.Nullable(Of Long)
        
        ''' <summary>
        ''' The class never ties LINENO to an item's position in any list, and never checks it for
        ''' range or uniqueness.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LINENOField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' No check ties MONTHS to FROMDATE or THRUDATE. Zero and negative counts are stored as
        ''' given.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MONTHSField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Adding PAIDATBUY to another amount that is Nothing gives Nothing in Visual Basic, not
        ''' the other amount, so a sum of 10 and Nothing is Nothing unless GetValueOrDefault is
        ''' applied first.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PAIDATBUYField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' Reading .Value while this field holds Nothing throws InvalidOperationException, so test
        ''' HasValue first.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PAIDATSELField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' A comparison with Nothing yields Nothing in Visual Basic, so a test such as PAIDLENDER
        ''' &gt; 0 takes the False branch when the amount is absent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PAIDLENDERField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' Read through GetValueOrDefault, an absent PAIDOTHER gives 0, which no longer shows
        ''' whether the member was missing or sent as zero.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PAIDOTHERField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PAIDPOCBUYField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PAIDPOCSELField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' PAIDTOTAL is stored on its own and is never computed from the other PAID amounts here.
        ''' Setting one amount neither changes nor checks the others.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PAIDTOTALField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' The whole address is one String, and no parts are split out or validated.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PAYEEADDRSField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PAYEECODEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PAYEENAMEField As String
        
        ''' <summary>
        ''' A Nullable Integer with no named set of values attached, so any Integer, including a
        ''' negative one, is accepted.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PAYEETYPEField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Nothing here multiplies MONTHS by PERMONTH or compares the result with ANNUAL. Each
        ''' amount is stored exactly as received or set.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PERMONTHField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROCODEField As String
        
        ''' <summary>
        ''' An amount like the PAID fields. No setter here checks sign, so a negative value is
        ''' stored without complaint.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROINITIALField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SECTIONField As String
        
        ''' <summary>
        ''' Used directly in an If, a Nothing value acts as False in Visual Basic, so absent and
        ''' False take the same branch.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SELLERCRDTField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' No check keeps THRUDATE on or after FROMDATE, so an inverted range is stored as given.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private THRUDATEField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TITLEADJField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TITLEINCOMField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TYPECODEField As String
        
        ''' <summary>
        ''' Last both in declaration and on the wire, since W sorts after every other first letter
        ''' among this class's member names.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private WITHHOLDField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Unlike the data members, setting ExtensionData never raises PropertyChanged.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' Returns the stored object itself. Giving two instances the same ExtensionData
                ' makes them share one store.
                Return Me.extensionDataField
            End Get
            Set
                ' Assigning replaces the whole store. Setting Nothing drops any kept unknown
                ' elements, so a later send writes none of them.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataMember sets no Name, so the property name is the wire name and renaming the property
        ''' changes the contract. This holds for every property below.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ANNUAL() As System.Nullable(Of Decimal)
            Get
                Return Me.ANNUALField
            End Get
            Set
                ' Nullable.Equals compares values, so Nothing equals Nothing and 1.0 equals 1.00.
                ' Setting 1.00 over a stored 1.0 keeps 1.0, including its scale on the wire, and
                ' raises nothing. The same check guards every value-type property.
                If (Me.ANNUALField.Equals(value) <> true) Then
                    ' The field is stored before the event fires, so a handler that reads the
                    ' property sees the new value. An exception from a handler leaves the setter
                    ' with the change already kept.
                    Me.ANNUALField = value
                    ' The string must match the property name exactly, or bound views will not
                    ' refresh that property.
                    Me.RaisePropertyChanged("ANNUAL")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CCMasterID() As Long
            Get
                Return Me.CCMasterIDField
            End Get
            Set
                ' The typed Long overload of Equals is used here, so setting 5 over 5 returns True
                ' and raises nothing. The Nullable members instead pass their argument as a boxed
                ' Object.
                If (Me.CCMasterIDField.Equals(value) <> true) Then
                    Me.CCMasterIDField = value
                    Me.RaisePropertyChanged("CCMasterID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CHECK() As System.Nullable(Of Integer)
            Get
                Return Me.CHECKField
            End Get
            Set
                ' Setting 0 over a stored Nothing compares False, so the field becomes 0 and CHECK
                ' is raised.
                If (Me.CHECKField.Equals(value) <> true) Then
                    Me.CHECKField = value
                    Me.RaisePropertyChanged("CHECK")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DESCKEY() As String
            Get
                Return Me.DESCKEYField
            End Get
            Set
                ' ReferenceEquals does not compare string contents. An equal string in a different
                ' instance is stored and raises the event, while Nothing over Nothing raises
                ' nothing. Every String property below behaves this way.
                If (Object.ReferenceEquals(Me.DESCKEYField, value) <> true) Then
                    Me.DESCKEYField = value
                    Me.RaisePropertyChanged("DESCKEY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DESCNAME() As String
            Get
                Return Me.DESCNAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DESCNAMEField, value) <> true) Then
                    Me.DESCNAMEField = value
                    Me.RaisePropertyChanged("DESCNAME")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DiscItemsID() As Long
            Get
                Return Me.DiscItemsIDField
            End Get
            Set
                ' On a new instance the field already holds 0, so setting 0 compares equal and
                ' raises nothing. A bound view is never told about that first assignment.
                If (Me.DiscItemsIDField.Equals(value) <> true) Then
                    Me.DiscItemsIDField = value
                    Me.RaisePropertyChanged("DiscItemsID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FINANCED() As System.Nullable(Of Boolean)
            Get
                Return Me.FINANCEDField
            End Get
            Set
                ' Setting False over Nothing is a change: Nothing boxes to Nothing and False boxes
                ' to a Boolean, and the two are unequal.
                If (Me.FINANCEDField.Equals(value) <> true) Then
                    Me.FINANCEDField = value
                    Me.RaisePropertyChanged("FINANCED")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FIRSTTIME() As String
            Get
                Return Me.FIRSTTIMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FIRSTTIMEField, value) <> true) Then
                    Me.FIRSTTIMEField = value
                    Me.RaisePropertyChanged("FIRSTTIME")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FROMDATE() As System.Nullable(Of Date)
            Get
                Return Me.FROMDATEField
            End Get
            Set
                ' Date equality compares ticks only, so a value with the same ticks but a
                ' different Kind is treated as unchanged and the old Kind is kept.
                If (Me.FROMDATEField.Equals(value) <> true) Then
                    Me.FROMDATEField = value
                    Me.RaisePropertyChanged("FROMDATE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ID is a Nullable Long, so absent reads as Nothing here, whereas the non-nullable
        ''' DiscItemsID reads as 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ID() As System.Nullable(Of Long)
            Get
                Return Me.IDField
            End Get
            Set
                ' Clearing ID from a stored 7 to Nothing compares False, so the field becomes
                ' Nothing and PropertyChanged is raised with the name ID.
                If (Me.IDField.Equals(value) <> true) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LINENO() As System.Nullable(Of Integer)
            Get
                Return Me.LINENOField
            End Get
            Set
                ' Changing LINENO raises only LINENO. A list holding these items is not reordered
                ' by anything in this class.
                If (Me.LINENOField.Equals(value) <> true) Then
                    Me.LINENOField = value
                    Me.RaisePropertyChanged("LINENO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MONTHS() As System.Nullable(Of Integer)
            Get
                Return Me.MONTHSField
            End Get
            Set
                If (Me.MONTHSField.Equals(value) <> true) Then
                    Me.MONTHSField = value
                    Me.RaisePropertyChanged("MONTHS")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PAIDATBUY() As System.Nullable(Of Decimal)
            Get
                Return Me.PAIDATBUYField
            End Get
            Set
                If (Me.PAIDATBUYField.Equals(value) <> true) Then
                    Me.PAIDATBUYField = value
                    Me.RaisePropertyChanged("PAIDATBUY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PAIDATSEL() As System.Nullable(Of Decimal)
            Get
                Return Me.PAIDATSELField
            End Get
            Set
                If (Me.PAIDATSELField.Equals(value) <> true) Then
                    Me.PAIDATSELField = value
                    Me.RaisePropertyChanged("PAIDATSEL")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PAIDLENDER() As System.Nullable(Of Decimal)
            Get
                Return Me.PAIDLENDERField
            End Get
            Set
                If (Me.PAIDLENDERField.Equals(value) <> true) Then
                    Me.PAIDLENDERField = value
                    Me.RaisePropertyChanged("PAIDLENDER")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PAIDOTHER() As System.Nullable(Of Decimal)
            Get
                Return Me.PAIDOTHERField
            End Get
            Set
                If (Me.PAIDOTHERField.Equals(value) <> true) Then
                    Me.PAIDOTHERField = value
                    Me.RaisePropertyChanged("PAIDOTHER")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PAIDPOCBUY() As System.Nullable(Of Decimal)
            Get
                Return Me.PAIDPOCBUYField
            End Get
            Set
                If (Me.PAIDPOCBUYField.Equals(value) <> true) Then
                    Me.PAIDPOCBUYField = value
                    Me.RaisePropertyChanged("PAIDPOCBUY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PAIDPOCSEL() As System.Nullable(Of Decimal)
            Get
                Return Me.PAIDPOCSELField
            End Get
            Set
                If (Me.PAIDPOCSELField.Equals(value) <> true) Then
                    Me.PAIDPOCSELField = value
                    Me.RaisePropertyChanged("PAIDPOCSEL")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PAIDTOTAL() As System.Nullable(Of Decimal)
            Get
                Return Me.PAIDTOTALField
            End Get
            Set
                ' Setting PAIDTOTAL leaves the PAID parts alone, and changing a part raises only
                ' that part's name. A view that shows PAIDTOTAL is therefore not told to refresh
                ' when a part changes.
                If (Me.PAIDTOTALField.Equals(value) <> true) Then
                    Me.PAIDTOTALField = value
                    Me.RaisePropertyChanged("PAIDTOTAL")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PAYEEADDRS() As String
            Get
                Return Me.PAYEEADDRSField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PAYEEADDRSField, value) <> true) Then
                    Me.PAYEEADDRSField = value
                    Me.RaisePropertyChanged("PAYEEADDRS")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PAYEECODE() As String
            Get
                Return Me.PAYEECODEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PAYEECODEField, value) <> true) Then
                    Me.PAYEECODEField = value
                    Me.RaisePropertyChanged("PAYEECODE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PAYEENAME() As String
            Get
                Return Me.PAYEENAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PAYEENAMEField, value) <> true) Then
                    Me.PAYEENAMEField = value
                    Me.RaisePropertyChanged("PAYEENAME")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PAYEETYPE() As System.Nullable(Of Integer)
            Get
                Return Me.PAYEETYPEField
            End Get
            Set
                If (Me.PAYEETYPEField.Equals(value) <> true) Then
                    Me.PAYEETYPEField = value
                    Me.RaisePropertyChanged("PAYEETYPE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PERMONTH() As System.Nullable(Of Decimal)
            Get
                Return Me.PERMONTHField
            End Get
            Set
                If (Me.PERMONTHField.Equals(value) <> true) Then
                    Me.PERMONTHField = value
                    Me.RaisePropertyChanged("PERMONTH")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROCODE() As String
            Get
                Return Me.PROCODEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PROCODEField, value) <> true) Then
                    Me.PROCODEField = value
                    Me.RaisePropertyChanged("PROCODE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROINITIAL() As System.Nullable(Of Decimal)
            Get
                Return Me.PROINITIALField
            End Get
            Set
                If (Me.PROINITIALField.Equals(value) <> true) Then
                    Me.PROINITIALField = value
                    Me.RaisePropertyChanged("PROINITIAL")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SECTION() As String
            Get
                Return Me.SECTIONField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SECTIONField, value) <> true) Then
                    Me.SECTIONField = value
                    Me.RaisePropertyChanged("SECTION")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SELLERCRDT() As System.Nullable(Of Boolean)
            Get
                Return Me.SELLERCRDTField
            End Get
            Set
                If (Me.SELLERCRDTField.Equals(value) <> true) Then
                    Me.SELLERCRDTField = value
                    Me.RaisePropertyChanged("SELLERCRDT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property THRUDATE() As System.Nullable(Of Date)
            Get
                Return Me.THRUDATEField
            End Get
            Set
                ' The same Date rule as FROMDATE applies: equal ticks with a different Kind leave
                ' the stored value, and its Kind, in place.
                If (Me.THRUDATEField.Equals(value) <> true) Then
                    Me.THRUDATEField = value
                    Me.RaisePropertyChanged("THRUDATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TITLEADJ() As System.Nullable(Of Decimal)
            Get
                Return Me.TITLEADJField
            End Get
            Set
                If (Me.TITLEADJField.Equals(value) <> true) Then
                    Me.TITLEADJField = value
                    Me.RaisePropertyChanged("TITLEADJ")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TITLEINCOM() As String
            Get
                Return Me.TITLEINCOMField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TITLEINCOMField, value) <> true) Then
                    Me.TITLEINCOMField = value
                    Me.RaisePropertyChanged("TITLEINCOM")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TYPECODE() As String
            Get
                Return Me.TYPECODEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TYPECODEField, value) <> true) Then
                    Me.TYPECODEField = value
                    Me.RaisePropertyChanged("TYPECODE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property WITHHOLD() As System.Nullable(Of Integer)
            Get
                Return Me.WITHHOLDField
            End Get
            Set
                If (Me.WITHHOLDField.Equals(value) <> true) Then
                    Me.WITHHOLDField = value
                    Me.RaisePropertyChanged("WITHHOLD")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers are held in a multicast delegate and called in subscription order. A handler
        ''' that throws stops the remaining handlers from running, and the exception reaches the
        ''' setter's caller.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The event is raised synchronously on whatever thread runs the setter. With no
        ''' subscribers, RaiseEvent does nothing.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The sender is Me, so one handler attached to many items can tell which instance
            ' changed by casting sender.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' tblOutsidePartnerContact is a contact at an outside partner. Ordinal member order puts id
    ''' after ContactTitle on the wire, because lowercase sorts after uppercase.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="tblOutsidePartnerContact", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Public Class tblOutsidePartnerContact
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Each contact has its own store. Copying properties into a new contact does not carry
        ''' these unknown elements across.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Any text is kept. No email format check is made on set or on receive.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ContactEmailField As String
        
        ''' <summary>
        ''' ContactID and id are separate non-nullable Integers, so either one reads as 0 when
        ''' absent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ContactIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ContactNameField As String
        
        ''' <summary>
        ''' Held as a String, so leading zeros, spaces and symbols are kept exactly as sent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ContactPhoneField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ContactTitleField As String
        
        ''' <summary>
        ''' Separate from ContactIDField. Each setter compares only its own field, and nothing keeps
        ''' the two equal.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private idField As Integer
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ContactEmail() As String
            Get
                Return Me.ContactEmailField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ContactEmailField, value) <> true) Then
                    Me.ContactEmailField = value
                    Me.RaisePropertyChanged("ContactEmail")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ContactID() As Integer
            Get
                Return Me.ContactIDField
            End Get
            Set
                ' Integer.Equals is used, so setting 0 on a new contact raises nothing because the
                ' field already holds 0.
                If (Me.ContactIDField.Equals(value) <> true) Then
                    Me.ContactIDField = value
                    Me.RaisePropertyChanged("ContactID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ContactName() As String
            Get
                Return Me.ContactNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ContactNameField, value) <> true) Then
                    Me.ContactNameField = value
                    Me.RaisePropertyChanged("ContactName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ContactPhone() As String
            Get
                Return Me.ContactPhoneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ContactPhoneField, value) <> true) Then
                    Me.ContactPhoneField = value
                    Me.RaisePropertyChanged("ContactPhone")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ContactTitle() As String
            Get
                Return Me.ContactTitleField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ContactTitleField, value) <> true) Then
                    Me.ContactTitleField = value
                    Me.RaisePropertyChanged("ContactTitle")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property id() As Integer
            Get
                Return Me.idField
            End Get
            Set
                ' The event carries the lowercase name id, and a binding must use that exact name.
                ' ID in uppercase names no property of this class.
                If (Me.idField.Equals(value) <> true) Then
                    Me.idField = value
                    Me.RaisePropertyChanged("id")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Each class declares its own event with no shared base type. Code that handles all four
        ''' classes must subscribe per instance through INotifyPropertyChanged.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' tlkpProlienProductType is a product type entry. ProductTypeId is nullable and reads Nothing
    ''' when absent, while id reads 0.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="tlkpProlienProductType", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Public Class tlkpProlienProductType
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' First on the wire for this class, because ProductTypeD sorts before ProductTypeI, and
        ''' both sort before the lowercase id.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProductTypeDescriptionField As String
        
        ''' <summary>
        ''' Setting 0 over Nothing is a change here and raises ProductTypeId. This differs from id,
        ''' whose starting value is already 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProductTypeIdField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private idField As Integer
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ProductTypeDescription() As String
            Get
                Return Me.ProductTypeDescriptionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ProductTypeDescriptionField, value) <> true) Then
                    Me.ProductTypeDescriptionField = value
                    Me.RaisePropertyChanged("ProductTypeDescription")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ProductTypeId() As System.Nullable(Of Integer)
            Get
                Return Me.ProductTypeIdField
            End Get
            Set
                ' Clearing to Nothing after a value raises ProductTypeId, while Nothing set over
                ' Nothing raises nothing.
                If (Me.ProductTypeIdField.Equals(value) <> true) Then
                    Me.ProductTypeIdField = value
                    Me.RaisePropertyChanged("ProductTypeId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected and not Overridable. A subclass can raise the event for its own properties but
        ''' cannot change how raising works.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' tlkpDocumentViewer is a document viewer entry. A missing Viewer reads as Nothing and a
    ''' missing id reads as 0.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="tlkpDocumentViewer", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Public Class tlkpDocumentViewer
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Any text is kept, and nothing checks that it names a viewer that exists.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ViewerField As String
        
        ''' <summary>
        ''' Last on the wire, since lowercase i sorts after uppercase V.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private idField As Integer
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Viewer() As String
            Get
                Return Me.ViewerField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ViewerField, value) <> true) Then
                    Me.ViewerField = value
                    Me.RaisePropertyChanged("Viewer")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property id() As Integer
            Get
                Return Me.idField
            End Get
            Set
                ' Two sets of 3 in a row raise once. The first changes 0 to 3, and the second
                ' finds 3 equal to 3.
                If (Me.idField.Equals(value) <> true) Then
                    Me.idField = value
                    Me.RaisePropertyChanged("id")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Handlers run before the setter returns. A handler that sets the same property again
            ' re-enters the setter, which raises again only if the new value differs.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
