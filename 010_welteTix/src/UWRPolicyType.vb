''' <summary>
''' Holds one policy's type, description, amount, insured party and exception text, plus three flags
''' that select its estate interest. EstateInterest is computed from those flags on every read and
''' stored in the private backing property.
''' </summary>
Public Class UWRPolicyType
    Public Property PolicyType As String
    Public Property PolicyDescription As String
    Public Property PolicyAmount As Decimal?
    Public Property Insured As String
    Public Property EstateInterestDescription As String
    Public Property ExceptionDeleted As String

    Public Property IsFeeEstateInterest As Boolean
    Public Property IsLeaseEstateInterest As Boolean
    Public Property IsOtherEstateInterest As Boolean

    Public Property FilePolicyId As Integer
    Public Property endorsements As List(Of AgentNetTypeData)
    Private Property _EstateInterest As String
    ''' <summary>
    ''' Example: with Fee and Lease set, the text "Fee, Lease, " is trimmed to "Fee, Lease," and the
    ''' trailing comma is cut, giving "Fee, Lease". With no flag set the result is empty. A value
    ''' given to the setter is overwritten at the next read.
    ''' </summary>
    Public Property EstateInterest As String
        Get
            Dim interestText As String = String.Empty
            If IsFeeEstateInterest Then
                interestText = "Fee, "
            End If
            If IsLeaseEstateInterest Then
                interestText &= "Lease, "
            End If

            If IsOtherEstateInterest Then
                interestText &= "Other "
            End If

            interestText = interestText.TrimEnd()
            If interestText.EndsWith(",") Then
                interestText = interestText.Substring(0, interestText.Length - 1)
            End If
            _EstateInterest = interestText
            Return _EstateInterest
        End Get
        Set(value As String)
            _EstateInterest = value
        End Set
    End Property

End Class
