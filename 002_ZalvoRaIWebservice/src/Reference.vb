' Wraps four SOAP operations of a remote service, GetVersion, EncryptData, UnEncryptData and
' PortalsOnServer, in a client class built on SoapHttpClientProtocol. Each operation is offered as
' a blocking call and as an event-based asynchronous call. Every operation sends the
' IWebAuthendicationHeader object held in IWebAuthendicationHeaderValue as a SOAP header, so
' callers set that property before calling. Asynchronous calls complete through a private callback
' that repackages the base class's InvokeCompletedEventArgs into an operation-specific args type
' whose Result property rethrows any error. The endpoint comes from application settings, and a
' flag shared by the constructor, Url and UseDefaultCredentials decides whether default
' credentials follow a later change of URL.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="WebServiceRootSoap", [Namespace]:="http://webservices.DotNetNuke.com/"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class WebServiceRoot
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Header object sent with every operation below; the SoapHeader attributes name the
    ''' IWebAuthendicationHeaderValue property, which reads and writes this field.
    ''' </summary>
    Private iWebAuthendicationHeaderValueField As IWebAuthendicationHeader
    
    ''' <summary>
    ''' Each completion callback is created on the first asynchronous call of its operation and
    ''' reused afterwards; Nothing means that operation has not yet been started asynchronously.
    ''' </summary>
    Private GetVersionOperationCompleted As System.Threading.SendOrPostCallback
    
    Private EncryptDataOperationCompleted As System.Threading.SendOrPostCallback
    
    Private UnEncryptDataOperationCompleted As System.Threading.SendOrPostCallback
    
    Private PortalsOnServerOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' True once a caller or the constructor has fixed the credential setting; while False, the Url
    ''' setter may switch default credentials off when the endpoint leaves the local machine.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    '''<remarks/>
    Public Sub New()
        MyBase.New
        ' The assignment goes through the shadowed Url setter, so the credential rule there
        ' already applies to the configured address.
        Me.Url = Global.ZalvoRa.IWebservice.My.MySettings.Default.IWeb_Connector_IWebservice_WebService
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            ' The shadowed UseDefaultCredentials setter marks the choice as explicit, so the next
            ' line must clear the flag; otherwise a later move to a remote URL would keep sending
            ' default credentials.
            Me.UseDefaultCredentials = true
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            ' For any other endpoint the base credential setting is left alone and counted as
            ' chosen, so later Url changes never touch it.
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    '''<remarks/>
    Public Shadows Property IWebAuthendicationHeaderValue() As IWebAuthendicationHeader
        Get
            Return Me.iWebAuthendicationHeaderValueField
        End Get
        Set
            Me.iWebAuthendicationHeaderValueField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' Credentials are dropped only when the current URL is local, the new one is not, and
            ' nobody has set UseDefaultCredentials. Example: moving from localhost on port 8080 to
            ' a remote host while the constructor's automatic True is still in force sets it
            ' False; moving between two remote hosts changes nothing.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' Writes the base property directly so the explicit flag stays False and the rule
                ' keeps working for later changes.
                MyBase.UseDefaultCredentials = false
            End If
            MyBase.Url = value
        End Set
    End Property
    
    '''<remarks/>
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            MyBase.UseDefaultCredentials = value
            ' Any caller assignment, even of the current value, disables the automatic change in
            ' the Url setter for the life of this instance.
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    '''<remarks/>
    Public Event GetVersionCompleted As GetVersionCompletedEventHandler
    
    '''<remarks/>
    Public Event EncryptDataCompleted As EncryptDataCompletedEventHandler
    
    '''<remarks/>
    Public Event UnEncryptDataCompleted As UnEncryptDataCompletedEventHandler
    
    '''<remarks/>
    Public Event PortalsOnServerCompleted As PortalsOnServerCompletedEventHandler
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("IWebAuthendicationHeaderValue"),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.DotNetNuke.com/GetVersion", RequestNamespace:="http://webservices.DotNetNuke.com/", ResponseNamespace:="http://webservices.DotNetNuke.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetVersion() As String
        ' Invoke serializes the argument array into a SOAP request for the named operation,
        ' attaches the header and posts it to Url, then blocks for the response. SOAP faults
        ' surface as exceptions thrown here. The empty array means no parameters, and element 0 of
        ' the result is the return value.
        Dim results() As Object = Me.Invoke("GetVersion", New Object(-1) {})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetVersionAsync()
        ' The completion event still fires for this overload, with UserState Nothing.
        Me.GetVersionAsync(Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetVersionAsync(ByVal userState As Object)
        ' Created lazily so repeated asynchronous calls reuse one delegate instead of allocating a
        ' new one each time.
        If (Me.GetVersionOperationCompleted Is Nothing) Then
            Me.GetVersionOperationCompleted = AddressOf Me.OnGetVersionOperationCompleted
        End If
        ' Returns at once; when the call ends, the callback receives the results, error,
        ' cancellation state and userState, normally on the synchronization context that was
        ' current here.
        Me.InvokeAsync("GetVersion", New Object(-1) {}, Me.GetVersionOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetVersionOperationCompleted(ByVal arg As Object)
        ' GetVersionCompletedEvent is the hidden backing field of the GetVersionCompleted event;
        ' with no handler attached the response is discarded, including any error.
        If (Not (Me.GetVersionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Errors are not thrown here; they travel inside the event args and are rethrown only
            ' when a handler reads Result.
            RaiseEvent GetVersionCompleted(Me, New GetVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("IWebAuthendicationHeaderValue"),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.DotNetNuke.com/EncryptData", RequestNamespace:="http://webservices.DotNetNuke.com/", ResponseNamespace:="http://webservices.DotNetNuke.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function EncryptData(ByVal UnEncryptedData As String, ByVal Key As String) As String
        ' Array positions map to this method's parameters, so UnEncryptedData is sent before Key;
        ' reordering the array would send each value under the other parameter.
        Dim results() As Object = Me.Invoke("EncryptData", New Object() {UnEncryptedData, Key})
        ' With Option Strict Off the cast is checked at run time; a Nothing response element comes
        ' back as Nothing.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub EncryptDataAsync(ByVal UnEncryptedData As String, ByVal Key As String)
        Me.EncryptDataAsync(UnEncryptedData, Key, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub EncryptDataAsync(ByVal UnEncryptedData As String, ByVal Key As String, ByVal userState As Object)
        If (Me.EncryptDataOperationCompleted Is Nothing) Then
            Me.EncryptDataOperationCompleted = AddressOf Me.OnEncryptDataOperationCompleted
        End If
        ' The userState passed here is the token CancelAsync later needs to cancel this particular
        ' call.
        Me.InvokeAsync("EncryptData", New Object() {UnEncryptedData, Key}, Me.EncryptDataOperationCompleted, userState)
    End Sub
    
    Private Sub OnEncryptDataOperationCompleted(ByVal arg As Object)
        ' Raising is skipped when no handler is attached, so the cast below only runs when someone
        ' listens.
        If (Not (Me.EncryptDataCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent EncryptDataCompleted(Me, New EncryptDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("IWebAuthendicationHeaderValue"),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.DotNetNuke.com/UnEncryptData", RequestNamespace:="http://webservices.DotNetNuke.com/", ResponseNamespace:="http://webservices.DotNetNuke.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function UnEncryptData(ByVal EncryptedData As String, ByVal Key As String) As String
        ' Same request shape as EncryptData: data first, then Key.
        Dim results() As Object = Me.Invoke("UnEncryptData", New Object() {EncryptedData, Key})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub UnEncryptDataAsync(ByVal EncryptedData As String, ByVal Key As String)
        Me.UnEncryptDataAsync(EncryptedData, Key, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub UnEncryptDataAsync(ByVal EncryptedData As String, ByVal Key As String, ByVal userState As Object)
        If (Me.UnEncryptDataOperationCompleted Is Nothing) Then
            Me.UnEncryptDataOperationCompleted = AddressOf Me.OnUnEncryptDataOperationCompleted
        End If
        ' Both strings are captured in the array now, so later changes to the caller's variables
        ' do not affect the pending request.
        Me.InvokeAsync("UnEncryptData", New Object() {EncryptedData, Key}, Me.UnEncryptDataOperationCompleted, userState)
    End Sub
    
    Private Sub OnUnEncryptDataOperationCompleted(ByVal arg As Object)
        ' Handlers attached after the call started still receive this completion, because the
        ' backing field is read only when the call ends.
        If (Not (Me.UnEncryptDataCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent UnEncryptDataCompleted(Me, New UnEncryptDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("IWebAuthendicationHeaderValue"),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.DotNetNuke.com/PortalsOnServer", RequestNamespace:="http://webservices.DotNetNuke.com/", ResponseNamespace:="http://webservices.DotNetNuke.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function PortalsOnServer() As String
        ' Takes no parameters; the header set on this instance still goes with the request.
        Dim results() As Object = Me.Invoke("PortalsOnServer", New Object(-1) {})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub PortalsOnServerAsync()
        Me.PortalsOnServerAsync(Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub PortalsOnServerAsync(ByVal userState As Object)
        If (Me.PortalsOnServerOperationCompleted Is Nothing) Then
            Me.PortalsOnServerOperationCompleted = AddressOf Me.OnPortalsOnServerOperationCompleted
        End If
        ' Several PortalsOnServer calls may be pending at once; userState lets handlers tell their
        ' completions apart.
        Me.InvokeAsync("PortalsOnServer", New Object(-1) {}, Me.PortalsOnServerOperationCompleted, userState)
    End Sub
    
    Private Sub OnPortalsOnServerOperationCompleted(ByVal arg As Object)
        ' Guard against a completion arriving when every handler has already been removed.
        If (Not (Me.PortalsOnServerCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent PortalsOnServerCompleted(Me, New PortalsOnServerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        ' Cancels the pending asynchronous call started with this userState; its completion event
        ' is then raised with Cancelled True, and reading Result throws.
        MyBase.CancelAsync(userState)
    End Sub
    
    ''' <summary>
    ''' Decides whether an endpoint counts as local: host localhost, compared without regard to
    ''' case, and a port of 1024 or higher.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        ' Nothing or empty counts as not local, which is what the Url setter sees when no address
        ' has been set yet.
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        ' A non-empty string that is not an absolute URI makes the Uri constructor throw here
        ' instead of returning False.
        Dim wsUri As System.Uri = New System.Uri(url)
        ' Example: localhost on port 8080 gives True; localhost with no port uses the scheme
        ' default of 80 and gives False; another host on 8080 gives False.
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        Return false
    End Function
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.DotNetNuke.com/"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://webservices.DotNetNuke.com/", IsNullable:=false)>  _
Partial Public Class IWebAuthendicationHeader
    Inherits System.Web.Services.Protocols.SoapHeader
    
    ''' <summary>
    ''' Each value is serialized as a child element of the header in the service namespace; the
    ''' integers go out as 0 when never set.
    ''' </summary>
    Private portalIDField As Integer
    
    Private userIDField As Integer
    
    Private usernameField As String
    
    Private passwordField As String
    
    Private encryptedField As String
    
    ''' <summary>
    ''' Collects any attributes on the header element that match no property, so they survive a
    ''' round trip through serialization.
    ''' </summary>
    Private anyAttrField() As System.Xml.XmlAttribute
    
    '''<remarks/>
    Public Property PortalID() As Integer
        Get
            Return Me.portalIDField
        End Get
        Set
            Me.portalIDField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property UserID() As Integer
        Get
            Return Me.userIDField
        End Get
        Set
            Me.userIDField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Username() As String
        Get
            Return Me.usernameField
        End Get
        Set
            Me.usernameField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Password() As String
        Get
            Return Me.passwordField
        End Get
        Set
            Me.passwordField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Encrypted() As String
        Get
            Return Me.encryptedField
        End Get
        Set
            Me.encryptedField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAnyAttributeAttribute()>  _
    Public Property AnyAttr() As System.Xml.XmlAttribute()
        Get
            Return Me.anyAttrField
        End Get
        Set
            Me.anyAttrField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class GetVersionCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Raw response array from InvokeAsync; element 0 holds the operation's return value.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Friend, so only code in this assembly, such as the proxy's completion callback, builds these
    ''' args.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Throws if the call failed, with the original error as inner exception, or if it was
            ' cancelled; on success nothing happens and the result is read.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class EncryptDataCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Same layout as the GetVersion args: element 0 holds the encrypted string returned by the
    ''' service.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Handlers must read Result only after checking Error or Cancelled if they want to
            ' avoid an exception.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class UnEncryptDataCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Holds the response of UnEncryptData; nothing is copied, the array from the completion is
    ''' kept as is.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' A Nothing response element yields Nothing rather than an empty string.
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class PortalsOnServerCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Response array of PortalsOnServer; the single string result sits in element 0.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Cancellation raises InvalidOperationException here, a failed call raises
            ' TargetInvocationException wrapping the error.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
Public Delegate Sub GetVersionCompletedEventHandler(ByVal sender As Object, ByVal e As GetVersionCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
Public Delegate Sub EncryptDataCompletedEventHandler(ByVal sender As Object, ByVal e As EncryptDataCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
Public Delegate Sub UnEncryptDataCompletedEventHandler(ByVal sender As Object, ByVal e As UnEncryptDataCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
Public Delegate Sub PortalsOnServerCompletedEventHandler(ByVal sender As Object, ByVal e As PortalsOnServerCompletedEventArgs)
