' Carries one record of twenty values, fifteen strings, four Nullable(Of Decimal) and one Long,
' across a WCF data contract. Each value sits in a private backing field behind a public property.
' Each setter compares the incoming value with the stored one, stores it, and then calls
' RaisePropertyChanged, which raises PropertyChanged for any subscribers. String setters compare
' by reference, while the Decimal and Long setters compare by value. ExtensionData keeps XML
' members that the contract does not declare, so they can be written back out after a read.
Option Strict On
Option Explicit On


Namespace WCFAtoms
    
    ''' <summary>
    ''' The DataContract Name and Namespace fix the XML element name and namespace on the wire, so
    ''' renaming the class leaves the wire format unchanged. Serializable allows binary formatters
    ''' as well, and DebuggerStepThrough makes the debugger step over these members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TIENDORSEMENT", [Namespace]:="http://schemas.datacontract.org/2004/07/AtomPublic.Common.Data"),  _
     System.SerializableAttribute()>  _
    Public Class TIENDORSEMENT
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds members present in incoming XML but not declared here, and the
        ''' DataContractSerializer writes them back out. NonSerialized keeps this field out of
        ''' binary serialization, so a binary copy loses them.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a binary stream that lacks this field still deserialize, leaving the
        ''' field at its default of Nothing. The same applies to each field marked this way below.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AGENTCODEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BATCHIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private COMPANYIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EFFDATEField As String
        
        ''' <summary>
        ''' Nullable, so Nothing can be told apart from a stored zero. The same holds for ISSUETIME,
        ''' PREMIUMDLR and REMITDLR.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EFFTIMEField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ENDHUDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ENDNAMEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ENDNUMBERField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FILENOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ISSUEDATEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ISSUETIMEField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private POLICYCDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private POLICYNOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PREMIUMDLRField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private REMITDLRField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private STATUSField As String
        
        ''' <summary>
        ''' A plain Long, unlike the Decimal fields, so it cannot be Nothing and reads as 0 when no
        ''' value was ever set or received.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TIENDORSEMENTSIDField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UWAREAField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UWCODEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UWSTATEField As String
        
        ''' <summary>
        ''' Hidden from property grids and designers. Its setter raises no change event, unlike the
        ''' data properties.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataMember with no Name takes the property name as the element name, and with no
        ''' IsRequired the element may be missing from incoming XML.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AGENTCODE() As String
            Get
                Return Me.AGENTCODEField
            End Get
            Set
                ' The comparison is by identity, not by text. Storing the same instance again, or
                ' Nothing over Nothing, does nothing, but a different String instance with equal
                ' characters counts as a change and raises the event.
                If (Object.ReferenceEquals(Me.AGENTCODEField, value) <> true) Then
                    Me.AGENTCODEField = value
                    ' The field is stored before the event is raised, so a handler that reads
                    ' AGENTCODE sees the new value.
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EFFDATE() As String
            Get
                Return Me.EFFDATEField
            End Get
            Set
                ' Both dates are kept as plain strings, so this setter applies no format or range
                ' check to what it stores.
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
                ' Nullable Equals compares by value, and Nothing equals Nothing. Decimal equality
                ' ignores scale, so storing 1.50 over 1.5 raises no event and keeps 1.5.
                If (Me.EFFTIMEField.Equals(value) <> true) Then
                    Me.EFFTIMEField = value
                    Me.RaisePropertyChanged("EFFTIME")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ENDHUD() As String
            Get
                Return Me.ENDHUDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ENDHUDField, value) <> true) Then
                    Me.ENDHUDField = value
                    Me.RaisePropertyChanged("ENDHUD")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ENDNAME() As String
            Get
                Return Me.ENDNAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ENDNAMEField, value) <> true) Then
                    Me.ENDNAMEField = value
                    Me.RaisePropertyChanged("ENDNAME")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ENDNUMBER() As String
            Get
                Return Me.ENDNUMBERField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ENDNUMBERField, value) <> true) Then
                    Me.ENDNUMBERField = value
                    Me.RaisePropertyChanged("ENDNUMBER")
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
                ' Uses the same value rule as EFFTIME, so setting Nothing over a stored value, or
                ' a value over Nothing, counts as a change.
                If (Me.ISSUETIMEField.Equals(value) <> true) Then
                    Me.ISSUETIMEField = value
                    Me.RaisePropertyChanged("ISSUETIME")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property POLICYCD() As String
            Get
                Return Me.POLICYCDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.POLICYCDField, value) <> true) Then
                    Me.POLICYCDField = value
                    Me.RaisePropertyChanged("POLICYCD")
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
        Public Property PREMIUMDLR() As System.Nullable(Of Decimal)
            Get
                Return Me.PREMIUMDLRField
            End Get
            Set
                ' Uses the same value comparison as the other Nullable(Of Decimal) setters. For
                ' example, going from 100.00 to 100 raises nothing, while going from 100 to
                ' Nothing raises PREMIUMDLR.
                If (Me.PREMIUMDLRField.Equals(value) <> true) Then
                    Me.PREMIUMDLRField = value
                    Me.RaisePropertyChanged("PREMIUMDLR")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property REMITDLR() As System.Nullable(Of Decimal)
            Get
                Return Me.REMITDLRField
            End Get
            Set
                If (Me.REMITDLRField.Equals(value) <> true) Then
                    Me.REMITDLRField = value
                    Me.RaisePropertyChanged("REMITDLR")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property STATUS() As String
            Get
                Return Me.STATUSField
            End Get
            Set
                ' STATUS is a free string. Nothing in this class limits which texts it may hold.
                If (Object.ReferenceEquals(Me.STATUSField, value) <> true) Then
                    Me.STATUSField = value
                    Me.RaisePropertyChanged("STATUS")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TIENDORSEMENTSID() As Long
            Get
                Return Me.TIENDORSEMENTSIDField
            End Get
            Set
                ' Long.Equals compares numbers, so setting the current id again is skipped.
                ' Setting 0 on a fresh instance also raises nothing, because the field already
                ' starts at 0.
                If (Me.TIENDORSEMENTSIDField.Equals(value) <> true) Then
                    Me.TIENDORSEMENTSIDField = value
                    Me.RaisePropertyChanged("TIENDORSEMENTSID")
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
                ' This is the last data property. Like the other string properties, it compares by
                ' reference before notifying.
                If (Object.ReferenceEquals(Me.UWSTATEField, value) <> true) Then
                    Me.UWSTATEField = value
                    Me.RaisePropertyChanged("UWSTATE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Listeners subscribe here. The event carries only the property name, not the old or new
        ''' value, so a handler must read the property to get the current value.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so derived classes can raise notifications with the same name rule the
        ''' setters use. RaiseEvent does nothing when there are no subscribers. Otherwise handlers
        ''' run one after another, on the thread that called the setter, before the setter returns.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The name passed in is the literal property name. Renaming a property without
            ' changing its string would notify listeners of a name that no longer exists.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
