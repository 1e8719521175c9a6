' Exposes the pelvora CPL web service to COM callers. Each method creates a new service proxy and
' passes its arguments straight through. The Testing variants do the same against the staging
' namespace's proxy and types. No state is shared between calls.
Imports valdaRex.com.pelvora.www


''' <summary>
''' The three GUID constants fix the COM identity of the class, its interface and its events
''' interface, so changing any of them breaks existing COM registrations.
''' </summary>
<ComClass(PelvoRaConnect.ClassId, PelvoRaConnect.InterfaceId, PelvoRaConnect.EventsId)> _
Public Class PelvoRaConnect

    Public Const ClassId As String = "71b6e13f-8a31-4c73-ae0d-bffb0043c4c1"

    Public Const InterfaceId As String = "fb00df1d-a57c-47cc-8bf6-ebed6f008999"

    Public Const EventsId As String = "e4752e94-cedf-4fd7-b77c-bf5bba8f3761"

    Public Function RequestCpl(ByVal agentLogin As AgentLogin, ByVal cplInfo As CPLInfo, ByVal propertyInfo As propertyAddress, ByVal lenderInfo As LenderInfo) As CPLResponse
        ' Turns off any active error handler, so a failure in the web call reaches the COM caller
        ' as an exception.
        On Error GoTo 0

        Dim pelvoraService As New pelvora_web_service

        Return pelvoraService.RequestCPL(agentLogin, cplInfo, propertyInfo, lenderInfo)
    End Function


    Public Function RequestCplTesting(ByVal agentLogin As com.pelvora.staging.AgentLogin, ByVal cplInfo As com.pelvora.staging.CPLInfo, ByVal propertyInfo As com.pelvora.staging.propertyAddress, ByVal lenderInfo As com.pelvora.staging.LenderInfo) As com.pelvora.staging.CPLResponse
        On Error GoTo 0

        Dim pelvoraService As New com.pelvora.staging.pelvora_web_service

        Return pelvoraService.RequestCPL(agentLogin, cplInfo, propertyInfo, lenderInfo)

    End Function

    Public Function RequestCplForms(ByVal stateAbbr As String) As CPLForms()
        On Error GoTo 0

        Dim pelvoraService As New pelvora_web_service

        Return pelvoraService.RequestCPLForms(stateAbbr)

    End Function


    Public Function RequestCplFormsTesting(ByVal stateAbbr As String) As com.pelvora.staging.CPLForms()
        On Error GoTo 0

        Dim pelvoraService As New com.pelvora.staging.pelvora_web_service

        Return pelvoraService.RequestCPLForms(stateAbbr)

    End Function


End Class
