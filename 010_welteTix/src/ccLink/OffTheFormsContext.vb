Imports System.ServiceModel.Channels
Imports System.ServiceModel.Description
Imports System.ServiceModel.Dispatcher
Imports System.Threading

Namespace ccLink

    ''' <summary>
    ''' The back end's clients add this to their endpoint: a call is sent with no synchronization
    ''' context on the calling thread, and the thread's context is put back with the reply. Under Mono,
    ''' when the connection is ready at once, the WCF client asks for the answer on the calling thread,
    ''' and Mono's HttpWebRequest hands the answer on through the context it finds there. On a form's
    ''' thread that is the form's, whose thread is blocked in the call, so the call waited out its
    ''' whole timeout (60 s). A call that throws leaves no context; Mono's next control made on the
    ''' thread puts the form's back.
    ''' </summary>
    Public Class OffTheFormsContext
        Implements IEndpointBehavior, IClientMessageInspector

        Public Function BeforeSendRequest(ByRef request As Message, channel As System.ServiceModel.IClientChannel) As Object Implements IClientMessageInspector.BeforeSendRequest
            Dim context = SynchronizationContext.Current
            SynchronizationContext.SetSynchronizationContext(Nothing)
            Return context
        End Function

        Public Sub AfterReceiveReply(ByRef reply As Message, correlationState As Object) Implements IClientMessageInspector.AfterReceiveReply
            SynchronizationContext.SetSynchronizationContext(CType(correlationState, SynchronizationContext))
        End Sub

        Public Sub ApplyClientBehavior(endpoint As ServiceEndpoint, clientRuntime As ClientRuntime) Implements IEndpointBehavior.ApplyClientBehavior
            clientRuntime.MessageInspectors.Add(Me)
        End Sub

        Public Sub AddBindingParameters(endpoint As ServiceEndpoint, bindingParameters As BindingParameterCollection) Implements IEndpointBehavior.AddBindingParameters
        End Sub

        Public Sub ApplyDispatchBehavior(endpoint As ServiceEndpoint, endpointDispatcher As EndpointDispatcher) Implements IEndpointBehavior.ApplyDispatchBehavior
        End Sub

        Public Sub Validate(endpoint As ServiceEndpoint) Implements IEndpointBehavior.Validate
        End Sub

    End Class

End Namespace
