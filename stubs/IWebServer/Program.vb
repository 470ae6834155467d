''' <summary>
''' Stand-in for the web site's IWeb web services, which cannot be had here: it self-hosts both
''' services with WCF below the site's base address, its argument.
''' </summary>
Public Module Program
    Sub Main(ByVal args As String())
        Start(If(args.Length > 0, args(0), "http://localhost/DotNetNuke_IWeb/"))
        Console.WriteLine("IWebServer is running; stop it with Ctrl+C.")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    ''' <summary>
    ''' Loads site.xml and opens both services; closing the hosts stops them.
    ''' </summary>
    Public Function Start(ByVal BaseAddress As String) As ServiceHost()
        Site.Load(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "site.xml"))
        BaseAddress = BaseAddress.TrimEnd("/"c) & "/DesktopModules/"
        Return {Host(GetType(WebService), GetType(WebServiceSoap), BaseAddress & "IWeb/webservice.asmx"),
                Host(GetType(WebServiceRoot), GetType(WebServiceRootSoap), BaseAddress & "IWebservice/webservice.asmx")}
    End Function

    Private Function Host(ByVal Service As Type, ByVal Contract As Type, ByVal Address As String) As ServiceHost
        Dim ServiceHost As New ServiceHost(Service, New Uri(Address))
        ServiceHost.AddServiceEndpoint(Contract, New BasicHttpBinding, "").Behaviors.Add(New FaultWithoutAction)
        ServiceHost.Open()
        Console.WriteLine("Listening at " & Address)
        Return ServiceHost
    End Function
End Module

''' <summary>
''' Mono's WCF puts an Action header with mustUnderstand on every fault, which the web service
''' clients refuse as not understood; this drops it, as a site's own SOAP 1.1 fault has none.
''' </summary>
Public Class FaultWithoutAction
    Implements Description.IEndpointBehavior, Dispatcher.IDispatchMessageInspector

    Public Sub ApplyDispatchBehavior(ByVal endpoint As Description.ServiceEndpoint, ByVal endpointDispatcher As Dispatcher.EndpointDispatcher) Implements Description.IEndpointBehavior.ApplyDispatchBehavior
        endpointDispatcher.DispatchRuntime.MessageInspectors.Add(Me)
    End Sub

    Public Sub BeforeSendReply(ByRef reply As Channels.Message, ByVal correlationState As Object) Implements Dispatcher.IDispatchMessageInspector.BeforeSendReply
        If reply.IsFault Then reply.Headers.Action = Nothing
    End Sub

    Public Function AfterReceiveRequest(ByRef request As Channels.Message, ByVal channel As IClientChannel, ByVal instanceContext As InstanceContext) As Object Implements Dispatcher.IDispatchMessageInspector.AfterReceiveRequest
        Return Nothing
    End Function

    Public Sub AddBindingParameters(ByVal endpoint As Description.ServiceEndpoint, ByVal bindingParameters As Channels.BindingParameterCollection) Implements Description.IEndpointBehavior.AddBindingParameters
    End Sub

    Public Sub ApplyClientBehavior(ByVal endpoint As Description.ServiceEndpoint, ByVal clientRuntime As Dispatcher.ClientRuntime) Implements Description.IEndpointBehavior.ApplyClientBehavior
    End Sub

    Public Sub Validate(ByVal endpoint As Description.ServiceEndpoint) Implements Description.IEndpointBehavior.Validate
    End Sub
End Class
