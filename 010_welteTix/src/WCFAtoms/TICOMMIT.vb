' Carries one record as a WCF data contract with the same mechanics as the other record classes in
' this namespace. Each property writes a private field and raises PropertyChanged only when the
' value differs, and ExtensionData keeps elements that no property matches so they are written
' back unchanged. Dates travel as String and times as nullable Decimal, so nothing here parses,
' validates or pairs a date with its time. Only TICOMMITSID is a non-nullable number and so reads
' as 0 when absent.
Option Strict On
Option Explicit On


Namespace WCFAtoms
    '''<summary>
    '''TICOMMIT
    '''</summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="TICOMMIT", [Namespace]:="http://schemas.datacontract.org/2004/07/AtomPublic.Common.Data"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>
    Public Class TICOMMIT
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' NonSerialized means a [Serializable] formatter copy loses the unmatched elements; only
        ''' the contract serializer carries them, through ExtensionData.
        ''' </summary>
        <System.NonSerializedAttribute()>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' OptionalField lets [Serializable] formatters accept streams lacking this or any
        ''' following field, leaving it Nothing or 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private COMMITNOField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private COMPANYIDField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private EFFDATEField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private EFFTIMEField As Nullable(Of Decimal)

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private FILENOField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ISSUEDATEField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ISSUETIMEField As Nullable(Of Decimal)

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private STATUSField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private TICOMMITSIDField As Long

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private UWAREAField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private UWCODEField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private UWSTATEField As String

        ''' <summary>
        ''' Filled by the serializer on read and written back on the next write; clearing it drops
        ''' the unknown elements from outgoing messages.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property COMMITNO() As String
            Get
                Return Me.COMMITNOField
            End Get
            Set
                ' Reference comparison means identical text in a new String instance still raises
                ' COMMITNO, while assigning the same instance or Nothing over Nothing raises
                ' nothing.
                If (Object.ReferenceEquals(Me.COMMITNOField, value) <> true) Then
                    Me.COMMITNOField = value
                    Me.RaisePropertyChanged("COMMITNO")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property COMPANYID() As String
            Get
                Return Me.COMPANYIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.COMPANYIDField, value) <> true) Then
                    Me.COMPANYIDField = value
                    Me.RaisePropertyChanged("COMPANYID")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property EFFDATE() As String
            Get
                Return Me.EFFDATEField
            End Get
            Set
                ' EFFDATE is plain text: any string, empty or malformed, is stored as is and
                ' paired with EFFTIME by nothing in this class.
                If (Object.ReferenceEquals(Me.EFFDATEField, value) <> true) Then
                    Me.EFFDATEField = value
                    Me.RaisePropertyChanged("EFFDATE")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property EFFTIME() As Nullable(Of Decimal)
            Get
                Return Me.EFFTIMEField
            End Get
            Set
                ' Nullable Equals compares by value, so 930 over 930.0 is skipped, while Nothing
                ' over a number or a number over Nothing raises EFFTIME.
                If (Me.EFFTIMEField.Equals(value) <> true) Then
                    Me.EFFTIMEField = value
                    Me.RaisePropertyChanged("EFFTIME")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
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

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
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

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ISSUETIME() As Nullable(Of Decimal)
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

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property STATUS() As String
            Get
                Return Me.STATUSField
            End Get
            Set
                ' STATUS accepts any text; no setter restricts it to a set of values or checks
                ' transitions between them.
                If (Object.ReferenceEquals(Me.STATUSField, value) <> true) Then
                    Me.STATUSField = value
                    Me.RaisePropertyChanged("STATUS")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property TICOMMITSID() As Long
            Get
                Return Me.TICOMMITSIDField
            End Get
            Set
                ' A record that never receives this element keeps 0, and setting 0 on it again
                ' raises nothing.
                If (Me.TICOMMITSIDField.Equals(value) <> true) Then
                    Me.TICOMMITSIDField = value
                    Me.RaisePropertyChanged("TICOMMITSID")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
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

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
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

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property UWSTATE() As String
            Get
                Return Me.UWSTATEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UWSTATEField, value) <> true) Then
                    Me.UWSTATEField = value
                    ' Each raised name must equal its property name, since listeners resolve the
                    ' property by this string.
                    Me.RaisePropertyChanged("UWSTATE")
                End If
            End Set
        End Property

        ''' <summary>
        ''' RaiseEvent on this VB event does nothing without handlers, and handlers run
        ''' synchronously inside the setter.
        ''' </summary>
        Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Protected for derived classes; it forwards any name given without checking that a
        ''' property of that name exists.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
