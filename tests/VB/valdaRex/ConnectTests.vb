' SoapListener runs a local SOAP endpoint on a background thread. It records each request as path,
' SOAPAction and body, and answers with whatever soap:Body its Reply function builds. ConnectTests
' shares one listener across its tests through an xunit class fixture. Each test must set Reply
' before calling a proxy, then reads LastRequest to check where the call went and what it carried.
' Every proxy has a ...Testing twin, checked by the path prefix its request arrives on.
Imports System.Net
Imports System.Threading
Imports valdaRex

''' <summary>
''' A test-local SOAP endpoint on 127.0.0.1:18018, where valdaRex's settings point its services. It
''' records each request as "path action body" and answers with the soap:Body that Reply gives.
''' </summary>
Public Class SoapListener
    Implements IDisposable

    Private ReadOnly listener As New HttpListener()
    ''' <summary>
    ''' Written by the serving thread and read by the test thread, so both sides lock it.
    ''' </summary>
    Public ReadOnly Requests As New List(Of String)
    ''' <summary>
    ''' Gets the recorded request string and returns the inner body XML; it must be set before any
    ''' request arrives.
    ''' </summary>
    Public Property Reply As Func(Of String, String)

    Public Sub New()
        ' The proxies' configured service URLs must point at this prefix for the tests to reach
        ' it.
        listener.Prefixes.Add("http://127.0.0.1:18018/")
        listener.Start()
        ' A background thread does not keep the test process alive after the run.
        Dim serve As New Thread(AddressOf Me.Serve) With {.IsBackground = True}
        serve.Start()
    End Sub

    Private Sub Serve()
        Do
            Dim ctx As HttpListenerContext
            Try
                ' Once Dispose closes the listener, GetContext throws and the loop ends.
                ctx = listener.GetContext()
            Catch
                Return
            End Try
            ' The SOAPAction header keeps its surrounding quotes, which is why the tests look for
            ' a quoted action.
            Dim request = ctx.Request.Url.AbsolutePath & " " & ctx.Request.Headers("SOAPAction") & " " &
                          New StreamReader(ctx.Request.InputStream).ReadToEnd()
            SyncLock Requests
                Requests.Add(request)
            End SyncLock
            Dim body = Reply(request)
            ' A fault body is sent with status 500, the status on which the tests expect the proxy
            ' to raise an error.
            If body.Contains("<soap:Fault>") Then ctx.Response.StatusCode = 500
            ' Reply gives only the soap:Body contents; the envelope is added here.
            Dim bytes = Text.Encoding.UTF8.GetBytes("<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body>" & body & "</soap:Body></soap:Envelope>")
            ctx.Response.ContentType = "text/xml; charset=utf-8"
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
            ctx.Response.Close()
        Loop
    End Sub

    Public Function LastRequest() As String
        SyncLock Requests
            ' The most recent request; with none recorded, the index is -1 and the call throws.
            Return Requests(Requests.Count - 1)
        End SyncLock
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        listener.Close()
    End Sub
End Class

''' <summary>
''' valdaRex's jobs through its SOAP proxies, each with its ...Testing form (the staging or demo host),
''' and what they hand back to their caller.
''' </summary>
Public Class ConnectTests
    Implements IClassFixture(Of SoapListener)

    ''' <summary>
    ''' The namespace the SytatoConnect services use in their replies.
    ''' </summary>
    Private Const Tempuri As String = "http://tempuri.org/"
    Private ReadOnly soap As SoapListener

    Public Sub New(listener As SoapListener)
        soap = listener
    End Sub

    ''' <summary>The pelvora service's namespace for the host that the request went to.</summary>
    Private Shared Function PelvoraNs(request As String) As String
        ' A request whose path starts with /pelvora-staging/ gets the staging namespace, and any
        ' other request the production one, so the reply matches the host the proxy called.
        Return If(request.StartsWith("/pelvora-staging/"), "http://staging.pelvora.com", "http://www.pelvora.com") & "/webservices/pelvora-web-service/"
    End Function

    ''' <summary>
    ''' For operation X with result r, builds "&lt;XResponse
    ''' xmlns=...&gt;&lt;XResult&gt;r&lt;/XResult&gt;&lt;/XResponse&gt;".
    ''' </summary>
    Private Shared Function Response(operation As String, ns As String, result As String) As String
        Return "<" & operation & "Response xmlns=""" & ns & """><" & operation & "Result>" & result & "</" & operation & "Result></" & operation & "Response>"
    End Function

    <Fact>
    Public Sub RequestCplSendsLoginFileAndLenderAndReturnsTheLetter()
        ' The letter arrives as base64 in cplfile and must come back to the caller as bytes.
        soap.Reply = Function(r) Response("RequestCPL", PelvoraNs(r), "<cplfile>JVBERg==</cplfile><cplcomplete>true</cplcomplete><cplresponsetext>Issued</cplresponsetext>")
        Dim connect As New PelvoRaConnect()

        Dim cpl = connect.RequestCpl(New com.pelvora.www.AgentLogin With {.username = "agent"}, New com.pelvora.www.CPLInfo With {.agentfilenumber = "F-100"},
                                     New com.pelvora.www.propertyAddress With {.line1 = "1 Main St"}, New com.pelvora.www.LenderInfo With {.name = "First Bank"})
        Assert.True(cpl.cplcomplete)
        Assert.Equal("Issued", cpl.cplresponsetext)
        Assert.Equal("%PDF", Text.Encoding.ASCII.GetString(cpl.cplfile))
        Dim sent = soap.LastRequest()
        Assert.StartsWith("/pelvora/webservices/pelvora-web-service.asmx ""http://www.pelvora.com/webservices/pelvora-web-service/RequestCPL""", sent)
        Assert.Contains("<username>agent</username>", sent)
        Assert.Contains("<agentfilenumber>F-100</agentfilenumber>", sent)
        Assert.Contains("<line1>1 Main St</line1>", sent)
        ' The lender's name must be sent nested inside a lenderinfo element.
        Assert.Contains("<lenderinfo><name>First Bank</name></lenderinfo>", sent)

        ' The staging proxy takes its own staging types and must send to the staging path.
        Dim staged = connect.RequestCplTesting(New com.pelvora.staging.AgentLogin, New com.pelvora.staging.CPLInfo,
                                              New com.pelvora.staging.propertyAddress, New com.pelvora.staging.LenderInfo With {.name = "First Bank"})
        Assert.Equal("Issued", staged.cplresponsetext)
        Assert.StartsWith("/pelvora-staging/", soap.LastRequest())
    End Sub

    <Fact>
    Public Sub RequestCplFormsReturnsTheStatesForms()
        soap.Reply = Function(r) Response("RequestCPLForms", PelvoraNs(r), "<CPLForms><formname>Closing Protection Letter</formname></CPLForms><CPLForms><formname>Lender Only</formname></CPLForms>")
        Dim connect As New PelvoRaConnect()

        ' Each CPLForms element in the reply becomes one entry, in reply order.
        Assert.Equal({"Closing Protection Letter", "Lender Only"}, connect.RequestCplForms("NJ").Select(Function(f) f.formname))
        Assert.Contains("<propertyState>NJ</propertyState>", soap.LastRequest())
        Assert.Equal(2, connect.RequestCplFormsTesting("NJ").Length)
        Assert.StartsWith("/pelvora-staging/", soap.LastRequest())
    End Sub

    <Fact>
    Public Sub AddNewOrderSendsTheOrderXmlAndReturnsTheReply()
        ' The result is escaped XML text; the proxy must hand back the unescaped string.
        soap.Reply = Function(r) Response("AddNewOrder", Tempuri, "&lt;Order Id=""77""/&gt;")
        Dim connect As New SytatoConnect()

        Assert.Equal("<Order Id=""77""/>", connect.AddNewOrder("user", "pw", "<Order><FileNumber>F-100</FileNumber></Order>"))
        Dim sent = soap.LastRequest()
        Assert.StartsWith("/syrodor/webservices.asmx ""http://tempuri.org/AddNewOrder""", sent)
        ' The order XML is sent as escaped text inside orderXml, after the user name and password.
        Assert.Contains("<userName>user</userName><password>pw</password><orderXml>&lt;Order&gt;&lt;FileNumber&gt;F-100", sent)
        Assert.Equal("<Order Id=""77""/>", connect.AddNewOrderTesting("user", "pw", "<Order/>"))
        Assert.StartsWith("/brivatix-demo/", soap.LastRequest())
    End Sub

    <Fact>
    Public Sub GetOrderByFileNumberReturnsTheOrder()
        soap.Reply = Function(r) Response("GetOrderByFileNumber", Tempuri, "&lt;Order FileNumber=""F-100""/&gt;")
        Dim connect As New SytatoConnect()

        Assert.Equal("<Order FileNumber=""F-100""/>", connect.GetOrderByFileNumber("user", "pw", "F-100"))
        Assert.Contains("<fileNumber>F-100</fileNumber>", soap.LastRequest())
        Assert.Equal("<Order FileNumber=""F-100""/>", connect.GetOrderByFileNumberTesting("user", "pw", "F-100"))
        Assert.StartsWith("/brivatix-demo/", soap.LastRequest())
    End Sub

    <Fact>
    Public Sub GetCountyProductsFlattensGroupsToGroupNameIdStrings()
        soap.Reply = Function(r) Response("GetCountyProducts", Tempuri,
            "<Data><OptionGroup><Name>Title</Name><Items><OptionItem><Id>11</Id><Name>Owner Search</Name></OptionItem>" &
            "<OptionItem><Id>12</Id><Name>Two Owner</Name></OptionItem></Items></OptionGroup>" &
            "<OptionGroup><Name>Empty</Name><Items /></OptionGroup>" &
            "<OptionGroup><Name>Tax</Name><Items><OptionItem><Id>30</Id><Name>Tax Cert</Name></OptionItem></Items></OptionGroup></Data>")
        Dim connect As New SytatoConnect()
        ' Each option item becomes group name, item name and Id joined by null characters. The
        ' Title group gives two entries, the Empty group gives none, and Tax gives one, so three
        ' entries in reply order.
        Dim expected = {"Title" & vbNullChar & "Owner Search" & vbNullChar & "11", "Title" & vbNullChar & "Two Owner" & vbNullChar & "12",
                        "Tax" & vbNullChar & "Tax Cert" & vbNullChar & "30"}

        Assert.Equal(expected, connect.GetCountyProducts("user", "pw", "NJ", 25))
        ' The county code is sent as a number in countyFips.
        Assert.Contains("<stateCode>NJ</stateCode><countyFips>25</countyFips>", soap.LastRequest())
        Assert.Equal(expected, connect.GetCountyProductsTesting("user", "pw", "NJ", 25))
        Assert.StartsWith("/brivatix-demo/", soap.LastRequest())
    End Sub

    <Fact>
    Public Sub RefusedLoginAndFaultsRaiseAnError()
        Dim connect As New SytatoConnect()
        ' A reply carrying only a Message about the login, with no Data element.
        soap.Reply = Function(r) Response("GetCountyProducts", Tempuri, "<Message>You supplied an invalid user login</Message>")
        ' No Data: the caller gets an error, not an empty entry.
        Assert.ThrowsAny(Of Exception)(Function() connect.GetCountyProducts("user", "bad", "NJ", 25))

        ' Any soap:Fault body is answered with status 500 by the listener; both proxies must raise
        ' an error on it.
        soap.Reply = Function(r) "<soap:Fault><faultcode>soap:Server</faultcode><faultstring>Order rejected</faultstring></soap:Fault>"
        Assert.ThrowsAny(Of Exception)(Function() connect.AddNewOrder("user", "pw", "<Order/>"))
        Assert.ThrowsAny(Of Exception)(Function() New PelvoRaConnect().RequestCplForms("NJ"))
    End Sub

End Class
