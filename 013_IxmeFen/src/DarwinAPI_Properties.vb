''' <summary>
''' Plain data holders with auto-implemented properties and no logic: a person carries arrays of
''' Address and Phone records, each of which has its own personId field; two further shapes describe
''' a property; and a response type pairs a report string with a success flag and error text.
''' </summary>
Public Class Personnal
    ''' <summary>
    ''' Integer? lets an absent id stay Nothing instead of defaulting to 0, so 0 and "not set"
    ''' remain distinct.
    ''' </summary>
    Property personId As Integer?
    Property personName As String
    Property firstName As String
    Property lastName As String
    Property companyName As String
    Property personTypeId As Integer?
    Property active As String
    Property personType As String
    Property emailAddress As String
    Property office As String
    ''' <summary>
    ''' Both arrays start as Nothing until assigned, so code looping over them must check for
    ''' Nothing first.
    ''' </summary>
    Property addresses As Address()
    Property phones As Phone()
End Class

Public Class Address
    Property addressId As Integer?
    Property address As String
    Property personId As Integer?
    Property addressTypeId As Integer?
    Property addressType As String
    Property streetNumber As String
    Property streetDirection As String
    Property streetName As String
    Property streetDesignation As String
    ''' <summary>
    ''' Typed Object here but String in PropertyReport, so copying between the two needs a
    ''' conversion.
    ''' </summary>
    Property streetSuffix As Object
    Property suiteAptNumber As String
    Property buildingFloorNumber As String
    Property city As String
    Property state As String
    Property zip As String
    Property country As String
    Property nextAddress As Boolean?
    Property personAddress1 As String
    Property personAddress2 As String
    ''' <summary>
    ''' Dates are kept as text with no parsing, so comparing them compares strings.
    ''' </summary>
    Property createDate As String
    Property createdBy As String
    Property modifyDate As String
    Property modifyBy As String
End Class

Public Class Phone
    Property personPhoneId As Integer?
    Property personId As Integer?
    Property phoneTypeId As Integer?
    Property phoneType As String
    Property phoneTypeCode As String
    Property phoneNumber As String
    Property phoneExtension As String
    Property createDate As String
    Property createdBy As String
    Property modifyDate As String
    Property modifyBy As String
End Class

Public Class PropertyReport
    Property propertyId As Integer?
    Property propertyAddress As String
    Property streetNumber As String
    Property streetName As String
    Property streetDesignation As String
    Property streetSuffix As String
    Property streetDirection As String
    Property buildingFloorNumber As String
    Property suiteAptNumber As String
    Property city As String
    Property state As String
    Property zip As String
    Property feedID As Object
    Property createDate As String
    Property createdBy As String
    Property modifyDate As String
    Property modifyBy As Object
    Property deleteDate As Object
    Property deletedBy As Object


End Class

Public Class PropReport
    ''' <summary>
    ''' propertyId is a String here but Integer? in PropertyReport, so moving values between them
    ''' needs parsing.
    ''' </summary>
    Property propertyId As String
    Property propertyAddress As String
    Property companyName As String

End Class

Public Class DarwinReportResponse
    Property report As String
    ''' <summary>
    ''' Boolean? has three states: True, False, or Nothing when no value was set.
    ''' </summary>
    Property success As Boolean?
    Property errormessage As String
End Class
