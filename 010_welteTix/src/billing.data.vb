''' <summary>
''' Plain data shapes for billing reports with no logic of their own. A per-client monthly report
''' pairs one BillingSummary of counts and price-plan values with a list of BillingDetail rows.
''' BillingDisplayResponse and BillingDataResponse wrap lists of month entries and file rows in the
''' shared Response base. Callers fill and read every value.
''' </summary>
Public Class BillingReportByClientCurrentMonth
    Inherits Response
    ''' <summary>
    ''' No access modifier, but class properties default to Public in Visual Basic. Neither member
    ''' is initialized here, so both stay Nothing until assigned.
    ''' </summary>
    Property billingSummary As BillingSummary
    Public Property billingDetail As List(Of BillingDetail)
End Class
Public Class BillingSummary
    Public Property Application As String
    Public Property Serial_Number As String
    Public Property Company_Name As String
    Public Property Cloud_Client As String
    ''' <summary>
    ''' All counts are Integer, so no fractional quantity can be stored.
    ''' </summary>
    Public Property Number_of_Users As Integer
    Public Property File_Minimum_Per_License As Integer
    Public Property How_They_are_Billed As String
    Public Property Insured_Files As Integer
    Public Property Uninsured_Files_OTHER As Integer
    Public Property Uninsured_Files_EMD As Integer
    Public Property Second_Mortgage_Files As Integer
    Public Property Ins_Partial_PrevUninsured_OTHER_Files As Integer
    Public Property Ins_Partial_PrevUninsured_EMD_Files As Integer
    Public Property Ins_Partial_Prev2ndMortgage_Files As Integer
    ''' <summary>
    ''' Cancellation_Rate is an Integer too, so any rate is held only as a whole number.
    ''' </summary>
    Public Property Cancellation_Rate As Integer
    Public Property Total_Cancelled_Files As Integer
    Public Property Credited_Cancelled_Files As Integer
    ''' <summary>
    ''' The package itself is a String, while the per-category plan values below are Integers.
    ''' </summary>
    Public Property Price_Plan_Package As String
    Public Property Price_Plan_Package_Insured As Integer
    Public Property Price_Plan_Package_Uninsured_OTHER As Integer
    Public Property Price_Plan_Package_Uninsured_EMD As Integer
    Public Property Price_Plan_Package_2nd_Mortgage As Integer
    Public Property Price_Plan_Package_Ins_Partial_PrevUninsured_OTHER As Integer
    Public Property Price_Plan_Package_Ins_Partial_PrevUninsured_EMD As Integer
    Public Property Price_Plan_Package_Ins_Partial_Prev2ndMortgage As Integer
    ''' <summary>
    ''' Kept as a String rather than a Boolean.
    ''' </summary>
    Public Property billable As String
End Class

''' <summary>
''' Same fields as BillingData except checkNo.
''' </summary>
Public Class BillingDetail
    Property titleID As String
    Public Property createDate As DateTime
    Public Property clientName As String
    Public Property fileType As String
    Public Property billableDate As DateTime
    Public Property fileStatus As String
    Public Property propertyStreetName As String
    Public Property billOnType As String
End Class

Public Class BillingDisplay
    Property displayMonth As String
    ''' <summary>
    ''' Nothing links displayMonth to billingMonth, so callers must set both.
    ''' </summary>
    Property billingMonth As Date
End Class
Public Class BillingDisplayResponse
    Inherits Response
    ''' <summary>
    ''' A public field rather than a property, and Nothing until assigned.
    ''' </summary>
    Public data As List(Of BillingDisplay)
End Class
Public Class BillingData
    Public Property titleID As String
    Public Property createDate As DateTime
    Public Property clientName As String
    Public Property fileType As String
    Public Property billableDate As DateTime
    Public Property fileStatus As String
    Public Property propertyStreetName As String
    Public Property billOnType As String
    ''' <summary>
    ''' The only member BillingData has beyond BillingDetail's fields.
    ''' </summary>
    Public Property checkNo As String
End Class
Public Class BillingDataResponse
    Inherits Response
    Public data As List(Of BillingData)
End Class
