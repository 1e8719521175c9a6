' Data classes for an electronic payment exchange: a request carrying a bank token, client, email
' and per-file amounts, and responses returning per-file confirmation results, payable file
' details and saved bank accounts. The response classes inherit Response and expose their lists
' for DataContract serialization, while the two request classes carry no contract attributes.
' Read-only display properties derive their values from stored fields and, lacking DataMember, are
' not serialized.
Imports System.Runtime.Serialization
Public Class EPayFileInEPayRequest
    Public Property FileNumber As String
    Public Property FileAmount As String

End Class
Public Class EPayRequest
    Public Property BankToken As String
    Public Property FileAllocations As List(Of EPayFileInEPayRequest)
    Public Property emailAddress As String
    Public Property ClientID As Integer

End Class
<DataContract>
Public Class EPayResponse
    Inherits Response
    <DataMember>
    Public Property respFileList As List(Of EpayResponseFilesList)
End Class
<DataContract>
Public Class EpayResponseFilesList
    <DataMember>
    Public Property FileNumber As String
    <DataMember>
    Public Property FileAmount As Decimal
    <DataMember>
    Public Property ConfirmationCode As String
    <DataMember>
    Public Property Status As String

End Class
<DataContract>
Public Class FileInfoForEpayResponse
    Inherits Response
    <DataMember>
    Public Property fileInfo As List(Of FileInfoForEpay)
End Class
<DataContract>
Public Class BanksForEPay
    <DataMember>
    Public Property Token As String
    <DataMember>
    Public Property AccountNumber As String
    ''' <summary>
    ''' Drops the first "|"-separated segment of Token and rejoins the rest with "|", so "a|b|c"
    ''' gives "b|c" and a token without "|" gives an empty string.
    ''' </summary>
    Public ReadOnly Property TokenTruc As String
        Get
            Dim strTemp() As String = Token.Split("|"c)
            Dim strtoken As String = String.Empty
            For i As Integer = 1 To strTemp.Length - 1
                If i = 1 Then
                    strtoken = strTemp(i)
                Else
                    strtoken &= "|" & strTemp(i)
                End If
            Next
            Return strtoken
        End Get
    End Property
    <DataMember>
    Public Property BankNickName As String
End Class
<DataContract>
Public Class BanksePayResponse
    Inherits Response
    <DataMember>
    Public Property banks As List(Of BanksForEPay)

End Class
<DataContract>
Public Class FileInfoForEpay
    <DataMember>
    Public Property AgentNumber As String
    <DataMember>
    Public Property FileAmount As Decimal
    ''' <summary>
    ''' The private backing field is the serialized member, so ePayAmount round-trips through it;
    ''' zero means no separate amount was set.
    ''' </summary>
    <DataMember>
    Private _ePayAmount As Decimal = 0
    Public Property ePayAmount As Decimal
        Get
            ' Any value not above zero falls back to FileAmount, e.g. _ePayAmount 0 and FileAmount
            ' 120.50 return 120.50.
            If _ePayAmount > 0 Then
                Return _ePayAmount
            Else
                Return FileAmount
            End If
        End Get
        Set(value As Decimal)
            _ePayAmount = value
        End Set
    End Property
    <DataMember>
    Public Property FileCreatedOn As String
    <DataMember>
    Public Property FileNumber As String
    <DataMember>
    Public Property FileOtherFeeAmount As String
    <DataMember>
    Public Property FilePremiumAmount As Decimal
    <DataMember>
    Public Property FileStatus As String
    <DataMember>
    Public Property PaymentPending As Boolean
    <DataMember>
    Public Property ReportingPeriod As String
    <DataMember>
    Public Property Selected As Boolean
    Public ReadOnly Property RPeriod As String
        Get
            ' Puts "/" after the first four characters, so "202403" becomes "2024/03"; null, empty
            ' or values of four or fewer characters are returned unchanged.
            If String.IsNullOrEmpty(ReportingPeriod) OrElse ReportingPeriod.Length <= 4 Then
                Return ReportingPeriod
            Else
                Return ReportingPeriod.Substring(0, 4) & "/" & ReportingPeriod.Substring(4, ReportingPeriod.Length - 4)
            End If

        End Get
    End Property
End Class
