' Defines two serializable record classes for exchange through the data contract serializer, plus
' change notification for UI binding. FullFile bundles arrays of related record types with a few
' single records, a Boolean flag and an XML string; CRITITEM is one of those record types, holding
' strings, IDs, nullable dates, amounts and flags. Deserialization fills the private fields, and
' callers then read and write them through public properties. Each setter stores a value and
' raises PropertyChanged only when the new value differs from the stored one. Instances share no
' state, and no call order is required.
Option Explicit On
Option Strict On
Imports System.ComponentModel

Namespace ccLink
''' <summary>
''' The contract Name and Namespace, not the VB class name, identify this type on the wire. Both
''' must match the other endpoint exactly, or elements will not bind and the members will silently
''' stay at their defaults. Serializable additionally lets runtime formatters that honour that
''' attribute persist the private fields.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="FullFile", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
 System.SerializableAttribute()>  _
Public Class FullFile
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' NonSerialized keeps this field out of runtime formatter output, so unknown elements held
    ''' here survive only data contract round trips.
    ''' </summary>
    <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    ''' <summary>
    ''' OptionalField lets a runtime formatter read older streams that lack this field without
    ''' failing; the field is left at its default (Nothing for arrays). The same holds for every
    ''' field marked this way below.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private BSInfoField() As BSINFO
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private BscorpField() As BSCORP
    
    ''' <summary>
    ''' A single record, unlike the array-typed fields around it. It stays Nothing when the incoming
    ''' message has no such element.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private CCMasterField As CCMASTER
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private CritItemsField() As CRITITEM
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private DeedsField() As DEED
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private DiscAssessField() As DISCASSESS
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private DiscItemsField() As DISCITEM
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private DiscPayoffField() As DISCPAYOFF
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private DiscValuesField() As DISCVALUE
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private DisclosureField() As DISCLOSURE
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private ExistMtgField() As EXISTMTG
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private ExistMtgAtField() As EXISTMTGAT
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private FileNoteField() As FILENOTE
    
    ''' <summary>
    ''' A plain Boolean cannot record absence. If the element is missing from the message this reads
    ''' False, the same as an explicit false.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private IsSafeEscrowFileField As Boolean
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private JudgementField() As JUDGMENT
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private ParcelField() As PARCEL
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private PropertyField() As [PROPERTY]
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private ProptaxField() As PROPTAX
    
    ''' <summary>
    ''' The XML is carried as an ordinary string. The serializer escapes it as text, and nothing in
    ''' this class parses or validates it.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SafeEscrowXMLField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SetlChrgField() As SETLCHRG
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private TiCommitField As TICOMMIT
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private TiEndorsementField() As TIENDORSEMENT
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private TiLenderField As TILENDER
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private TiOwnerField As TIOWNER
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private TrackActField() As TRACKACT
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private TrackMstrField() As TRACKMSTR
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private UserValueField() As UserValue
    
    ''' <summary>
    ''' Holds any elements the message carried that this contract does not declare. The serializer
    ''' writes them back out, so a read-modify-send cycle does not drop data added by a newer peer.
    ''' Overridable lets a subclass intercept this storage.
    ''' </summary>
    Public Overridable Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            ' Unlike the data properties, this setter neither compares values nor raises
            ' PropertyChanged.
            Me.extensionDataField = value
        End Set
    End Property
    
    ''' <summary>
    ''' VB declares a hidden backing delegate field named PropertyChangedEvent for this event;
    ''' RaisePropertyChanged reads that field directly.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Central notifier used by every setter in this class. Listeners receive this instance as
    ''' sender and the property name as a plain string.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        ' The delegate is copied to a local first. If another thread removes the last handler
        ' between the null test and the call, the local copy still holds a valid delegate, so no
        ' NullReferenceException can occur here.
        Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
        ' Is binds tighter than Not, so this reads Not ((handler) Is Nothing). It is true only
        ' when at least one handler is attached, and with none attached nothing is raised.
        If (Not (propertyChangedHandler) Is Nothing) Then
            ' Handlers run synchronously on the caller's thread, inside the setter that triggered
            ' them.
            propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
    
    ''' <summary>
    ''' DataMember without a Name uses the property name "BSInfo" as the element name. With no Order
    ''' and IsRequired left false, members go out in alphabetical order, and a missing element
    ''' simply leaves the field unset. Renaming any property below changes its wire name.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property BSInfo() As BSINFO()
        Get
            Return Me.BSInfoField
        End Get
        Set
            ' Arrays are compared by reference. Assigning a new array with identical contents
            ' raises PropertyChanged. Changing elements of the current array in place, then
            ' assigning the same array back, raises nothing.
            If (Object.ReferenceEquals(Me.BSInfoField, value) <> True) Then
                Me.BSInfoField = value
                ' The string must match the property name exactly, because binding clients look up
                ' the property by this text; a rename here must change both.
                Me.RaisePropertyChanged("BSInfo")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property Bscorp() As BSCORP()
        Get
            Return Me.BscorpField
        End Get
        Set
            If (Object.ReferenceEquals(Me.BscorpField, value) <> True) Then
                Me.BscorpField = value
                Me.RaisePropertyChanged("Bscorp")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Setting this to Nothing when it is already Nothing passes the reference test as equal, so no
    ''' event is raised.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property CCMaster() As CCMASTER
        Get
            Return Me.CCMasterField
        End Get
        Set
            If (Object.ReferenceEquals(Me.CCMasterField, value) <> True) Then
                Me.CCMasterField = value
                Me.RaisePropertyChanged("CCMaster")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property CritItems() As CRITITEM()
        Get
            Return Me.CritItemsField
        End Get
        Set
            If (Object.ReferenceEquals(Me.CritItemsField, value) <> True) Then
                Me.CritItemsField = value
                Me.RaisePropertyChanged("CritItems")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property Deeds() As DEED()
        Get
            Return Me.DeedsField
        End Get
        Set
            If (Object.ReferenceEquals(Me.DeedsField, value) <> True) Then
                Me.DeedsField = value
                Me.RaisePropertyChanged("Deeds")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property DiscAssess() As DISCASSESS()
        Get
            Return Me.DiscAssessField
        End Get
        Set
            If (Object.ReferenceEquals(Me.DiscAssessField, value) <> True) Then
                Me.DiscAssessField = value
                Me.RaisePropertyChanged("DiscAssess")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property DiscItems() As DISCITEM()
        Get
            Return Me.DiscItemsField
        End Get
        Set
            If (Object.ReferenceEquals(Me.DiscItemsField, value) <> True) Then
                Me.DiscItemsField = value
                Me.RaisePropertyChanged("DiscItems")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property DiscPayoff() As DISCPAYOFF()
        Get
            Return Me.DiscPayoffField
        End Get
        Set
            If (Object.ReferenceEquals(Me.DiscPayoffField, value) <> True) Then
                Me.DiscPayoffField = value
                Me.RaisePropertyChanged("DiscPayoff")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property DiscValues() As DISCVALUE()
        Get
            Return Me.DiscValuesField
        End Get
        Set
            If (Object.ReferenceEquals(Me.DiscValuesField, value) <> True) Then
                Me.DiscValuesField = value
                Me.RaisePropertyChanged("DiscValues")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property Disclosure() As DISCLOSURE()
        Get
            Return Me.DisclosureField
        End Get
        Set
            If (Object.ReferenceEquals(Me.DisclosureField, value) <> True) Then
                Me.DisclosureField = value
                Me.RaisePropertyChanged("Disclosure")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property ExistMtg() As EXISTMTG()
        Get
            Return Me.ExistMtgField
        End Get
        Set
            If (Object.ReferenceEquals(Me.ExistMtgField, value) <> True) Then
                Me.ExistMtgField = value
                Me.RaisePropertyChanged("ExistMtg")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property ExistMtgAt() As EXISTMTGAT()
        Get
            Return Me.ExistMtgAtField
        End Get
        Set
            If (Object.ReferenceEquals(Me.ExistMtgAtField, value) <> True) Then
                Me.ExistMtgAtField = value
                Me.RaisePropertyChanged("ExistMtgAt")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property FileNote() As FILENOTE()
        Get
            Return Me.FileNoteField
        End Get
        Set
            If (Object.ReferenceEquals(Me.FileNoteField, value) <> True) Then
                Me.FileNoteField = value
                Me.RaisePropertyChanged("FileNote")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The element name is "IsSafeEscrowFile"; its value comes from the Boolean field, which
    ''' defaults to False.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property IsSafeEscrowFile() As Boolean
        Get
            Return Me.IsSafeEscrowFileField
        End Get
        Set
            ' Value comparison through Equals: setting True twice raises the event once, on the
            ' first change from False.
            If (Me.IsSafeEscrowFileField.Equals(value) <> True) Then
                Me.IsSafeEscrowFileField = value
                Me.RaisePropertyChanged("IsSafeEscrowFile")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The element name comes from this property, "Judgement", not from the JUDGMENT type of its
    ''' items, so the other endpoint must use this spelling.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property Judgement() As JUDGMENT()
        Get
            Return Me.JudgementField
        End Get
        Set
            If (Object.ReferenceEquals(Me.JudgementField, value) <> True) Then
                Me.JudgementField = value
                Me.RaisePropertyChanged("Judgement")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property Parcel() As PARCEL()
        Get
            Return Me.ParcelField
        End Get
        Set
            If (Object.ReferenceEquals(Me.ParcelField, value) <> True) Then
                Me.ParcelField = value
                Me.RaisePropertyChanged("Parcel")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Brackets escape the reserved word so it can serve as a property name. The wire element and
    ''' the notification name are both the unbracketed "Property".
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property [Property]() As [PROPERTY]()
        Get
            Return Me.PropertyField
        End Get
        Set
            If (Object.ReferenceEquals(Me.PropertyField, value) <> True) Then
                Me.PropertyField = value
                Me.RaisePropertyChanged("Property")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property Proptax() As PROPTAX()
        Get
            Return Me.ProptaxField
        End Get
        Set
            If (Object.ReferenceEquals(Me.ProptaxField, value) <> True) Then
                Me.ProptaxField = value
                Me.RaisePropertyChanged("Proptax")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Strings use the same reference test as the arrays.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property SafeEscrowXML() As String
        Get
            Return Me.SafeEscrowXMLField
        End Get
        Set
            ' Two strings with identical text but separate instances, for example one read from a
            ' file and one built in code, count as different, so PropertyChanged fires even though
            ' the text is unchanged.
            If (Object.ReferenceEquals(Me.SafeEscrowXMLField, value) <> True) Then
                Me.SafeEscrowXMLField = value
                Me.RaisePropertyChanged("SafeEscrowXML")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property SetlChrg() As SETLCHRG()
        Get
            Return Me.SetlChrgField
        End Get
        Set
            If (Object.ReferenceEquals(Me.SetlChrgField, value) <> True) Then
                Me.SetlChrgField = value
                Me.RaisePropertyChanged("SetlChrg")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Single record; Nothing and a populated instance are the only two states the setter
    ''' distinguishes, by reference.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property TiCommit() As TICOMMIT
        Get
            Return Me.TiCommitField
        End Get
        Set
            If (Object.ReferenceEquals(Me.TiCommitField, value) <> True) Then
                Me.TiCommitField = value
                Me.RaisePropertyChanged("TiCommit")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property TiEndorsement() As TIENDORSEMENT()
        Get
            Return Me.TiEndorsementField
        End Get
        Set
            If (Object.ReferenceEquals(Me.TiEndorsementField, value) <> True) Then
                Me.TiEndorsementField = value
                Me.RaisePropertyChanged("TiEndorsement")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Follows the same reference-based change test as TiCommit and TiOwner.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property TiLender() As TILENDER
        Get
            Return Me.TiLenderField
        End Get
        Set
            If (Object.ReferenceEquals(Me.TiLenderField, value) <> True) Then
                Me.TiLenderField = value
                Me.RaisePropertyChanged("TiLender")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property TiOwner() As TIOWNER
        Get
            Return Me.TiOwnerField
        End Get
        Set
            If (Object.ReferenceEquals(Me.TiOwnerField, value) <> True) Then
                Me.TiOwnerField = value
                Me.RaisePropertyChanged("TiOwner")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property TrackAct() As TRACKACT()
        Get
            Return Me.TrackActField
        End Get
        Set
            If (Object.ReferenceEquals(Me.TrackActField, value) <> True) Then
                Me.TrackActField = value
                Me.RaisePropertyChanged("TrackAct")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property TrackMstr() As TRACKMSTR()
        Get
            Return Me.TrackMstrField
        End Get
        Set
            If (Object.ReferenceEquals(Me.TrackMstrField, value) <> True) Then
                Me.TrackMstrField = value
                Me.RaisePropertyChanged("TrackMstr")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The property shares its name with its item type. In the As clause the name is resolved as
    ''' the type, so both compile side by side.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property UserValue() As UserValue()
        Get
            Return Me.UserValueField
        End Get
        Set
            ' Last array member of FullFile; like the others, it notifies only when a different
            ' array instance is assigned.
            If (Object.ReferenceEquals(Me.UserValueField, value) <> True) Then
                Me.UserValueField = value
                Me.RaisePropertyChanged("UserValue")
            End If
        End Set
    End Property
End Class

''' <summary>
''' Row-shaped contract whose scalar members are mostly nullable, so a value that was never set can
''' be told apart from zero or false. Only the plain Long IDs lack that distinction.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="CRITITEM", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
 System.SerializableAttribute()>  _
Public Class CRITITEM
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Excluded from runtime formatters for the same reason as in FullFile; it only carries unknown
    ''' contract elements.
    ''' </summary>
    <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    ''' <summary>
    ''' Reference-typed fields such as this string stay Nothing when the element is absent.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private BOOKNOField As String
    
    ''' <summary>
    ''' A non-nullable Long: when the element is missing it reads 0, indistinguishable from a real
    ''' 0.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private CCmasterIDField As Long
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private CONTACTField As String
    
    ''' <summary>
    ''' Nullable Decimal: Nothing means no amount was supplied, which differs from 0.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private COVERAGEField As System.Nullable(Of Decimal)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private CRITDATEField As System.Nullable(Of Date)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private CritItemsIDField As Long
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private EXPMTGDATEField As System.Nullable(Of Date)
    
    ''' <summary>
    ''' Unlike CritItemsID and CCmasterID, this ID is nullable, so it can be Nothing when no value
    ''' was provided.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private IDField As System.Nullable(Of Long)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private NAMEADDRXField As String
    
    ''' <summary>
    ''' The field name mirrors the escaped [NEW] property below.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private NEWField As System.Nullable(Of Boolean)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private NOTESField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private ORDERDATEField As System.Nullable(Of Date)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private OrderIDField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private PAGENOField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private POLLOANNOField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private PREMIUMField As System.Nullable(Of Decimal)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private RECVDDATEField As System.Nullable(Of Date)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private TOCODEField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private TYPEField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private UpdatedInCCField As System.Nullable(Of Boolean)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private ZONEField As String
    
    ''' <summary>
    ''' Same round-trip store for unknown elements as in FullFile. Assigning it raises no
    ''' notification.
    ''' </summary>
    Public Overridable Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Separate copy of the notifier, with the same local-copy guard; this class does not share
    ''' code or handlers with FullFile.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
        ' Reads as Not (handler Is Nothing), so the call happens only when a listener is attached.
        If (Not (propertyChangedHandler) Is Nothing) Then
            propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
    
    ''' <summary>
    ''' String properties in this class use reference comparison. Assigning Nothing over Nothing
    ''' raises no event, while assigning an empty string over Nothing does.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property BOOKNO() As String
        Get
            Return Me.BOOKNOField
        End Get
        Set
            ' Equal text held in a separate string instance still counts as a change and raises
            ' BOOKNO.
            If (Object.ReferenceEquals(Me.BOOKNOField, value) <> True) Then
                Me.BOOKNOField = value
                Me.RaisePropertyChanged("BOOKNO")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property CCmasterID() As Long
        Get
            Return Me.CCmasterIDField
        End Get
        Set
            ' Long.Equals compares values. Setting 42 when 42 is stored does nothing, while
            ' setting 43 stores it and notifies.
            If (Me.CCmasterIDField.Equals(value) <> True) Then
                Me.CCmasterIDField = value
                Me.RaisePropertyChanged("CCmasterID")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property CONTACT() As String
        Get
            Return Me.CONTACTField
        End Get
        Set
            If (Object.ReferenceEquals(Me.CONTACTField, value) <> True) Then
                Me.CONTACTField = value
                Me.RaisePropertyChanged("CONTACT")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property COVERAGE() As System.Nullable(Of Decimal)
        Get
            Return Me.COVERAGEField
        End Get
        Set
            ' Nullable Equals compares presence first, then the Decimal values. Nothing to 0 is a
            ' change. A stored 1.0 compared with a new 1.00 is equal, so the field keeps 1.0 with
            ' its original scale and no event fires.
            If (Me.COVERAGEField.Equals(value) <> True) Then
                Me.COVERAGEField = value
                Me.RaisePropertyChanged("COVERAGE")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property CRITDATE() As System.Nullable(Of Date)
        Get
            Return Me.CRITDATEField
        End Get
        Set
            ' Date equality compares ticks only. A value with the same ticks but a different Kind
            ' counts as unchanged, so the stored Kind stays as it was and nothing is raised.
            If (Me.CRITDATEField.Equals(value) <> True) Then
                Me.CRITDATEField = value
                Me.RaisePropertyChanged("CRITDATE")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property CritItemsID() As Long
        Get
            Return Me.CritItemsIDField
        End Get
        Set
            If (Me.CritItemsIDField.Equals(value) <> True) Then
                Me.CritItemsIDField = value
                Me.RaisePropertyChanged("CritItemsID")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property EXPMTGDATE() As System.Nullable(Of Date)
        Get
            Return Me.EXPMTGDATEField
        End Get
        Set
            ' Same nullable Date rule as CRITDATE: Nothing to a date, or a date to Nothing, raises
            ' the event.
            If (Me.EXPMTGDATEField.Equals(value) <> True) Then
                Me.EXPMTGDATEField = value
                Me.RaisePropertyChanged("EXPMTGDATE")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property ID() As System.Nullable(Of Long)
        Get
            Return Me.IDField
        End Get
        Set
            ' Nothing to 5 raises "ID", 5 to 5 does not, and 5 to Nothing raises again, because
            ' HasValue differs.
            If (Me.IDField.Equals(value) <> True) Then
                Me.IDField = value
                Me.RaisePropertyChanged("ID")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property NAMEADDRX() As String
        Get
            Return Me.NAMEADDRXField
        End Get
        Set
            If (Object.ReferenceEquals(Me.NAMEADDRXField, value) <> True) Then
                Me.NAMEADDRXField = value
                Me.RaisePropertyChanged("NAMEADDRX")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Brackets escape the reserved word NEW. The wire element and the notification name are "NEW".
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property [NEW]() As System.Nullable(Of Boolean)
        Get
            Return Me.NEWField
        End Get
        Set
            ' Three states are possible: Nothing, False and True. Moving from Nothing to False is
            ' a change and notifies.
            If (Me.NEWField.Equals(value) <> True) Then
                Me.NEWField = value
                Me.RaisePropertyChanged("NEW")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property NOTES() As String
        Get
            Return Me.NOTESField
        End Get
        Set
            If (Object.ReferenceEquals(Me.NOTESField, value) <> True) Then
                Me.NOTESField = value
                Me.RaisePropertyChanged("NOTES")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property ORDERDATE() As System.Nullable(Of Date)
        Get
            Return Me.ORDERDATEField
        End Get
        Set
            ' Like the other nullable dates, an unchanged value does not rewrite the field or
            ' notify.
            If (Me.ORDERDATEField.Equals(value) <> True) Then
                Me.ORDERDATEField = value
                Me.RaisePropertyChanged("ORDERDATE")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property OrderID() As String
        Get
            Return Me.OrderIDField
        End Get
        Set
            If (Object.ReferenceEquals(Me.OrderIDField, value) <> True) Then
                Me.OrderIDField = value
                Me.RaisePropertyChanged("OrderID")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property PAGENO() As String
        Get
            Return Me.PAGENOField
        End Get
        Set
            If (Object.ReferenceEquals(Me.PAGENOField, value) <> True) Then
                Me.PAGENOField = value
                Me.RaisePropertyChanged("PAGENO")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property POLLOANNO() As String
        Get
            Return Me.POLLOANNOField
        End Get
        Set
            If (Object.ReferenceEquals(Me.POLLOANNOField, value) <> True) Then
                Me.POLLOANNOField = value
                Me.RaisePropertyChanged("POLLOANNO")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property PREMIUM() As System.Nullable(Of Decimal)
        Get
            Return Me.PREMIUMField
        End Get
        Set
            ' The same nullable Decimal rule as COVERAGE applies, so differences in scale alone
            ' never notify.
            If (Me.PREMIUMField.Equals(value) <> True) Then
                Me.PREMIUMField = value
                Me.RaisePropertyChanged("PREMIUM")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property RECVDDATE() As System.Nullable(Of Date)
        Get
            Return Me.RECVDDATEField
        End Get
        Set
            ' Absent in the message means Nothing here, not DateTime.MinValue.
            If (Me.RECVDDATEField.Equals(value) <> True) Then
                Me.RECVDDATEField = value
                Me.RaisePropertyChanged("RECVDDATE")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property TOCODE() As String
        Get
            Return Me.TOCODEField
        End Get
        Set
            If (Object.ReferenceEquals(Me.TOCODEField, value) <> True) Then
                Me.TOCODEField = value
                Me.RaisePropertyChanged("TOCODE")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property TYPE() As String
        Get
            Return Me.TYPEField
        End Get
        Set
            ' The property name is used unescaped for both the element and the notification, so
            ' "TYPE" must stay in sync with the property.
            If (Object.ReferenceEquals(Me.TYPEField, value) <> True) Then
                Me.TYPEField = value
                Me.RaisePropertyChanged("TYPE")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property UpdatedInCC() As System.Nullable(Of Boolean)
        Get
            Return Me.UpdatedInCCField
        End Get
        Set
            ' Nothing and False are distinct states. Going from Nothing to False raises
            ' "UpdatedInCC".
            If (Me.UpdatedInCCField.Equals(value) <> True) Then
                Me.UpdatedInCCField = value
                Me.RaisePropertyChanged("UpdatedInCC")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Property ZONE() As String
        Get
            Return Me.ZONEField
        End Get
        Set
            ' Last member of the contract. Alphabetical member ordering places ZONE after
            ' UpdatedInCC on the wire, because ordinal comparison sorts uppercase letters before
            ' lowercase ones.
            If (Object.ReferenceEquals(Me.ZONEField, value) <> True) Then
                Me.ZONEField = value
                Me.RaisePropertyChanged("ZONE")
            End If
        End Set
    End Property
End Class
End Namespace
