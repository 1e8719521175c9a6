' Defines five data-contract classes that carry record data between this program and a service
' through the DataContractSerializer. Each class pairs private backing fields with public
' DataMember properties, and the serializer reads and writes the data through those properties.
' Incoming elements a class does not declare are kept in its ExtensionData, so they survive a
' read-modify-write round trip. Every setter compares the new value with the stored one; only when
' they differ does it store the value and then raise PropertyChanged, so bound views refresh only
' on real changes. CCMasterID appears in four of the five classes, but nothing here links them.
Imports System.ComponentModel

Namespace ccLink

    ''' <summary>
    ''' The serializer matches incoming XML against the contract Name and namespace given here.
    ''' Altering either string stops messages from the other side mapping onto DISCVALUE, even
    ''' though the class still compiles. DebuggerStepThrough makes the debugger step over these
    ''' accessors.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),
     System.Runtime.Serialization.DataContractAttribute(Name:="DISCVALUE", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),
     System.SerializableAttribute()>
    Public Class DISCVALUE
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' NonSerialized keeps this field out of runtime serialization driven by the Serializable
        ''' attribute. Unknown contract members are therefore carried only across
        ''' DataContractSerializer round trips, not when the object goes through the formatter path.
        ''' </summary>
        <System.NonSerializedAttribute()>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' OptionalField lets the formatter path accept a stream that lacks this field without
        ''' failing. When that happens the field keeps 0, the default for Long.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private CCMasterIDField As Long

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private DiscValuesIDField As Long

        ''' <summary>
        ''' When no value is supplied, the string stays Nothing rather than empty, so readers must
        ''' check for Nothing before using it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private USERVALUEField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private USERVARField As String

        ''' <summary>
        ''' The serializer fills this object with members it could not match and writes them back
        ''' out when serializing. Browsable(False) keeps the property out of property grids and
        ''' designers, so users do not edit it by hand.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(False)>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' With no Name or Order given, the element name is the property name and members are
        ''' written in ordinal name order. The properties here are declared in that same order:
        ''' CCMasterID, DiscValuesID, USERVALUE, USERVAR.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property CCMasterID() As Long
            Get
                Return Me.CCMasterIDField
            End Get
            Set(ByVal value As Long)
                ' Long values are compared by value. Setting 5 when 5 is stored does nothing;
                ' going from 5 to 6 stores 6 and raises "CCMasterID" once.
                If (Me.CCMasterIDField.Equals(value) <> True) Then
                    ' The field is assigned before the event is raised, so a handler that reads
                    ' CCMasterID back sees the new value.
                    Me.CCMasterIDField = value
                    Me.RaisePropertyChanged("CCMasterID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property DiscValuesID() As Long
            Get
                Return Me.DiscValuesIDField
            End Get
            Set(ByVal value As Long)
                If (Me.DiscValuesIDField.Equals(value) <> True) Then
                    Me.DiscValuesIDField = value
                    Me.RaisePropertyChanged("DiscValuesID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property USERVALUE() As String
            Get
                Return Me.USERVALUEField
            End Get
            Set(ByVal value As String)
                ' Strings are compared by reference, not by content. Replacing "A" with a
                ' different String instance that also holds "A" counts as a change and raises the
                ' event. Nothing to Nothing raises nothing, and Nothing to an empty string raises
                ' it.
                If (Object.ReferenceEquals(Me.USERVALUEField, value) <> True) Then
                    Me.USERVALUEField = value
                    Me.RaisePropertyChanged("USERVALUE")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property USERVAR() As String
            Get
                Return Me.USERVARField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.USERVARField, value) <> True) Then
                    ' The string passed in is stored as it is: the setter does no trimming and
                    ' does not turn Nothing into an empty string.
                    Me.USERVARField = value
                    Me.RaisePropertyChanged("USERVAR")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Listeners attach to this event. The serializer sets properties on a new instance before
        ''' anyone can subscribe to it, so loading a message produces no notifications that a
        ''' listener could see.
        ''' </summary>
        Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Each setter passes its own property name as a string literal. Renaming a property
        ''' without editing that literal leaves listeners matching on the old name.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached. Handlers run synchronously
            ' inside the setter, so an exception thrown by one reaches the setter's caller with
            ' the new value already stored.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' EXISTMTGAT has no CCMasterID member, and its identifier is Integer rather than Long, so
    ''' identifier values are limited to the Int32 range.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),
     System.Runtime.Serialization.DataContractAttribute(Name:="EXISTMTGAT", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),
     System.SerializableAttribute()>
    Public Class EXISTMTGAT
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Each EXISTMTGAT instance has its own store of unmatched members, which stays Nothing
        ''' until the serializer fills it.
        ''' </summary>
        <System.NonSerializedAttribute()>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private EMTGADESCField As String

        ''' <summary>
        ''' Defaults to 0 when the message omits it, and once read, that cannot be told apart from
        ''' an explicit 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ExistMtgAtIDField As Integer

        <Global.System.ComponentModel.BrowsableAttribute(False)>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' Under ordinal ordering, EMTGADESC is written before ExistMtgAtID because uppercase 'M'
        ''' sorts ahead of lowercase 'x'.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property EMTGADESC() As String
            Get
                Return Me.EMTGADESCField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.EMTGADESCField, value) <> True) Then
                    Me.EMTGADESCField = value
                    Me.RaisePropertyChanged("EMTGADESC")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ExistMtgAtID() As Integer
            Get
                Return Me.ExistMtgAtIDField
            End Get
            Set(ByVal value As Integer)
                ' Integer.Equals receives the value boxed and compares it numerically with the
                ' stored Integer. An equal number leaves both the field and the listeners
                ' untouched.
                If (Me.ExistMtgAtIDField.Equals(value) <> True) Then
                    Me.ExistMtgAtIDField = value
                    Me.RaisePropertyChanged("ExistMtgAtID")
                End If
            End Set
        End Property

        Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Each class declares its own copy of this helper and of the event, with no shared base
        ''' class. Any change to how notifications behave must be made in all five classes.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' FILENOTE carries two Long identifiers and five string members. When the incoming message
    ''' omits a member, strings start as Nothing and Longs as 0.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),
     System.Runtime.Serialization.DataContractAttribute(Name:="FILENOTE", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),
     System.SerializableAttribute()>
    Public Class FILENOTE
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' The name matches the CCMasterID fields in DISCVALUE, JUDGMENT and PARCEL. However, each
        ''' class stores its own value, and nothing in this code keeps them consistent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private CCMasterIDField As Long

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private FileNotesIDField As Long

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private KEYField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private NOTEDESCField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private NOTETYPEField As String

        ''' <summary>
        ''' PDF is held as a String like the other text members. The setter applies no format check,
        ''' so whatever the caller or the message supplies is stored.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private PDFField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private TEXTField As String

        <Global.System.ComponentModel.BrowsableAttribute(False)>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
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

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property FileNotesID() As Long
            Get
                Return Me.FileNotesIDField
            End Get
            Set(ByVal value As Long)
                If (Me.FileNotesIDField.Equals(value) <> True) Then
                    Me.FileNotesIDField = value
                    Me.RaisePropertyChanged("FileNotesID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property KEY() As String
            Get
                Return Me.KEYField
            End Get
            Set(ByVal value As String)
                ' Because change detection is by reference, assigning KEY the very instance it
                ' last returned does nothing. A round trip through a binding that hands the same
                ' string back therefore raises no notification.
                If (Object.ReferenceEquals(Me.KEYField, value) <> True) Then
                    Me.KEYField = value
                    Me.RaisePropertyChanged("KEY")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property NOTEDESC() As String
            Get
                Return Me.NOTEDESCField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.NOTEDESCField, value) <> True) Then
                    Me.NOTEDESCField = value
                    Me.RaisePropertyChanged("NOTEDESC")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property NOTETYPE() As String
            Get
                Return Me.NOTETYPEField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.NOTETYPEField, value) <> True) Then
                    Me.NOTETYPEField = value
                    Me.RaisePropertyChanged("NOTETYPE")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property PDF() As String
            Get
                Return Me.PDFField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.PDFField, value) <> True) Then
                    Me.PDFField = value
                    Me.RaisePropertyChanged("PDF")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property TEXT() As String
            Get
                Return Me.TEXTField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.TEXTField, value) <> True) Then
                    ' TEXT here and TEXT in PARCEL are separate members of separate contracts;
                    ' changing one raises nothing on the other.
                    Me.TEXTField = value
                    Me.RaisePropertyChanged("TEXT")
                End If
            End Set
        End Property

        Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' The method is Protected, so a derived class could raise notifications for its own
        ''' members. In the code shown, the event is raised only through this method.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' JUDGMENT combines non-nullable Long identifiers with a nullable amount, dates and an extra
    ''' identifier. A missing amount, date or JUDGIDENT can therefore be held as Nothing instead of
    ''' a type default.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),
     System.Runtime.Serialization.DataContractAttribute(Name:="JUDGMENT", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),
     System.SerializableAttribute()>
    Public Class JUDGMENT
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private CCMasterIDField As Long

        ''' <summary>
        ''' Nothing means no amount was supplied. A caller that reads .Value without first checking
        ''' HasValue gets an InvalidOperationException.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private JUDGAMOUNTField As System.Nullable(Of Decimal)

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private JUDGBKPGField As String

        ''' <summary>
        ''' Holds Nothing when absent, rather than DateTime.MinValue, so a missing date is
        ''' distinguishable from a real one.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private JUDGDATEField As System.Nullable(Of Date)

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private JUDGDEFENDField As String

        ''' <summary>
        ''' JUDGIDENT is a nullable Integer and JudgmentsID is a Long; this code treats the two as
        ''' independent values.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private JUDGIDENTField As System.Nullable(Of Integer)

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private JUDGINFOField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private JUDGNUMBERField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private JUDGPAGEField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private JUDGPLAINField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private JUDGRECDATField As System.Nullable(Of Date)

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private JUDGTYPEField As String

        ''' <summary>
        ''' Written last among the JUDGMENT members because lowercase 'u' in JudgmentsID sorts after
        ''' the uppercase 'U' in the JUDG names.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private JudgmentsIDField As Long

        <Global.System.ComponentModel.BrowsableAttribute(False)>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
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

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property JUDGAMOUNT() As System.Nullable(Of Decimal)
            Get
                Return Me.JUDGAMOUNTField
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                ' Nullable equality treats Nothing as equal to Nothing and never equal to a value.
                ' Two values are compared with Decimal.Equals, which ignores scale, so storing
                ' 1.00 over 1.0 raises nothing and the field keeps 1.0.
                If (Me.JUDGAMOUNTField.Equals(value) <> True) Then
                    Me.JUDGAMOUNTField = value
                    Me.RaisePropertyChanged("JUDGAMOUNT")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property JUDGBKPG() As String
            Get
                Return Me.JUDGBKPGField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.JUDGBKPGField, value) <> True) Then
                    Me.JUDGBKPGField = value
                    Me.RaisePropertyChanged("JUDGBKPG")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property JUDGDATE() As System.Nullable(Of Date)
            Get
                Return Me.JUDGDATEField
            End Get
            Set(ByVal value As System.Nullable(Of Date))
                ' DateTime equality compares ticks only. Replacing a value with one that has
                ' identical ticks but a different Kind, such as Local versus Utc, raises nothing,
                ' and the old Kind stays stored.
                If (Me.JUDGDATEField.Equals(value) <> True) Then
                    Me.JUDGDATEField = value
                    Me.RaisePropertyChanged("JUDGDATE")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property JUDGDEFEND() As String
            Get
                Return Me.JUDGDEFENDField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.JUDGDEFENDField, value) <> True) Then
                    Me.JUDGDEFENDField = value
                    Me.RaisePropertyChanged("JUDGDEFEND")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property JUDGIDENT() As System.Nullable(Of Integer)
            Get
                Return Me.JUDGIDENTField
            End Get
            Set(ByVal value As System.Nullable(Of Integer))
                ' Nothing and 0 differ here, so moving from Nothing to 0 raises "JUDGIDENT". With
                ' the plain Integer ExistMtgAtID, by contrast, a missing value and 0 cannot be
                ' told apart.
                If (Me.JUDGIDENTField.Equals(value) <> True) Then
                    Me.JUDGIDENTField = value
                    Me.RaisePropertyChanged("JUDGIDENT")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property JUDGINFO() As String
            Get
                Return Me.JUDGINFOField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.JUDGINFOField, value) <> True) Then
                    Me.JUDGINFOField = value
                    Me.RaisePropertyChanged("JUDGINFO")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property JUDGNUMBER() As String
            Get
                Return Me.JUDGNUMBERField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.JUDGNUMBERField, value) <> True) Then
                    Me.JUDGNUMBERField = value
                    Me.RaisePropertyChanged("JUDGNUMBER")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property JUDGPAGE() As String
            Get
                Return Me.JUDGPAGEField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.JUDGPAGEField, value) <> True) Then
                    Me.JUDGPAGEField = value
                    Me.RaisePropertyChanged("JUDGPAGE")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property JUDGPLAIN() As String
            Get
                Return Me.JUDGPLAINField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.JUDGPLAINField, value) <> True) Then
                    Me.JUDGPLAINField = value
                    Me.RaisePropertyChanged("JUDGPLAIN")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property JUDGRECDAT() As System.Nullable(Of Date)
            Get
                Return Me.JUDGRECDATField
            End Get
            Set(ByVal value As System.Nullable(Of Date))
                ' JUDGRECDAT follows the same tick-based rule as JUDGDATE. The two dates are
                ' stored separately, and no ordering between them is enforced.
                If (Me.JUDGRECDATField.Equals(value) <> True) Then
                    Me.JUDGRECDATField = value
                    Me.RaisePropertyChanged("JUDGRECDAT")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property JUDGTYPE() As String
            Get
                Return Me.JUDGTYPEField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.JUDGTYPEField, value) <> True) Then
                    Me.JUDGTYPEField = value
                    Me.RaisePropertyChanged("JUDGTYPE")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property JudgmentsID() As Long
            Get
                Return Me.JudgmentsIDField
            End Get
            Set(ByVal value As Long)
                If (Me.JudgmentsIDField.Equals(value) <> True) Then
                    Me.JudgmentsIDField = value
                    Me.RaisePropertyChanged("JudgmentsID")
                End If
            End Set
        End Property

        Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' PARCEL holds two Long identifiers, a nullable Integer and three strings. PlainText and TEXT
    ''' are separate members, each with its own change notification.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),
     System.Runtime.Serialization.DataContractAttribute(Name:="PARCEL", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),
     System.SerializableAttribute()>
    Public Class PARCEL
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private CCMasterIDField As Long

        ''' <summary>
        ''' Holds Nothing when absent, so 0 remains available as a genuine value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private PROPIDField As System.Nullable(Of Integer)

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ParcelIDField As Long

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private PlainTextField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private TEXTField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private TYPECODEField As String

        <Global.System.ComponentModel.BrowsableAttribute(False)>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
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

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property PROPID() As System.Nullable(Of Integer)
            Get
                Return Me.PROPIDField
            End Get
            Set(ByVal value As System.Nullable(Of Integer))
                ' Going from 7 to 7 raises no event; going from 7 to Nothing stores Nothing and
                ' raises "PROPID".
                If (Me.PROPIDField.Equals(value) <> True) Then
                    Me.PROPIDField = value
                    Me.RaisePropertyChanged("PROPID")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Ordinal order puts PROPID before ParcelID, because 'R' sorts before 'a', followed by
        ''' PlainText, TEXT and TYPECODE. This matches the declaration order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ParcelID() As Long
            Get
                Return Me.ParcelIDField
            End Get
            Set(ByVal value As Long)
                If (Me.ParcelIDField.Equals(value) <> True) Then
                    Me.ParcelIDField = value
                    Me.RaisePropertyChanged("ParcelID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property PlainText() As String
            Get
                Return Me.PlainTextField
            End Get
            Set(ByVal value As String)
                ' PlainText and TEXT are never synchronized; setting one leaves the other as it
                ' was.
                If (Object.ReferenceEquals(Me.PlainTextField, value) <> True) Then
                    Me.PlainTextField = value
                    Me.RaisePropertyChanged("PlainText")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property TEXT() As String
            Get
                Return Me.TEXTField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.TEXTField, value) <> True) Then
                    Me.TEXTField = value
                    Me.RaisePropertyChanged("TEXT")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property TYPECODE() As String
            Get
                Return Me.TYPECODEField
            End Get
            Set(ByVal value As String)
                ' TYPECODE accepts any string, including Nothing. The setter does not check it
                ' against a fixed set of codes.
                If (Object.ReferenceEquals(Me.TYPECODEField, value) <> True) Then
                    Me.TYPECODEField = value
                    Me.RaisePropertyChanged("TYPECODE")
                End If
            End Set
        End Property

        Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The sender passed is Me, so one handler attached to several PARCEL instances can
            ' tell which one changed.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

End Namespace
