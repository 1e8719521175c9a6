' Wraps the syrodor order web service for COM clients, covering order submission, lookup by file
' number and county product listing. Each comes as a production method and a Testing method that
' calls the com.brivatix.demo proxy instead. Every call builds a new proxy and sends the
' credentials again, so nothing is kept between calls. Product results are flattened into a string
' array.
Imports valdaRex.com.syrodor

<ComClass(SytatoConnect.ClassId, SytatoConnect.InterfaceId, SytatoConnect.EventsId)> _
Public Class SytatoConnect

    Public Const ClassId As String = "71b6e13f-8a31-4c73-ae0d-bffb0043c4c0"

    Public Const InterfaceId As String = "fb00df1d-a57c-47cc-8bf6-ebed6f008998"

    Public Const EventsId As String = "e4752e94-cedf-4fd7-b77c-bf5bba8f3760"

    Private SytatoProducts As SytatoProductsType()

    Public Structure SytatoProductsType
        Public sProductGroup As String
        Public sProductName As String
        Public sProductID As String
    End Structure

    Function AddNewOrder(ByVal userName As String, ByVal password As String, ByVal xmlText As String) As String
        ' Turns off error handling, so service faults reach the caller as exceptions.
        On Error GoTo 0

        Dim sytatoService As New WebServices

        Return sytatoService.AddNewOrder(userName, password, xmlText)

    End Function

    Function AddNewOrderTesting(ByVal userName As String, ByVal password As String, ByVal xmlText As String) As String
        On Error GoTo 0

        Dim sytatoService As New com.brivatix.demo.WebServices

        Return sytatoService.AddNewOrder(userName, password, xmlText)

    End Function

    Function GetCountyProducts(ByVal userName As String, ByVal password As String, ByVal stateCode As String, ByVal countyFips As Integer) As String()
        On Error GoTo 0

        Dim sytatoService As New WebServices
        Dim result As OptionGroupResult
        ' Starts as Nothing, so a result with no items returns Nothing rather than an empty array.
        Dim productList() As String = Nothing

        result = sytatoService.GetCountyProducts(userName, password, stateCode, countyFips)

        ' iCount holds the index of the last filled slot, and -1 means none yet.
        Dim iCount As Integer = -1

        For Each iOption As OptionGroup In result.Data
            For Each nOption As OptionItem In iOption.Items
                iCount = iCount + 1
                ' The array grows by one per item and keeps earlier entries, so items from all
                ' groups end up in one list in service order.
                ReDim Preserve productList(iCount)
                ' Each entry joins group name, item name and item id with NUL separators. Group
                ' Title, item Search and id 7 give Title, NUL, Search, NUL, 7, so callers split on
                ' vbNullChar to recover the three fields.
                productList(iCount) = iOption.Name & vbNullChar & nOption.Name & vbNullChar & nOption.Id
            Next

        Next

        Return productList

    End Function

    Function GetCountyProductsTesting(ByVal userName As String, ByVal password As String, ByVal stateCode As String, ByVal countyFips As Integer) As String()
        On Error GoTo 0

        Dim sytatoService As New com.brivatix.demo.WebServices
        Dim result As com.brivatix.demo.OptionGroupResult
        Dim productList() As String = Nothing

        result = sytatoService.GetCountyProducts(userName, password, stateCode, countyFips)

        Dim iCount As Integer = -1

        ' The flattening is the same as in GetCountyProducts, using the demo service's types.
        For Each iOption As com.brivatix.demo.OptionGroup In result.Data
            For Each nOption As com.brivatix.demo.OptionItem In iOption.Items
                iCount = iCount + 1
                ReDim Preserve productList(iCount)
                productList(iCount) = iOption.Name & vbNullChar & nOption.Name & vbNullChar & nOption.Id
            Next

        Next

        Return productList

    End Function

    Function GetOrderByFileNumber(ByVal userName As String, ByVal password As String, ByVal fileNumber As String) As String
        On Error GoTo 0

        Dim sytatoService As New WebServices

        Return sytatoService.GetOrderByFileNumber(userName, password, fileNumber)

    End Function

    Function GetOrderByFileNumberTesting(ByVal userName As String, ByVal password As String, ByVal fileNumber As String) As String
        On Error GoTo 0

        Dim sytatoService As New com.brivatix.demo.WebServices

        Return sytatoService.GetOrderByFileNumber(userName, password, fileNumber)

    End Function


End Class
