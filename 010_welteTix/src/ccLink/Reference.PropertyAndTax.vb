' Defines two serializable record classes, [PROPERTY] and PROPTAX, that carry flat sets of
' nullable numbers, dates, a nullable flag, strings and Long identifiers across a data-contract
' boundary. Each class keeps one private backing field per public property. The data-contract
' serializer reads and writes the properties marked as data members, and parks any unrecognized
' elements in ExtensionData so they survive a read-modify-write round trip. Every data-member
' setter compares the incoming value with its backing field, stores it only when it differs, and
' then calls RaisePropertyChanged, which fires PropertyChanged with that property's name. The two
' classes share no state and need no particular call order. Option Strict and Option Explicit
' forbid implicit narrowing conversions, late binding and undeclared variables throughout.
Option Strict On
Option Explicit On


Namespace ccLink
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="PROPERTY", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Partial Public Class [PROPERTY]
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' This field is not a data member and is marked NonSerialized, so it is never written as
        ''' an ordinary field. It only holds the opaque ExtensionDataObject that the data-contract
        ''' serializer fills with elements this class does not declare, and writes back when the
        ''' same instance is serialized again.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField matters for formatter-based serialization, which the Serializable
        ''' attribute enables. A stream that lacks this field still deserializes, and the field
        ''' keeps its default: Nothing for each Nullable and String field, 0 for the Long fields.
        ''' The same attribute is repeated on every backing field below.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ASESIMPROVField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ASESINFOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ASESLANDField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ASESOTHERField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ASESTAXESField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ASESTOTALField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BLOCKNOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BOOKNOField As String
        
        ''' <summary>
        ''' Unlike the nullable numeric fields, this Long cannot hold Nothing. An absent value and
        ''' an explicit 0 therefore look the same to anyone reading CCMasterID.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCMasterIDField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CTYTAXBASEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DISTRICTField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LANDLOTField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LOTNOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PAGENOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PARCELIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROPCITYField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROPCOUNTYField As String
        
        ''' <summary>
        ''' PROPIDENT is the only Integer-typed field in this class, and it is nullable, so Nothing
        ''' stays distinct from 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROPIDENTField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROPSTATEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROPSTREETField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROPTAXYRField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROPTWNSHPField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROPTYPEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROPZIPField As String
        
        ''' <summary>
        ''' PropertyIDField is a plain Long like CCMasterIDField, so it reads 0 until something
        ''' assigns it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PropertyIDField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SECTIONField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SHORTLEGALField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SUBDCONDOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TAXCATNMField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UNITNOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private WEEKNOField As String
        
        ''' <summary>
        ''' Browsable(false) hides this member from designers and property grids. Unlike the
        ''' data-member properties, the setter stores any value, Nothing included, without a
        ''' comparison and without raising PropertyChanged. Binding clients therefore never see
        ''' extension data change.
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
        ''' A DataMember with no arguments uses the property name as spelled for the element name,
        ''' with IsRequired False and EmitDefaultValue True, so a Nothing value is still written as
        ''' a nil element. No member sets Order, so the serializer writes members in ordinal name
        ''' order, where uppercase sorts before lowercase. For example, PROPZIP precedes PropertyID
        ''' because 'R' (0x52) is below 'r' (0x72).
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ASESIMPROV() As System.Nullable(Of Decimal)
            Get
                Return Me.ASESIMPROVField
            End Get
            Set
                ' Nullable(Of Decimal).Equals treats two Nothing values as equal, and Nothing
                ' versus any number as unequal. Setting Nothing when the field is already Nothing
                ' raises no event, while setting 0D over Nothing does. Decimal equality is
                ' numeric, so replacing 1.0D with 1.00D counts as no change: the field keeps the
                ' old scale and no event fires.
                If (Me.ASESIMPROVField.Equals(value) <> true) Then
                    Me.ASESIMPROVField = value
                    Me.RaisePropertyChanged("ASESIMPROV")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ASESINFO() As String
            Get
                Return Me.ASESINFOField
            End Get
            Set
                ' String setters test reference identity, not text. Assigning Nothing over
                ' Nothing, or the very same instance, is skipped. A separately built string with
                ' the same characters as the stored one, such as a second runtime-created "A1",
                ' counts as a change: it replaces the field and raises PropertyChanged anyway.
                If (Object.ReferenceEquals(Me.ASESINFOField, value) <> true) Then
                    Me.ASESINFOField = value
                    Me.RaisePropertyChanged("ASESINFO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ASESLAND() As System.Nullable(Of Decimal)
            Get
                Return Me.ASESLANDField
            End Get
            Set
                If (Me.ASESLANDField.Equals(value) <> true) Then
                    Me.ASESLANDField = value
                    ' The field is assigned before RaisePropertyChanged, so a handler that reads
                    ' ASESLAND back inside the event already sees the new value.
                    Me.RaisePropertyChanged("ASESLAND")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ASESOTHER() As System.Nullable(Of Decimal)
            Get
                Return Me.ASESOTHERField
            End Get
            Set
                If (Me.ASESOTHERField.Equals(value) <> true) Then
                    Me.ASESOTHERField = value
                    Me.RaisePropertyChanged("ASESOTHER")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ASESTAXES() As String
            Get
                Return Me.ASESTAXESField
            End Get
            Set
                ' ASESTAXES is stored as a String, not a Decimal like the neighboring ASES
                ' amounts. Any arithmetic on it needs an explicit parse under Option Strict.
                If (Object.ReferenceEquals(Me.ASESTAXESField, value) <> true) Then
                    Me.ASESTAXESField = value
                    Me.RaisePropertyChanged("ASESTAXES")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ASESTOTAL() As System.Nullable(Of Decimal)
            Get
                Return Me.ASESTOTALField
            End Get
            Set
                ' Each setter changes only its own field. Setting ASESIMPROV, ASESLAND or
                ' ASESOTHER leaves ASESTOTAL untouched, and ASESTOTAL is accepted as given without
                ' being compared to them.
                If (Me.ASESTOTALField.Equals(value) <> true) Then
                    Me.ASESTOTALField = value
                    Me.RaisePropertyChanged("ASESTOTAL")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BLOCKNO() As String
            Get
                Return Me.BLOCKNOField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BLOCKNOField, value) <> true) Then
                    Me.BLOCKNOField = value
                    Me.RaisePropertyChanged("BLOCKNO")
                End If
            End Set
        End Property
        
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
        Public Property CCMasterID() As Long
            Get
                Return Me.CCMasterIDField
            End Get
            Set
                ' Long.Equals compares numbers. Assigning the current ID again raises nothing,
                ' while assigning 5 over 0 stores 5 and raises exactly one PropertyChanged
                ' carrying "CCMasterID".
                If (Me.CCMasterIDField.Equals(value) <> true) Then
                    Me.CCMasterIDField = value
                    Me.RaisePropertyChanged("CCMasterID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CTYTAXBASE() As String
            Get
                Return Me.CTYTAXBASEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CTYTAXBASEField, value) <> true) Then
                    Me.CTYTAXBASEField = value
                    Me.RaisePropertyChanged("CTYTAXBASE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DISTRICT() As String
            Get
                Return Me.DISTRICTField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DISTRICTField, value) <> true) Then
                    Me.DISTRICTField = value
                    Me.RaisePropertyChanged("DISTRICT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LANDLOT() As String
            Get
                Return Me.LANDLOTField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LANDLOTField, value) <> true) Then
                    Me.LANDLOTField = value
                    Me.RaisePropertyChanged("LANDLOT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LOTNO() As String
            Get
                Return Me.LOTNOField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LOTNOField, value) <> true) Then
                    Me.LOTNOField = value
                    Me.RaisePropertyChanged("LOTNO")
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
        Public Property PARCELID() As String
            Get
                Return Me.PARCELIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PARCELIDField, value) <> true) Then
                    Me.PARCELIDField = value
                    Me.RaisePropertyChanged("PARCELID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROPCITY() As String
            Get
                Return Me.PROPCITYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PROPCITYField, value) <> true) Then
                    Me.PROPCITYField = value
                    Me.RaisePropertyChanged("PROPCITY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROPCOUNTY() As String
            Get
                Return Me.PROPCOUNTYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PROPCOUNTYField, value) <> true) Then
                    Me.PROPCOUNTYField = value
                    Me.RaisePropertyChanged("PROPCOUNTY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROPIDENT() As System.Nullable(Of Integer)
            Get
                Return Me.PROPIDENTField
            End Get
            Set
                ' The same rule as the Decimal setters applies here. Nothing over Nothing is no
                ' change, Nothing to 0 is a change, and 7 over 7 is no change.
                If (Me.PROPIDENTField.Equals(value) <> true) Then
                    Me.PROPIDENTField = value
                    Me.RaisePropertyChanged("PROPIDENT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROPSTATE() As String
            Get
                Return Me.PROPSTATEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PROPSTATEField, value) <> true) Then
                    Me.PROPSTATEField = value
                    Me.RaisePropertyChanged("PROPSTATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROPSTREET() As String
            Get
                Return Me.PROPSTREETField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PROPSTREETField, value) <> true) Then
                    Me.PROPSTREETField = value
                    Me.RaisePropertyChanged("PROPSTREET")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROPTAXYR() As String
            Get
                Return Me.PROPTAXYRField
            End Get
            Set
                ' None of the String setters check length, format or emptiness, so any text, "" or
                ' Nothing is accepted. An empty string and Nothing are different references, so
                ' switching between them raises the event each time.
                If (Object.ReferenceEquals(Me.PROPTAXYRField, value) <> true) Then
                    Me.PROPTAXYRField = value
                    Me.RaisePropertyChanged("PROPTAXYR")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROPTWNSHP() As String
            Get
                Return Me.PROPTWNSHPField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PROPTWNSHPField, value) <> true) Then
                    Me.PROPTWNSHPField = value
                    Me.RaisePropertyChanged("PROPTWNSHP")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROPTYPE() As String
            Get
                Return Me.PROPTYPEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PROPTYPEField, value) <> true) Then
                    Me.PROPTYPEField = value
                    Me.RaisePropertyChanged("PROPTYPE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROPZIP() As String
            Get
                Return Me.PROPZIPField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PROPZIPField, value) <> true) Then
                    Me.PROPZIPField = value
                    Me.RaisePropertyChanged("PROPZIP")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PropertyID() As Long
            Get
                Return Me.PropertyIDField
            End Get
            Set
                ' The comparison uses Long.Equals, so the event fires only when the numeric ID
                ' actually differs from the stored one.
                If (Me.PropertyIDField.Equals(value) <> true) Then
                    Me.PropertyIDField = value
                    Me.RaisePropertyChanged("PropertyID")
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
        Public Property SHORTLEGAL() As String
            Get
                Return Me.SHORTLEGALField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SHORTLEGALField, value) <> true) Then
                    Me.SHORTLEGALField = value
                    Me.RaisePropertyChanged("SHORTLEGAL")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SUBDCONDO() As String
            Get
                Return Me.SUBDCONDOField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SUBDCONDOField, value) <> true) Then
                    Me.SUBDCONDOField = value
                    Me.RaisePropertyChanged("SUBDCONDO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TAXCATNM() As String
            Get
                Return Me.TAXCATNMField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TAXCATNMField, value) <> true) Then
                    Me.TAXCATNMField = value
                    Me.RaisePropertyChanged("TAXCATNM")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UNITNO() As String
            Get
                Return Me.UNITNOField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UNITNOField, value) <> true) Then
                    Me.UNITNOField = value
                    Me.RaisePropertyChanged("UNITNO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property WEEKNO() As String
            Get
                Return Me.WEEKNOField
            End Get
            Set
                ' WEEKNO follows the same reference check as the other strings. Reassigning the
                ' identical instance is silent, but an equal-text copy triggers a store and a
                ' notification.
                If (Object.ReferenceEquals(Me.WEEKNOField, value) <> true) Then
                    Me.WEEKNOField = value
                    Me.RaisePropertyChanged("WEEKNO")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The VB Event is mapped to INotifyPropertyChanged.PropertyChanged. Anything that watches
        ''' the interface receives exactly the notifications raised by the setters above.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' This method is Protected, so derived classes or other parts of this Partial class can
        ''' raise notifications too. The name is passed through unchecked. Each setter supplies its
        ''' own property name as a literal, so renaming a property means updating that literal, or
        ''' listeners receive the old name.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached. Otherwise handlers run
            ' synchronously on the setter's thread before the setter returns. An exception thrown
            ' by a handler propagates out of the setter after the backing field has already been
            ' updated.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="PROPTAX", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Partial Public Class PROPTAX
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' This field plays the same role as in [PROPERTY], and each PROPTAX instance has its own
        ''' ExtensionDataObject. Unknown elements read into one instance are written back only when
        ''' that same instance is serialized.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' CCMasterID also appears in [PROPERTY] with the same name and Long type. Nothing in these
        ''' two classes links, copies or checks the values across them.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCMasterIDField As Long
        
        ''' <summary>
        ''' PropTaxesIDField is a Long with no Nothing state, so an unset value reads as 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PropTaxesIDField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TAXSAMOUNTField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TAXSAUTHTYField As String
        
        ''' <summary>
        ''' TAXSCERTIF is tri-state: Nothing, True or False, and the setter's Equals check treats
        ''' all three as distinct.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TAXSCERTIFField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TAXSCITYField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TAXSCONTCTField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TAXSDSCAMTField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' The Date fields are nullable DateTime values. Nothing marks an absent date rather than
        ''' DateTime.MinValue.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TAXSDSCDATField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TAXSFACAMTField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TAXSFACDATField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TAXSIDENTField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TAXSINFOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TAXSORDDATField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TAXSPAYABLField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TAXSPENAMTField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TAXSPENDATField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TAXSPERIODField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TAXSPHONEField As String
        
        ''' <summary>
        ''' TAXSPROPID is a nullable Integer, unlike the Long identifiers above. Its values are
        ''' limited to Integer range, and it can be Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TAXSPROPIDField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TAXSSTATEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TAXSSTATUSField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TAXSSTRET1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TAXSSTRET2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TAXSZIPField As String
        
        ''' <summary>
        ''' This works as in [PROPERTY]: the serializer assigns it directly, and no PropertyChanged
        ''' is raised for it.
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
        ''' Ordinal ordering applies here as well. CCMasterID is written first, then PropTaxesID,
        ''' then every TAXS member, because 'C' is below 'P', which is below 'T'.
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
        Public Property PropTaxesID() As Long
            Get
                Return Me.PropTaxesIDField
            End Get
            Set
                If (Me.PropTaxesIDField.Equals(value) <> true) Then
                    Me.PropTaxesIDField = value
                    Me.RaisePropertyChanged("PropTaxesID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TAXSAMOUNT() As System.Nullable(Of Decimal)
            Get
                Return Me.TAXSAMOUNTField
            End Get
            Set
                ' A tax amount is compared with Nullable(Of Decimal).Equals. Setting 100.50D over
                ' 100.5D is numerically equal, so the field and its scale stay as they were and no
                ' event fires.
                If (Me.TAXSAMOUNTField.Equals(value) <> true) Then
                    Me.TAXSAMOUNTField = value
                    Me.RaisePropertyChanged("TAXSAMOUNT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TAXSAUTHTY() As String
            Get
                Return Me.TAXSAUTHTYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TAXSAUTHTYField, value) <> true) Then
                    Me.TAXSAUTHTYField = value
                    Me.RaisePropertyChanged("TAXSAUTHTY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TAXSCERTIF() As System.Nullable(Of Boolean)
            Get
                Return Me.TAXSCERTIFField
            End Get
            Set
                ' Changing Nothing to False raises the event even though False is the Boolean
                ' default. Setting False over False does not.
                If (Me.TAXSCERTIFField.Equals(value) <> true) Then
                    Me.TAXSCERTIFField = value
                    Me.RaisePropertyChanged("TAXSCERTIF")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TAXSCITY() As String
            Get
                Return Me.TAXSCITYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TAXSCITYField, value) <> true) Then
                    Me.TAXSCITYField = value
                    Me.RaisePropertyChanged("TAXSCITY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TAXSCONTCT() As String
            Get
                Return Me.TAXSCONTCTField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TAXSCONTCTField, value) <> true) Then
                    Me.TAXSCONTCTField = value
                    Me.RaisePropertyChanged("TAXSCONTCT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TAXSDSCAMT() As System.Nullable(Of Decimal)
            Get
                Return Me.TAXSDSCAMTField
            End Get
            Set
                If (Me.TAXSDSCAMTField.Equals(value) <> true) Then
                    Me.TAXSDSCAMTField = value
                    Me.RaisePropertyChanged("TAXSDSCAMT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TAXSDSCDAT() As System.Nullable(Of Date)
            Get
                Return Me.TAXSDSCDATField
            End Get
            Set
                ' DateTime equality compares ticks only and ignores Kind. Replacing a Local value
                ' with a Utc value holding the same ticks is treated as no change: the old Kind is
                ' kept and no event fires.
                If (Me.TAXSDSCDATField.Equals(value) <> true) Then
                    Me.TAXSDSCDATField = value
                    Me.RaisePropertyChanged("TAXSDSCDAT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TAXSFACAMT() As System.Nullable(Of Decimal)
            Get
                Return Me.TAXSFACAMTField
            End Get
            Set
                If (Me.TAXSFACAMTField.Equals(value) <> true) Then
                    Me.TAXSFACAMTField = value
                    Me.RaisePropertyChanged("TAXSFACAMT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TAXSFACDAT() As System.Nullable(Of Date)
            Get
                Return Me.TAXSFACDATField
            End Get
            Set
                If (Me.TAXSFACDATField.Equals(value) <> true) Then
                    Me.TAXSFACDATField = value
                    Me.RaisePropertyChanged("TAXSFACDAT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TAXSIDENT() As System.Nullable(Of Integer)
            Get
                Return Me.TAXSIDENTField
            End Get
            Set
                ' TAXSIDENT uses the nullable Integer rule. Nothing and 0 are different values, so
                ' moving between them always notifies.
                If (Me.TAXSIDENTField.Equals(value) <> true) Then
                    Me.TAXSIDENTField = value
                    Me.RaisePropertyChanged("TAXSIDENT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TAXSINFO() As String
            Get
                Return Me.TAXSINFOField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TAXSINFOField, value) <> true) Then
                    Me.TAXSINFOField = value
                    Me.RaisePropertyChanged("TAXSINFO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TAXSORDDAT() As System.Nullable(Of Date)
            Get
                Return Me.TAXSORDDATField
            End Get
            Set
                ' TAXSORDDAT has the same tick-only comparison as the other date setters. Nothing
                ' over a date, or a date over Nothing, always counts as a change.
                If (Me.TAXSORDDATField.Equals(value) <> true) Then
                    Me.TAXSORDDATField = value
                    Me.RaisePropertyChanged("TAXSORDDAT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TAXSPAYABL() As String
            Get
                Return Me.TAXSPAYABLField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TAXSPAYABLField, value) <> true) Then
                    Me.TAXSPAYABLField = value
                    Me.RaisePropertyChanged("TAXSPAYABL")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TAXSPENAMT() As System.Nullable(Of Decimal)
            Get
                Return Me.TAXSPENAMTField
            End Get
            Set
                ' TAXSPENAMT is independent of TAXSPENDAT. Each setter updates and notifies only
                ' its own member, and no pairing between an amount and its date is enforced.
                If (Me.TAXSPENAMTField.Equals(value) <> true) Then
                    Me.TAXSPENAMTField = value
                    Me.RaisePropertyChanged("TAXSPENAMT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TAXSPENDAT() As System.Nullable(Of Date)
            Get
                Return Me.TAXSPENDATField
            End Get
            Set
                If (Me.TAXSPENDATField.Equals(value) <> true) Then
                    Me.TAXSPENDATField = value
                    Me.RaisePropertyChanged("TAXSPENDAT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TAXSPERIOD() As String
            Get
                Return Me.TAXSPERIODField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TAXSPERIODField, value) <> true) Then
                    Me.TAXSPERIODField = value
                    Me.RaisePropertyChanged("TAXSPERIOD")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TAXSPHONE() As String
            Get
                Return Me.TAXSPHONEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TAXSPHONEField, value) <> true) Then
                    Me.TAXSPHONEField = value
                    Me.RaisePropertyChanged("TAXSPHONE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TAXSPROPID() As System.Nullable(Of Integer)
            Get
                Return Me.TAXSPROPIDField
            End Get
            Set
                ' Nullable Integer equality applies: 12 over 12 is skipped, while 12 over Nothing
                ' stores and raises "TAXSPROPID".
                If (Me.TAXSPROPIDField.Equals(value) <> true) Then
                    Me.TAXSPROPIDField = value
                    Me.RaisePropertyChanged("TAXSPROPID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TAXSSTATE() As String
            Get
                Return Me.TAXSSTATEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TAXSSTATEField, value) <> true) Then
                    Me.TAXSSTATEField = value
                    Me.RaisePropertyChanged("TAXSSTATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TAXSSTATUS() As String
            Get
                Return Me.TAXSSTATUSField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TAXSSTATUSField, value) <> true) Then
                    Me.TAXSSTATUSField = value
                    Me.RaisePropertyChanged("TAXSSTATUS")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TAXSSTRET1() As String
            Get
                Return Me.TAXSSTRET1Field
            End Get
            Set
                ' TAXSSTRET1 and TAXSSTRET2 are separate fields. Setting one never touches or
                ' notifies the other.
                If (Object.ReferenceEquals(Me.TAXSSTRET1Field, value) <> true) Then
                    Me.TAXSSTRET1Field = value
                    Me.RaisePropertyChanged("TAXSSTRET1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TAXSSTRET2() As String
            Get
                Return Me.TAXSSTRET2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.TAXSSTRET2Field, value) <> true) Then
                    Me.TAXSSTRET2Field = value
                    Me.RaisePropertyChanged("TAXSSTRET2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TAXSZIP() As String
            Get
                Return Me.TAXSZIPField
            End Get
            Set
                ' The ZIP is kept as text with no format check, so leading zeros and any
                ' separators are preserved exactly as assigned.
                If (Object.ReferenceEquals(Me.TAXSZIPField, value) <> true) Then
                    Me.TAXSZIPField = value
                    Me.RaisePropertyChanged("TAXSZIP")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' This event exists separately from the one in [PROPERTY]. A listener must subscribe to
        ''' each PROPTAX instance it wants to observe.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' This works as in [PROPERTY]: it builds a new PropertyChangedEventArgs for each call and
        ''' hands the caller's name string through unchanged.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
