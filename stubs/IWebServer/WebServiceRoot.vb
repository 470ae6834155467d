''' <summary>
''' Stand-in for the site's IWebservice web service, DesktopModules/IWebservice/webservice.asmx,
''' in the http://webservices.DotNetNuke.com/ namespace: the four operations of the proxy
''' ZalvoRa.IWebservice.WebServiceRoot, each behind its IWebAuthendicationHeader.
''' </summary>
<ServiceContract(Namespace:=WebServiceRoot.ServiceNamespace)>
Public Interface WebServiceRootSoap
    <OperationContract(Action:=WebServiceRoot.ServiceNamespace & "GetVersion")>
    Function GetVersion() As String
    <OperationContract(Action:=WebServiceRoot.ServiceNamespace & "EncryptData")>
    Function EncryptData(ByVal UnEncryptedData As String, ByVal Key As String) As String
    <OperationContract(Action:=WebServiceRoot.ServiceNamespace & "UnEncryptData")>
    Function UnEncryptData(ByVal EncryptedData As String, ByVal Key As String) As String
    <OperationContract(Action:=WebServiceRoot.ServiceNamespace & "PortalsOnServer")>
    Function PortalsOnServer() As String
End Interface

<ServiceBehavior(IncludeExceptionDetailInFaults:=True)>
Public Class WebServiceRoot
    Implements WebServiceRootSoap

    Public Const ServiceNamespace As String = "http://webservices.DotNetNuke.com/"

    Public Function GetVersion() As String Implements WebServiceRootSoap.GetVersion
        CheckHeader()
        Return Site.Version
    End Function

    Public Function EncryptData(ByVal UnEncryptedData As String, ByVal Key As String) As String Implements WebServiceRootSoap.EncryptData
        CheckHeader()
        Return Site.EncryptData(UnEncryptedData, Key)
    End Function

    Public Function UnEncryptData(ByVal EncryptedData As String, ByVal Key As String) As String Implements WebServiceRootSoap.UnEncryptData
        CheckHeader()
        Return Site.UnEncryptData(EncryptedData, Key)
    End Function

    Public Function PortalsOnServer() As String Implements WebServiceRootSoap.PortalsOnServer
        CheckHeader()
        Return Site.PortalsOnServer()
    End Function

    ''' <summary>
    ''' Faults unless the request's IWebAuthendicationHeader names a user of its portal with that
    ''' password; Encrypted is "True" for an encrypted password.
    ''' </summary>
    Private Sub CheckHeader()
        Dim Headers As Channels.MessageHeaders = OperationContext.Current.IncomingMessageHeaders
        Dim Index As Integer = Headers.FindHeader("IWebAuthendicationHeader", ServiceNamespace)
        If Index < 0 Then Throw New FaultException("The IWebAuthendicationHeader is missing.")
        Dim Header As XElement = XElement.Load(Headers.GetReaderAtHeader(Index))
        Dim ns As XNamespace = ServiceNamespace
        If Site.Authenticate(CInt(Header.Element(ns + "PortalID")), CStr(Header.Element(ns + "Username")), CStr(Header.Element(ns + "Password")),
                             CStr(Header.Element(ns + "Encrypted")) = "True") Is Nothing Then
            Throw New FaultException("The IWebAuthendicationHeader's user name or password is wrong.")
        End If
    End Sub
End Class
