' Defines four serializable data contracts that carry records between this program and a remote
' service, each as a plain property bag with no behavior beyond change notification. Each class
' pairs private backing fields with public DataMember properties, and every property setter
' funnels through the class's own RaisePropertyChanged so bound views learn of edits. Each class
' also implements IExtensibleDataObject, so elements the service sends that are not declared here
' are kept in ExtensionData and written back out on the next serialization rather than dropped.
' The classes share no state and need no call order; each instance stands alone.
Option Explicit On

Imports System.Xml.Serialization


Namespace ccLink

    ''' <summary>
    ''' Contract for one TRACKACT record; the Name and Namespace in DataContractAttribute, not the
    ''' VB class name, set the element name the serializer reads and writes, so both must keep
    ''' matching the service side or every member deserializes as empty.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     System.Runtime.Serialization.DataContractAttribute(Name:="TRACKACT", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex")> _
    Public Class TRACKACT
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Holds unrecognized incoming members for round-tripping; NonSerialized keeps it out of
        ''' SerializableAttribute-based formatting, where it would not apply, while the data
        ''' contract serializer reaches it through the ExtensionData property.
        ''' </summary>
        <System.NonSerializedAttribute()> _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' OptionalField only affects formatters that honor SerializableAttribute, letting older
        ''' payloads without this field load; under the data contract serializer the DataMember
        ''' properties below decide what is read and written.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private CCMasterIdField As Long

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private TACTCODEField As String

        ''' <summary>
        ''' Each date is kept apart from its matching integer time field and the two are set and
        ''' notified independently, so nothing here keeps a date and its time consistent with each
        ''' other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private TACTEDDATEField As System.Nullable(Of Date)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private TACTEDTIMEField As System.Nullable(Of Integer)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private TACTELAPSDField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private TACTMANGERField As System.Nullable(Of Integer)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private TACTNDDATEField As System.Nullable(Of Date)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private TACTNDTIMEField As System.Nullable(Of Integer)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private TACTNOTESField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private TACTOPERField As System.Nullable(Of Integer)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private TACTSTDATEField As System.Nullable(Of Date)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private TACTSTTIMEField As System.Nullable(Of Integer)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private TrackActIDField As Long

        ''' <summary>
        ''' The serializer fills this after reading and reads it back before writing; the setter
        ''' raises no PropertyChanged, so replacing extension data is invisible to listeners.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' No Order is given on any DataMember, so the data contract serializer writes members in
        ''' ordinal name order, not declaration order; declaration here happens to match that order,
        ''' but a new member will land by its name. IsRequired defaults to false, so a missing
        ''' element leaves the field at its default, 0 for this Long.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property CCMasterId() As Long
            Get
                Return Me.CCMasterIdField
            End Get
            Set(value As Long)
                ' Setting the value it already holds, e.g. 42 over 42, changes nothing and raises
                ' no event; only a differing value updates the field and notifies.
                If (Me.CCMasterIdField.Equals(value) <> True) Then
                    Me.CCMasterIdField = value
                    Me.RaisePropertyChanged("CCMasterId")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property TACTCODE() As String
            Get
                Return Me.TACTCODEField
            End Get
            Set(value As String)
                ' Strings are compared by reference, not by text: assigning a different string
                ' instance with the same characters, such as one built at run time, still counts
                ' as a change and raises PropertyChanged, while assigning Nothing over Nothing
                ' does not.
                If (Object.ReferenceEquals(Me.TACTCODEField, value) <> True) Then
                    Me.TACTCODEField = value
                    Me.RaisePropertyChanged("TACTCODE")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property TACTEDDATE() As System.Nullable(Of Date)
            Get
                Return Me.TACTEDDATEField
            End Get
            Set(value As System.Nullable(Of Date))
                ' Nullable Equals treats two Nothing values as equal and compares the contained
                ' dates otherwise, so Nothing to Nothing is silent while Nothing to a date, or a
                ' date to Nothing, raises the event.
                If (Me.TACTEDDATEField.Equals(value) <> True) Then
                    Me.TACTEDDATEField = value
                    Me.RaisePropertyChanged("TACTEDDATE")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property TACTEDTIME() As System.Nullable(Of Integer)
            Get
                Return Me.TACTEDTIMEField
            End Get
            Set(value As System.Nullable(Of Integer))
                ' Same pattern as the other nullable members: going from Nothing to 0 raises the
                ' event, because 0 and Nothing are distinct values here.
                If (Me.TACTEDTIMEField.Equals(value) <> True) Then
                    Me.TACTEDTIMEField = value
                    Me.RaisePropertyChanged("TACTEDTIME")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property TACTELAPSD() As String
            Get
                Return Me.TACTELAPSDField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.TACTELAPSDField, value) <> True) Then
                    Me.TACTELAPSDField = value
                    Me.RaisePropertyChanged("TACTELAPSD")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property TACTMANGER() As System.Nullable(Of Integer)
            Get
                Return Me.TACTMANGERField
            End Get
            Set(value As System.Nullable(Of Integer))
                If (Me.TACTMANGERField.Equals(value) <> True) Then
                    Me.TACTMANGERField = value
                    Me.RaisePropertyChanged("TACTMANGER")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property TACTNDDATE() As System.Nullable(Of Date)
            Get
                Return Me.TACTNDDATEField
            End Get
            Set(value As System.Nullable(Of Date))
                If (Me.TACTNDDATEField.Equals(value) <> True) Then
                    Me.TACTNDDATEField = value
                    Me.RaisePropertyChanged("TACTNDDATE")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property TACTNDTIME() As System.Nullable(Of Integer)
            Get
                Return Me.TACTNDTIMEField
            End Get
            Set(value As System.Nullable(Of Integer))
                If (Me.TACTNDTIMEField.Equals(value) <> True) Then
                    Me.TACTNDTIMEField = value
                    Me.RaisePropertyChanged("TACTNDTIME")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property TACTNOTES() As String
            Get
                Return Me.TACTNOTESField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.TACTNOTESField, value) <> True) Then
                    Me.TACTNOTESField = value
                    Me.RaisePropertyChanged("TACTNOTES")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property TACTOPER() As System.Nullable(Of Integer)
            Get
                Return Me.TACTOPERField
            End Get
            Set(value As System.Nullable(Of Integer))
                If (Me.TACTOPERField.Equals(value) <> True) Then
                    Me.TACTOPERField = value
                    Me.RaisePropertyChanged("TACTOPER")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property TACTSTDATE() As System.Nullable(Of Date)
            Get
                Return Me.TACTSTDATEField
            End Get
            Set(value As System.Nullable(Of Date))
                If (Me.TACTSTDATEField.Equals(value) <> True) Then
                    Me.TACTSTDATEField = value
                    Me.RaisePropertyChanged("TACTSTDATE")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property TACTSTTIME() As System.Nullable(Of Integer)
            Get
                Return Me.TACTSTTIMEField
            End Get
            Set(value As System.Nullable(Of Integer))
                If (Me.TACTSTTIMEField.Equals(value) <> True) Then
                    Me.TACTSTTIMEField = value
                    Me.RaisePropertyChanged("TACTSTTIME")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property TrackActID() As Long
            Get
                Return Me.TrackActIDField
            End Get
            Set(value As Long)
                If (Me.TrackActIDField.Equals(value) <> True) Then
                    Me.TrackActIDField = value
                    Me.RaisePropertyChanged("TrackActID")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Listeners attach here; in VB, RaiseEvent with no handlers attached does nothing, so
        ''' setters are safe to call on an object nobody observes.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Every setter passes its own property name as a string literal; renaming a property
        ''' without updating that literal leaves listeners watching a name that never fires.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Contract for one TRACKMSTR record, built on the same pattern as TRACKACT: optional fields,
    ''' DataMember properties that notify only on change, and extension data for round-tripping.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     System.Runtime.Serialization.DataContractAttribute(Name:="TRACKMSTR", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex")> _
    Public Class TRACKMSTR
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()> _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private ClientIDField As System.Nullable(Of Integer)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private DEFDAYSField As System.Nullable(Of Integer)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private DEFHOURSField As System.Nullable(Of Integer)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private DEFMANGERField As System.Nullable(Of Integer)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private SHOWINFField As System.Nullable(Of Boolean)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private TRAKCODEField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private TRAKNAMEField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private TRAKORDERField As System.Nullable(Of Integer)

        ''' <summary>
        ''' Unlike the other members of this class, the identifier is a plain Integer rather than
        ''' Nullable, so an absent element reads as 0 and cannot be told apart from an explicit 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private TrackMstrIDField As Integer

        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ClientID() As System.Nullable(Of Integer)
            Get
                Return Me.ClientIDField
            End Get
            Set(value As System.Nullable(Of Integer))
                If (Me.ClientIDField.Equals(value) <> True) Then
                    Me.ClientIDField = value
                    Me.RaisePropertyChanged("ClientID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property DEFDAYS() As System.Nullable(Of Integer)
            Get
                Return Me.DEFDAYSField
            End Get
            Set(value As System.Nullable(Of Integer))
                If (Me.DEFDAYSField.Equals(value) <> True) Then
                    Me.DEFDAYSField = value
                    Me.RaisePropertyChanged("DEFDAYS")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property DEFHOURS() As System.Nullable(Of Integer)
            Get
                Return Me.DEFHOURSField
            End Get
            Set(value As System.Nullable(Of Integer))
                If (Me.DEFHOURSField.Equals(value) <> True) Then
                    Me.DEFHOURSField = value
                    Me.RaisePropertyChanged("DEFHOURS")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property DEFMANGER() As System.Nullable(Of Integer)
            Get
                Return Me.DEFMANGERField
            End Get
            Set(value As System.Nullable(Of Integer))
                If (Me.DEFMANGERField.Equals(value) <> True) Then
                    Me.DEFMANGERField = value
                    Me.RaisePropertyChanged("DEFMANGER")
                End If
            End Set
        End Property

        ''' <summary>
        ''' As a Nullable Boolean this member has three states, Nothing, True and False; Nothing to
        ''' False counts as a change and raises the event.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SHOWINF() As System.Nullable(Of Boolean)
            Get
                Return Me.SHOWINFField
            End Get
            Set(value As System.Nullable(Of Boolean))
                If (Me.SHOWINFField.Equals(value) <> True) Then
                    Me.SHOWINFField = value
                    Me.RaisePropertyChanged("SHOWINF")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property TRAKCODE() As String
            Get
                Return Me.TRAKCODEField
            End Get
            Set(value As String)
                ' Reference comparison again: an equal-text but separate string instance is
                ' treated as new and notifies.
                If (Object.ReferenceEquals(Me.TRAKCODEField, value) <> True) Then
                    Me.TRAKCODEField = value
                    Me.RaisePropertyChanged("TRAKCODE")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property TRAKNAME() As String
            Get
                Return Me.TRAKNAMEField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.TRAKNAMEField, value) <> True) Then
                    Me.TRAKNAMEField = value
                    Me.RaisePropertyChanged("TRAKNAME")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property TRAKORDER() As System.Nullable(Of Integer)
            Get
                Return Me.TRAKORDERField
            End Get
            Set(value As System.Nullable(Of Integer))
                If (Me.TRAKORDERField.Equals(value) <> True) Then
                    Me.TRAKORDERField = value
                    Me.RaisePropertyChanged("TRAKORDER")
                End If
            End Set
        End Property

        ''' <summary>
        ''' TrackMstrID is Integer while the identifiers in TRACKACT are Long, so values moved
        ''' between the two types must fit the Integer range.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property TrackMstrID() As Integer
            Get
                Return Me.TrackMstrIDField
            End Get
            Set(value As Integer)
                If (Me.TrackMstrIDField.Equals(value) <> True) Then
                    Me.TrackMstrIDField = value
                    Me.RaisePropertyChanged("TrackMstrID")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Raises PropertyChanged with this object as sender; handlers run synchronously on the
        ''' thread that ran the setter.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Contract for one UserValue record, holding three strings keyed by two Long identifiers under
    ''' the same notify-on-change pattern.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     System.Runtime.Serialization.DataContractAttribute(Name:="UserValue", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex")> _
    Public Class UserValue
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()> _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' Data member names are case-sensitive, so this class's CCMasterID and TRACKACT's
        ''' CCMasterId serialize under different element names and are not interchangeable in a
        ''' payload.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private CCMasterIDField As Long

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private FileNoField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private USERVALUE1Field As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private USERVARField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private UserValuesIDField As Long

        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property CCMasterID() As Long
            Get
                Return Me.CCMasterIDField
            End Get
            Set(value As Long)
                If (Me.CCMasterIDField.Equals(value) <> True) Then
                    Me.CCMasterIDField = value
                    Me.RaisePropertyChanged("CCMasterID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property FileNo() As String
            Get
                Return Me.FileNoField
            End Get
            Set(value As String)
                ' Reference comparison: the event is skipped only when the very same string
                ' instance, or Nothing over Nothing, is assigned.
                If (Object.ReferenceEquals(Me.FileNoField, value) <> True) Then
                    Me.FileNoField = value
                    Me.RaisePropertyChanged("FileNo")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property USERVALUE1() As String
            Get
                Return Me.USERVALUE1Field
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.USERVALUE1Field, value) <> True) Then
                    Me.USERVALUE1Field = value
                    Me.RaisePropertyChanged("USERVALUE1")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property USERVAR() As String
            Get
                Return Me.USERVARField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.USERVARField, value) <> True) Then
                    Me.USERVARField = value
                    Me.RaisePropertyChanged("USERVAR")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Long default is 0, so a record deserialized without this element reports identifier 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property UserValuesID() As Long
            Get
                Return Me.UserValuesIDField
            End Get
            Set(value As Long)
                If (Me.UserValuesIDField.Equals(value) <> True) Then
                    Me.UserValuesIDField = value
                    Me.RaisePropertyChanged("UserValuesID")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Same raising helper as the other classes; each class declares its own, so they share no
        ''' handlers.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Contract for one tblInformantFileBilling record; its member names mix leading capitals and
    ''' lowercase, which decides their serialized order and must match the service's names exactly.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     System.Runtime.Serialization.DataContractAttribute(Name:="tblInformantFileBilling", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex")> _
    Public Class tblInformantFileBilling
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()> _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' Nullable, so three states are kept: Nothing, True and False, each distinct to the change
        ''' check.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private HasBeenBilledField As System.Nullable(Of Boolean)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private IdField As Long

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private ccMasterIDField As Long

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private clientIDField As Integer

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private informantOrLiteBillingField As String

        ''' <summary>
        ''' A plain Date, not Nullable, so a payload missing this element leaves it at Date.MinValue
        ''' instead of an empty value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private readyForBillingTimeField As Date

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private userIDField As String

        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property HasBeenBilled() As System.Nullable(Of Boolean)
            Get
                Return Me.HasBeenBilledField
            End Get
            Set(value As System.Nullable(Of Boolean))
                If (Me.HasBeenBilledField.Equals(value) <> True) Then
                    Me.HasBeenBilledField = value
                    Me.RaisePropertyChanged("HasBeenBilled")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Id() As Long
            Get
                Return Me.IdField
            End Get
            Set(value As Long)
                If (Me.IdField.Equals(value) <> True) Then
                    Me.IdField = value
                    Me.RaisePropertyChanged("Id")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Ordinal name ordering puts every uppercase-initial member before lowercase ones, so Id
        ''' is written before ccMasterID even though "c" precedes "I" alphabetically without case.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ccMasterID() As Long
            Get
                Return Me.ccMasterIDField
            End Get
            Set(value As Long)
                If (Me.ccMasterIDField.Equals(value) <> True) Then
                    Me.ccMasterIDField = value
                    Me.RaisePropertyChanged("ccMasterID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property clientID() As Integer
            Get
                Return Me.clientIDField
            End Get
            Set(value As Integer)
                ' Plain Integer here, while TRACKMSTR's ClientID is Nullable; an absent clientID
                ' reads as 0.
                If (Me.clientIDField.Equals(value) <> True) Then
                    Me.clientIDField = value
                    Me.RaisePropertyChanged("clientID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property informantOrLiteBilling() As String
            Get
                Return Me.informantOrLiteBillingField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.informantOrLiteBillingField, value) <> True) Then
                    Me.informantOrLiteBillingField = value
                    Me.RaisePropertyChanged("informantOrLiteBilling")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property readyForBillingTime() As Date
            Get
                Return Me.readyForBillingTimeField
            End Get
            Set(value As Date)
                ' Date Equals compares the tick count only, so assigning the same instant with a
                ' different Kind, say Utc over Local, is treated as unchanged: the field keeps its
                ' old Kind and no event is raised.
                If (Me.readyForBillingTimeField.Equals(value) <> True) Then
                    Me.readyForBillingTimeField = value
                    Me.RaisePropertyChanged("readyForBillingTime")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property userID() As String
            Get
                Return Me.userIDField
            End Get
            Set(value As String)
                ' Reference comparison as in the other string members; distinct instances with
                ' equal text still notify.
                If (Object.ReferenceEquals(Me.userIDField, value) <> True) Then
                    Me.userIDField = value
                    Me.RaisePropertyChanged("userID")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Last of the four per-class helpers; any subclass can call it, being Protected, to raise
        ''' notifications for members it adds.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

End Namespace
