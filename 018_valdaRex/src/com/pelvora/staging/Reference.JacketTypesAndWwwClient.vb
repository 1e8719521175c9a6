' Defines XML-serializable data classes and a SOAP client that exchanges them with a remote web
' service. The client inherits SoapHttpClientProtocol, and each operation is offered in two forms.
' A blocking method calls Invoke. An Async pair calls InvokeAsync with a callback created on first
' use, and that callback turns the InvokeCompletedEventArgs into a typed completed-event-args
' object before raising the matching event. The Url and UseDefaultCredentials properties share one
' flag, so that default credentials switched on automatically for a local endpoint are dropped
' again when the URL moves to a remote host. The data classes are plain property bags that
' XmlSerializer maps to namespaced elements; their Nullable members are written as nil elements
' when they hold no value.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.pelvora.staging
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://staging.pelvora.com/webservices/pelvora-web-service/")>  _
    Partial Public Class tblEndorsement
        
        ''' <summary>
        ''' A plain Integer defaults to 0, so the serializer always writes an id element, even for
        ''' an endorsement that was never given an id.
        ''' </summary>
        Private idField As Integer
        
        ''' <summary>
        ''' None of the String members in this class carry IsNullable, so a Nothing value makes the
        ''' serializer leave the element out rather than write a nil marker.
        ''' </summary>
        Private endorsementNameField As String
        
        Private endorsementCodeField As String
        
        ''' <summary>
        ''' Nullable members separate "no value" from zero. Because the property carries IsNullable,
        ''' an empty value is written as an element marked xsi:nil, and reading that element back
        ''' gives a Nullable whose HasValue is False.
        ''' </summary>
        Private policyNumberField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Fee and remittance are separate Nullable amounts, so either one can be present while the
        ''' other is nil; nothing in this class relates the two values.
        ''' </summary>
        Private endorsementFeeField As System.Nullable(Of Double)
        
        Private endorsementRemittanceField As System.Nullable(Of Double)
        
        Private stateCodeField As String
        
        '''<remarks/>
        Public Property id() As Integer
            Get
                ' The id getter hands back the stored value unchanged, so 0 cannot be told apart
                ' from "never set".
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EndorsementName() As String
            Get
                Return Me.endorsementNameField
            End Get
            Set
                Me.endorsementNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EndorsementCode() As String
            Get
                Return Me.endorsementCodeField
            End Get
            Set
                Me.endorsementCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PolicyNumber() As System.Nullable(Of Integer)
            Get
                ' Returns the Nullable wrapper itself. Callers must test HasValue before reading
                ' Value, which throws InvalidOperationException when the wrapper is empty.
                Return Me.policyNumberField
            End Get
            Set
                Me.policyNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property EndorsementFee() As System.Nullable(Of Double)
            Get
                ' The fee is a Double, so a decimal amount such as 0.10 is held as a binary
                ' approximation and can show rounding error when summed.
                Return Me.endorsementFeeField
            End Get
            Set
                Me.endorsementFeeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property EndorsementRemittance() As System.Nullable(Of Double)
            Get
                Return Me.endorsementRemittanceField
            End Get
            Set
                Me.endorsementRemittanceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property StateCode() As String
            Get
                ' A state code set to Nothing is left out of the serialized element list, not sent
                ' as an empty string.
                Return Me.stateCodeField
            End Get
            Set
                Me.stateCodeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://staging.pelvora.com/webservices/pelvora-web-service/")>  _
    Partial Public Class EWOrderResponse
        
        ''' <summary>
        ''' Success is text, not a Boolean, so the serializer copies whatever the service sends.
        ''' Callers have to compare strings, and the value stays Nothing when the element is absent.
        ''' </summary>
        Private successField As String
        
        ''' <summary>
        ''' The order number is a String here, which keeps leading zeros or letters exactly as the
        ''' service returned them.
        ''' </summary>
        Private orderNumberField As String
        
        ''' <summary>
        ''' Message is not checked against Success; the class stores both values independently.
        ''' </summary>
        Private messageField As String
        
        '''<remarks/>
        Public Property Success() As String
            Get
                ' The getter performs no parsing, so a caller reading "true" or "false" must do
                ' its own case-insensitive comparison if it needs one.
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OrderNumber() As String
            Get
                Return Me.orderNumberField
            End Get
            Set
                Me.orderNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://staging.pelvora.com/webservices/pelvora-web-service/")>  _
    Partial Public Class tblPolicy
        
        ''' <summary>
        ''' This class mixes plain value members with Nullable ones. Plain members such as premium,
        ''' batchnumber and receivedInAccounting are always serialized and fall back to 0 or False
        ''' when unset. Nullable members are written as nil elements instead.
        ''' </summary>
        Private agentNumberField As String
        
        Private orderNumberField As String
        
        Private stateField As String
        
        Private countyField As String
        
        Private policyTypeField As String
        
        ''' <summary>
        ''' Unlike the Nullable PolicyNumber on tblEndorsement, this is a plain Integer, so a policy
        ''' without a number goes out as 0.
        ''' </summary>
        Private policyNumberField As Integer
        
        Private formKeyField As String
        
        Private policyNameField As String
        
        ''' <summary>
        ''' The policy amount is Nullable, unlike premium and the other Double amounts below, so
        ''' only this amount can be sent as explicitly absent.
        ''' </summary>
        Private policyAmountField As System.Nullable(Of Double)
        
        Private effectiveDateField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' A Nullable counter distinguishes "not recorded" (nil) from a real count of 0.
        ''' </summary>
        Private policyPrintCounterField As System.Nullable(Of Integer)
        
        Private createdByField As String
        
        ''' <summary>
        ''' createDate is a plain Date, so an unset value is serialized as DateTime.MinValue rather
        ''' than omitted or sent as nil.
        ''' </summary>
        Private createDateField As Date
        
        ''' <summary>
        ''' The cancel date is Nullable, while cancelBy and cancelReason beside it are Strings that
        ''' are left out when Nothing; the class does not require the three to be set together.
        ''' </summary>
        Private cancelDateField As System.Nullable(Of Date)
        
        Private cancelByField As String
        
        Private cancelReasonField As String
        
        ''' <summary>
        ''' The Boolean flag and the Nullable receivedInAcctDate that follows are independent, so
        ''' the flag can be True with a nil date or the reverse.
        ''' </summary>
        Private receivedInAccountingField As Boolean
        
        Private receivedInAcctDateField As System.Nullable(Of Date)
        
        Private reinsuranceNumberField As String
        
        ''' <summary>
        ''' The money amounts in this class are Double, so values such as 0.1 are binary
        ''' approximations; only split is held as an exact Decimal.
        ''' </summary>
        Private premiumField As Double
        
        Private endorsementpremiumField As Double
        
        Private typeField As String
        
        Private remittanceField As Double
        
        Private grosspremiumField As Double
        
        Private creditamountField As Double
        
        Private codesField As String
        
        ''' <summary>
        ''' Decimal keeps base-10 digits exactly; for example 0.35 stays 0.35 and is serialized as
        ''' decimal text without binary rounding.
        ''' </summary>
        Private splitField As Decimal
        
        ''' <summary>
        ''' The batch number defaults to 0 when unset and is always serialized.
        ''' </summary>
        Private batchnumberField As Integer
        
        Private retentionField As Double
        
        Private extraField As String
        
        Private endorsementremitField As Double
        
        Private propertyTypeField As String
        
        ''' <summary>
        ''' A Nullable Boolean carries three states: True, False, or nil when nothing was assigned.
        ''' </summary>
        Private isBulkField As System.Nullable(Of Boolean)
        
        Private exceptionsField As String
        
        Private insuredField As String
        
        Private propertyStreetAddressField As String
        
        Private propertyCityField As String
        
        Private propertyZipField As String
        
        Private fullLegalField As String
        
        Private stateCodeField As String
        
        ''' <summary>
        ''' The file path is a plain String that is passed through unchanged; this class does not
        ''' check it.
        ''' </summary>
        Private filePathField As String
        
        '''<remarks/>
        Public Property agentNumber() As String
            Get
                ' Like every accessor in this class, this getter stores or returns the field with
                ' no validation, trimming or conversion.
                Return Me.agentNumberField
            End Get
            Set
                Me.agentNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property orderNumber() As String
            Get
                Return Me.orderNumberField
            End Get
            Set
                Me.orderNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property state() As String
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property county() As String
            Get
                Return Me.countyField
            End Get
            Set
                Me.countyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property policyType() As String
            Get
                Return Me.policyTypeField
            End Get
            Set
                Me.policyTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property policyNumber() As Integer
            Get
                Return Me.policyNumberField
            End Get
            Set
                Me.policyNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property formKey() As String
            Get
                Return Me.formKeyField
            End Get
            Set
                Me.formKeyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property policyName() As String
            Get
                Return Me.policyNameField
            End Get
            Set
                Me.policyNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property policyAmount() As System.Nullable(Of Double)
            Get
                Return Me.policyAmountField
            End Get
            Set
                Me.policyAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property effectiveDate() As System.Nullable(Of Date)
            Get
                Return Me.effectiveDateField
            End Get
            Set
                Me.effectiveDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property policyPrintCounter() As System.Nullable(Of Integer)
            Get
                Return Me.policyPrintCounterField
            End Get
            Set
                Me.policyPrintCounterField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property createdBy() As String
            Get
                Return Me.createdByField
            End Get
            Set
                Me.createdByField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property createDate() As Date
            Get
                Return Me.createDateField
            End Get
            Set
                Me.createDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property cancelDate() As System.Nullable(Of Date)
            Get
                Return Me.cancelDateField
            End Get
            Set
                Me.cancelDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property cancelBy() As String
            Get
                Return Me.cancelByField
            End Get
            Set
                Me.cancelByField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property cancelReason() As String
            Get
                Return Me.cancelReasonField
            End Get
            Set
                Me.cancelReasonField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property receivedInAccounting() As Boolean
            Get
                Return Me.receivedInAccountingField
            End Get
            Set
                Me.receivedInAccountingField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property receivedInAcctDate() As System.Nullable(Of Date)
            Get
                Return Me.receivedInAcctDateField
            End Get
            Set
                Me.receivedInAcctDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property reinsuranceNumber() As String
            Get
                Return Me.reinsuranceNumberField
            End Get
            Set
                Me.reinsuranceNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property premium() As Double
            Get
                Return Me.premiumField
            End Get
            Set
                Me.premiumField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property endorsementpremium() As Double
            Get
                Return Me.endorsementpremiumField
            End Get
            Set
                Me.endorsementpremiumField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property type() As String
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property remittance() As Double
            Get
                Return Me.remittanceField
            End Get
            Set
                Me.remittanceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property grosspremium() As Double
            Get
                Return Me.grosspremiumField
            End Get
            Set
                Me.grosspremiumField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property creditamount() As Double
            Get
                Return Me.creditamountField
            End Get
            Set
                Me.creditamountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property codes() As String
            Get
                Return Me.codesField
            End Get
            Set
                Me.codesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property split() As Decimal
            Get
                ' Returns the Decimal as stored, with no rounding applied.
                Return Me.splitField
            End Get
            Set
                Me.splitField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property batchnumber() As Integer
            Get
                Return Me.batchnumberField
            End Get
            Set
                Me.batchnumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property retention() As Double
            Get
                Return Me.retentionField
            End Get
            Set
                Me.retentionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property extra() As String
            Get
                Return Me.extraField
            End Get
            Set
                Me.extraField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property endorsementremit() As Double
            Get
                Return Me.endorsementremitField
            End Get
            Set
                Me.endorsementremitField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property propertyType() As String
            Get
                Return Me.propertyTypeField
            End Get
            Set
                Me.propertyTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property isBulk() As System.Nullable(Of Boolean)
            Get
                ' Callers should read this through HasValue or GetValueOrDefault, because Value
                ' throws when the element arrived as nil.
                Return Me.isBulkField
            End Get
            Set
                Me.isBulkField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Exceptions() As String
            Get
                Return Me.exceptionsField
            End Get
            Set
                Me.exceptionsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Insured() As String
            Get
                Return Me.insuredField
            End Get
            Set
                Me.insuredField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PropertyStreetAddress() As String
            Get
                Return Me.propertyStreetAddressField
            End Get
            Set
                Me.propertyStreetAddressField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PropertyCity() As String
            Get
                Return Me.propertyCityField
            End Get
            Set
                Me.propertyCityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PropertyZip() As String
            Get
                Return Me.propertyZipField
            End Get
            Set
                Me.propertyZipField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FullLegal() As String
            Get
                Return Me.fullLegalField
            End Get
            Set
                Me.fullLegalField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property StateCode() As String
            Get
                Return Me.stateCodeField
            End Get
            Set
                Me.stateCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property filePath() As String
            Get
                Return Me.filePathField
            End Get
            Set
                Me.filePathField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://staging.pelvora.com/webservices/pelvora-web-service/")>  _
    Partial Public Class JacketForms
        
        ''' <summary>
        ''' Pairs a display name with a code. Both are Strings and are left out of the XML when
        ''' Nothing.
        ''' </summary>
        Private jacketnameField As String
        
        Private jacketcodeField As String
        
        '''<remarks/>
        Public Property jacketname() As String
            Get
                Return Me.jacketnameField
            End Get
            Set
                Me.jacketnameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property jacketcode() As String
            Get
                Return Me.jacketcodeField
            End Get
            Set
                Me.jacketcodeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://staging.pelvora.com/webservices/pelvora-web-service/")>  _
    Partial Public Class CPLForms
        
        ''' <summary>
        ''' A single-field class, so each array element returned for a state carries only a form
        ''' name.
        ''' </summary>
        Private formnameField As String
        
        '''<remarks/>
        Public Property formname() As String
            Get
                Return Me.formnameField
            End Get
            Set
                Me.formnameField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class testServicesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the return values handed over by InvokeCompletedEventArgs; index 0 is the
        ''' operation's return value.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps the error, the cancelled flag and the caller's user state;
            ' RaiseExceptionIfNecessary checks these before any result is read.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Object
            Get
                ' If the call failed, this throws a TargetInvocationException that wraps the
                ' error; if the call was cancelled, it throws InvalidOperationException. Handlers
                ' that want to avoid these exceptions test Error and Cancelled before reading
                ' Result.
                Me.RaiseExceptionIfNecessary
                ' Casting to Object changes nothing, so the value keeps whatever runtime type the
                ' serializer produced for the untyped response.
                Return CType(Me.results(0),Object)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class RequestCPLFormsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CPLForms()
            Get
                ' This check must come before the array index, because a failed call may not carry
                ' a usable results array.
                Me.RaiseExceptionIfNecessary
                ' CType to an array type throws InvalidCastException if element 0 holds some other
                ' type; a Nothing element simply yields Nothing.
                Return CType(Me.results(0),CPLForms())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class RequestJacketFormsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As JacketForms()
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the same array object the serializer built. Changes a handler makes to
                ' its elements are visible to any other code holding the same reference.
                Return CType(Me.results(0),JacketForms())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class RequestJacketCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As EWOrderResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' The same EWOrderResponse type is the result here and in
                ' AddEndorsementtoJacketCompletedEventArgs, so one handler routine can read the
                ' response of either operation.
                Return CType(Me.results(0),EWOrderResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class AddEndorsementtoJacketCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As EWOrderResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Throws InvalidCastException if element 0 is not an EWOrderResponse; a nil
                ' response yields Nothing.
                Return CType(Me.results(0),EWOrderResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class RequestCPLCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CPLResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' CType resolves CPLResponse in this namespace, and the value must be that type
                ' for the cast to succeed.
                Return CType(Me.results(0),CPLResponse)
            End Get
        End Property
    End Class
End Namespace

Namespace com.pelvora.www
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="pelvora_web_serviceSoap", [Namespace]:="http://www.pelvora.com/webservices/pelvora-web-service/")>  _
    Partial Public Class pelvora_web_service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' There is one completion callback per operation. Each is created on the first Async call
        ''' for that operation and reused on later calls.
        ''' </summary>
        Private testServicesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RequestCPLFormsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RequestCPLOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True means a caller chose UseDefaultCredentials; False means it was switched on
        ''' automatically for a local URL. The Url setter only undoes the automatic case.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' Takes the endpoint from application settings. The assignment goes through the
            ' shadowing Url property, so its credential check runs against the previous base URL.
            Me.Url = My.MySettings.Default.ccWebServices_com_pelvora_www_pelvora_web_service
            ' Local means a host named localhost on port 1024 or higher; see
            ' IsLocalFileSystemWebService.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Setting the property through the shadowing setter also sets the explicit flag to
                ' True.
                Me.UseDefaultCredentials = true
                ' The flag must be reset after the previous line, which set it to True; otherwise
                ' a later switch to a remote URL would keep sending default credentials.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote starting URL the flag is pinned True, so a later Url change never
                ' resets credentials on its own.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Uses Shadows rather than Overrides, so code that sets Url through a base-class reference
        ''' skips the credential check below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Trace: the base URL is localhost on port 8080, the flag is False, and the new
                ' value points at another host. All three conditions hold, so default credentials
                ' are turned off. If the new value is also a local URL, or a caller set
                ' credentials explicitly, they are left unchanged.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so that the explicit flag stays False.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base URL is always replaced, whether or not the credentials were reset.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Also shadowed, so callers must use this class's type for the explicit flag to be
        ''' recorded.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment through this property, even one that repeats the current value,
                ' marks the choice as explicit and stops later Url changes from overriding it.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event testServicesCompleted As testServicesCompletedEventHandler
        
        '''<remarks/>
        Public Event RequestCPLFormsCompleted As RequestCPLFormsCompletedEventHandler
        
        '''<remarks/>
        Public Event RequestCPLCompleted As RequestCPLCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.pelvora.com/webservices/pelvora-web-service/testServices", RequestNamespace:="http://www.pelvora.com/webservices/pelvora-web-service/", ResponseNamespace:="http://www.pelvora.com/webservices/pelvora-web-service/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function testServices(ByVal yourname As String) As Object
            ' Invoke serializes the parameters in order inside a wrapped request element named
            ' after the operation, then blocks until the response arrives; a SOAP fault surfaces
            ' as a SoapException.
            Dim results() As Object = Me.Invoke("testServices", New Object() {yourname})
            ' Element 0 is the return value. It is declared as Object, so callers must inspect its
            ' runtime type.
            Return CType(results(0),Object)
        End Function
        
        '''<remarks/>
        Public Overloads Sub testServicesAsync(ByVal yourname As String)
            ' Passes Nothing as the user state, so handlers cannot tell apart overlapping calls
            ' made through this overload.
            Me.testServicesAsync(yourname, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub testServicesAsync(ByVal yourname As String, ByVal userState As Object)
            ' The callback is created lazily and then kept, so later calls do not allocate a new
            ' delegate.
            If (Me.testServicesOperationCompleted Is Nothing) Then
                Me.testServicesOperationCompleted = AddressOf Me.OntestServicesOperationCompleted
            End If
            ' InvokeAsync returns at once; when the call finishes, the callback receives an
            ' InvokeCompletedEventArgs.
            Me.InvokeAsync("testServices", New Object() {yourname}, Me.testServicesOperationCompleted, userState)
        End Sub
        
        Private Sub OntestServicesOperationCompleted(ByVal arg As Object)
            ' testServicesCompletedEvent is the hidden backing field Visual Basic creates for the
            ' event. It is Nothing when no handler is attached, and then the result is dropped
            ' without being read.
            If (Not (Me.testServicesCompletedEvent) Is Nothing) Then
                ' InvokeAsync supplies an InvokeCompletedEventArgs as the callback argument, so
                ' this cast matches what it passes.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged, so the event
                ' args reproduce exactly how the call ended.
                RaiseEvent testServicesCompleted(Me, New testServicesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.pelvora.com/webservices/pelvora-web-service/RequestCPLForms", RequestNamespace:="http://www.pelvora.com/webservices/pelvora-web-service/", ResponseNamespace:="http://www.pelvora.com/webservices/pelvora-web-service/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RequestCPLForms(ByVal propertyState As String) As CPLForms()
            ' The state value is the only request parameter; the response is deserialized into an
            ' array of CPLForms.
            Dim results() As Object = Me.Invoke("RequestCPLForms", New Object() {propertyState})
            ' Yields Nothing if the response carries no array, so callers should check before
            ' looping.
            Return CType(results(0),CPLForms())
        End Function
        
        '''<remarks/>
        Public Overloads Sub RequestCPLFormsAsync(ByVal propertyState As String)
            ' Starts the call with Nothing as the user state.
            Me.RequestCPLFormsAsync(propertyState, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RequestCPLFormsAsync(ByVal propertyState As String, ByVal userState As Object)
            If (Me.RequestCPLFormsOperationCompleted Is Nothing) Then
                Me.RequestCPLFormsOperationCompleted = AddressOf Me.OnRequestCPLFormsOperationCompleted
            End If
            ' The same callback handles every pending call of this operation; the user state is
            ' what tells them apart in the completed event.
            Me.InvokeAsync("RequestCPLForms", New Object() {propertyState}, Me.RequestCPLFormsOperationCompleted, userState)
        End Sub
        
        Private Sub OnRequestCPLFormsOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the completed call is ignored, including any error it
            ' carried.
            If (Not (Me.RequestCPLFormsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The form array is not unpacked here; it is read through Result, which throws
                ' first if the call failed or was cancelled.
                RaiseEvent RequestCPLFormsCompleted(Me, New RequestCPLFormsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.pelvora.com/webservices/pelvora-web-service/RequestCPL", RequestNamespace:="http://www.pelvora.com/webservices/pelvora-web-service/", ResponseNamespace:="http://www.pelvora.com/webservices/pelvora-web-service/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RequestCPL(ByVal agentlogin As AgentLogin, ByVal cplinfo As CPLInfo, ByVal propertyinfo As propertyAddress, ByVal lenderinfo As LenderInfo) As CPLResponse
            ' Invoke matches array values to this method's parameters by position, so the array
            ' order must follow the parameter list: agentlogin, cplinfo, propertyinfo, lenderinfo.
            Dim results() As Object = Me.Invoke("RequestCPL", New Object() {agentlogin, cplinfo, propertyinfo, lenderinfo})
            ' Returns the deserialized CPLResponse; a SOAP fault throws from Invoke before this
            ' line is reached.
            Return CType(results(0),CPLResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RequestCPLAsync(ByVal agentlogin As AgentLogin, ByVal cplinfo As CPLInfo, ByVal propertyinfo As propertyAddress, ByVal lenderinfo As LenderInfo)
            ' Passes Nothing as the user state to the five-argument overload.
            Me.RequestCPLAsync(agentlogin, cplinfo, propertyinfo, lenderinfo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RequestCPLAsync(ByVal agentlogin As AgentLogin, ByVal cplinfo As CPLInfo, ByVal propertyinfo As propertyAddress, ByVal lenderinfo As LenderInfo, ByVal userState As Object)
            If (Me.RequestCPLOperationCompleted Is Nothing) Then
                Me.RequestCPLOperationCompleted = AddressOf Me.OnRequestCPLOperationCompleted
            End If
            ' The argument order must match the synchronous RequestCPL method, because both call
            ' the same SOAP operation.
            Me.InvokeAsync("RequestCPL", New Object() {agentlogin, cplinfo, propertyinfo, lenderinfo}, Me.RequestCPLOperationCompleted, userState)
        End Sub
        
        Private Sub OnRequestCPLOperationCompleted(ByVal arg As Object)
            If (Not (Me.RequestCPLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The CPLResponse is read lazily through the event args' Result property, not
                ' here.
                RaiseEvent RequestCPLCompleted(Me, New RequestCPLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Forwards to the base class, which cancels the pending call started with this same
            ' user-state object.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A URL that is Nothing or empty counts as not local, and no Uri is parsed.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws UriFormatException for a relative or malformed URL, and
            ' the exception propagates out of the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.pelvora.com/webservices/pelvora-web-service/")>  _
    Partial Public Class CPLResponse
        
        ''' <summary>
        ''' Sent as base64 text, which carries every 3 bytes as 4 characters; the serializer decodes
        ''' it back into this byte array.
        ''' </summary>
        Private cplfileField() As Byte
        
        ''' <summary>
        ''' A plain Boolean defaults to False, so a response that leaves out this element reads as
        ''' not complete.
        ''' </summary>
        Private cplcompleteField As Boolean
        
        Private cplresponsetextField As String
        
        ''' <summary>
        ''' Text fields such as the response text and FTP response are left as Nothing when the
        ''' service omits them.
        ''' </summary>
        Private cplftpresponseField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Property cplfile() As Byte()
            Get
                ' Returns the array itself rather than a copy, so changes made by callers affect
                ' this object's data.
                Return Me.cplfileField
            End Get
            Set
                Me.cplfileField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property cplcomplete() As Boolean
            Get
                Return Me.cplcompleteField
            End Get
            Set
                Me.cplcompleteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property cplresponsetext() As String
            Get
                Return Me.cplresponsetextField
            End Get
            Set
                Me.cplresponsetextField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property cplftpresponse() As String
            Get
                Return Me.cplftpresponseField
            End Get
            Set
                Me.cplftpresponseField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.pelvora.com/webservices/pelvora-web-service/")>  _
    Partial Public Class propertyAddress
        
        ''' <summary>
        ''' A four-part address sent as the propertyinfo argument of RequestCPL. Each String member
        ''' is left out of the request when Nothing.
        ''' </summary>
        Private line1Field As String
        
        Private cityField As String
        
        Private stateField As String
        
        Private zipField As String
        
        '''<remarks/>
        Public Property line1() As String
            Get
                ' The class does not validate or normalize any address part; the values are
                ' serialized exactly as assigned.
                Return Me.line1Field
            End Get
            Set
                Me.line1Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property city() As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property state() As String
            Get
                Return Me.stateField
            End Get
            Set
                ' The state here is free text with no format check.
                Me.stateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property zip() As String
            Get
                Return Me.zipField
            End Get
            Set
                ' The ZIP is a String, so leading zeros and extended formats are kept as given.
                Me.zipField = value
            End Set
        End Property
    End Class
    
End Namespace
