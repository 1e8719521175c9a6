' Data-contract types for jacket options: JacketAgentJacketOptions extends Response with lists of
' endorsements, form fields, other fees and checks. Three of the item classes convert themselves
' into other types by copying property by property: JacketOptionEndorsement into
' completeEndorsement, and Formfield and EndorsementFields into Field. Two read-only properties,
' Display on checks and requriedstr on form fields, compute text from other members. Because they
' lack DataMember, they are not serialized.
Imports System.Runtime.Serialization


Namespace Jackets
<DataContract()> Public Class JacketAgentJacketOptions
    Inherits Response
    <DataMember()> Public Property endorsements As List(Of JacketOptionEndorsement)
    <DataMember()> Public Property formFields As List(Of Formfield)
    <DataMember()> Public Property otherFees As List(Of Otherfee)
    <DataMember()> Public Property checks As List(Of tblChecksForAFile)
End Class
''' <summary>
''' Check values, including CheckAmount and CreatedDateTime, are held as strings and are passed
''' through without parsing.
''' </summary>
<DataContract()> Public Class tblChecksForAFile
    <DataMember()> Public Property CheckWrittenTo As String
    <DataMember()> Public Property CheckNo As String
    <DataMember()> Public Property CreatedDateTime As String
    <DataMember()> Public Property CheckAmount As String
    Public ReadOnly Property Display As String
        Get
            ' Joins the fields in a fixed order. With CheckNo "101", CheckAmount "25.00",
            ' CreatedDateTime "d" and CheckWrittenTo "w", the result is
            ' "Number:101,Amount:25.00:Date:d,WrittenTo:w", with a colon before Date.
            Return $"Number:{CheckNo},Amount:{CheckAmount}:Date:{CreatedDateTime},WrittenTo:{CheckWrittenTo}"
        End Get
    End Property
End Class

<DataContract()> Public Class JacketOptionEndorsement
    <DataMember()> Public Property additionalLiability As Boolean
    <DataMember()> Public Property description As String
    <DataMember()> Public Property endorsementCode As String
    <DataMember()> Public Property flatFee As Decimal
    <DataMember()> Public Property flatFeeApplicable As Boolean
    <DataMember()> Public Property rceCode As String
    <DataMember()> Public Property state As String
    <DataMember()> Public Property underwriterCode As String
    <DataMember()> Public Property value As Decimal
    <DataMember()> Public Property netFee As Decimal
    <DataMember()> Public Property AddtlLiability As List(Of Field)

    ''' <summary>
    ''' Builds a completeEndorsement from every serialized member of this endorsement. It passes the
    ''' AddtlLiability list itself instead of building a new list item by item.
    ''' </summary>
    Public Function setAsCompleteEndorsement() As completeEndorsement
        Dim ce As New completeEndorsement With {
            .value = Me.value,
            .underwriterCode = Me.underwriterCode,
            .state = Me.state,
            .rceCode = Me.rceCode,
            .netFee = Me.netFee,
            .flatFeeApplicable = Me.flatFeeApplicable,
            .flatFee = Me.flatFee,
            .endorsementCode = Me.endorsementCode,
            .description = Me.description,
            .AddtlLiability = Me.AddtlLiability,
            .additionalLiability = Me.additionalLiability
        }
        Return ce
    End Function
End Class
<DataContract()> Public Class Formfield
    <DataMember()> Public Property allowEditAfterReported As Boolean
    <DataMember()> Public Property dataType As String
    <DataMember()> Public Property displayFormat As String
    <DataMember()> Public Property fieldValue As String
    <DataMember()> Public Property key As String
    <DataMember()> Public Property name As String
    <DataMember()> Public Property promptUser As Boolean
    <DataMember()> Public Property required As Boolean
    ''' <summary>
    ''' Returns markup with a red asterisk when required is True and an empty string otherwise. It
    ''' is recomputed from required on every read.
    ''' </summary>
    Public ReadOnly Property requriedstr As String
        Get
            If required Then
                Return "<html><size=14><color=Red>*</html>"
            Else
                Return ""
            End If
        End Get
    End Property
    <DataMember()> Public Property sequence As Integer
    ''' <summary>
    ''' Copies all nine serialized properties of this form field onto a new Field, with fieldValue
    ''' landing in the Field's value property.
    ''' </summary>
    Public Function ToField() As Field
        Dim f As New Field With {
            .allowEditAfterReported = Me.allowEditAfterReported,
            .dataType = Me.dataType,
            .displayFormat = Me.displayFormat,
            .key = Me.key,
            .name = Me.name,
            .promptUser = Me.promptUser,
            .required = Me.required,
            .sequence = Me.sequence,
            .value = Me.fieldValue
        }
        Return f
    End Function
End Class
''' <summary>
''' Here value is a String, unlike the Decimal value on JacketOptionEndorsement, so it needs
''' converting before any arithmetic.
''' </summary>
<DataContract()> Public Class Otherfee
    <DataMember()> Public Property description As String
    <DataMember()> Public Property flatFee As Decimal
    <DataMember()> Public Property formCode As String
    <DataMember()> Public Property otherFeeCode As String
    <DataMember()> Public Property productNumber As String
    <DataMember()> Public Property state As String
    <DataMember()> Public Property value As String
End Class
    ''' <summary>
    ''' Holds the same members as Formfield except allowEditAfterReported and fieldValue.
    ''' </summary>
    <DataContract()> Public Class EndorsementFields
    <DataMember()> Public Property dataType As String
    <DataMember()> Public Property displayFormat As String
    <DataMember()> Public Property key As String
    <DataMember()> Public Property name As String
    <DataMember()> Public Property promptUser As Boolean
    <DataMember()> Public Property required As Boolean
    <DataMember()> Public Property sequence As Integer
    ''' <summary>
    ''' Unlike Formfield.ToField, this always sets allowEditAfterReported to False and does not
    ''' assign the Field's value, since this class has none. The parentEndorsement argument is
    ''' stored as parentEndo.
    ''' </summary>
    Public Function setAsField(parentEndorsement As String) As Field
        Return New Field With {.allowEditAfterReported = False,
                               .dataType = Me.dataType,
                               .displayFormat = Me.displayFormat,
                               .key = Me.key,
                               .name = Me.name,
                               .promptUser = Me.promptUser,
                               .required = Me.required,
                               .sequence = Me.sequence,
                               .parentEndo = parentEndorsement}
    End Function
End Class
End Namespace
