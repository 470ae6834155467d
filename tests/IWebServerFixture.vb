''' <summary>
''' Starts the stand-in stubs/IWebServer on a free port for the tests, with its site data fresh,
''' and points the IWeb Connector's settings at it.
''' </summary>
Public Class IWebServerFixture
    Implements IDisposable

    Public ReadOnly Website As String
    Private ReadOnly Hosts As ServiceModel.ServiceHost()

    Public Sub New()
        Dim Listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Listener.Start()
        Website = "http://localhost:" & CType(Listener.LocalEndpoint, Net.IPEndPoint).Port & "/DotNetNuke_IWeb"
        Listener.Stop()
        Hosts = IWebServer.Program.Start(Website)
        IWeb_Connector.My.MySettings.Default("IWeb_Connector_IWeb_WebService") = Website & "/DesktopModules/IWeb/webservice.asmx"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each Host As ServiceModel.ServiceHost In Hosts
            Host.Close()
        Next
    End Sub
End Class

<CollectionDefinition("IWebServer")>
Public Class IWebServerCollection
    Implements ICollectionFixture(Of IWebServerFixture)
End Class
