Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace IWeb
    
    ''' <summary>
    ''' Each remote operation is exposed through four members: a blocking function that calls
    ''' Invoke, two Async overloads that call InvokeAsync, and a private callback that turns the
    ''' base class completion data into a typed Completed event. The binding name and namespace
    ''' here, together with each method's SoapDocumentMethod action, must match what the server
    ''' declares or it will not recognize the requests.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WebServiceSoap", [Namespace]:="http://IWeb")>  _
    Public Class WebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of these nine fields caches the delegate passed to InvokeAsync for one operation.
        ''' Each starts as Nothing and is filled the first time its Async method runs, so no
        ''' delegate is allocated for operations that are never called asynchronously.
        ''' </summary>
        Private GetUserNameOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllUsersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteAUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateAUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateAUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PortalsOnServerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVersionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EncryptDataOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Like the fields above, this one is never cleared once set, so the same delegate instance
        ''' serves every later UnEncryptDataAsync call on this object.
        ''' </summary>
        Private UnEncryptDataOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while UseDefaultCredentials was switched on by the constructor for a
        ''' localhost address. It controls whether a later Url change may switch it back off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Url is assigned first so the localhost check sees the configured address. The assignment
        ''' goes through the shadowing setter below.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' The address comes from application settings. Changing the settings value redirects
            ' every instance created afterwards.
            Me.Url = My.MySettings.Default.IWeb_Connector_IWeb_WebService
            ' The check parses the settings value with System.Uri, so a malformed address in the
            ' settings makes construction fail with UriFormatException.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowing setter, which marks the value as explicit. The
                ' next line must come after it to undo that mark. Otherwise a later switch to a
                ' non-local Url would keep default credentials on.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local address the credential setting counts as already decided. Later
                ' Url changes therefore leave UseDefaultCredentials alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Declared Shadows, so this bookkeeping runs only when the member is reached through a
        ''' WebService reference. Setting Url through a SoapHttpClientProtocol reference skips the
        ''' credential reset.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are cleared only when moving from a localhost address to a
                ' non-local one, and only if the constructor turned them on implicitly. If a
                ' caller set UseDefaultCredentials at any point, that choice survives every later
                ' Url change.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' The base property is written directly instead of the shadowing one, so the
                    ' explicit flag stays False. Only the constructor ever turns default
                    ' credentials on, so moving back to a localhost address later does not restore
                    ' them.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new address is stored only after the check, because the check reads
                ' MyBase.Url as the previous address. AndAlso parses value only when the first two
                ' tests pass. Trace: previous host localhost on port 8080 with the flag False, new
                ' value on a remote host: credentials become False, then Url changes.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Declared Shadows: only calls through a WebService reference mark the value as explicit.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment counts as explicit, including False. After that, the Url setter
                ' never changes credentials again.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' For each Event, VB keeps a hidden delegate field named after it plus Event, such as
        ''' GetUserNameCompletedEvent. The completion callbacks test that field to see whether
        ''' anyone has subscribed.
        ''' </summary>
        Public Event GetUserNameCompleted As GetUserNameCompletedEventHandler
        
        Public Event GetAllUsersCompleted As GetAllUsersCompletedEventHandler
        
        Public Event DeleteAUserCompleted As DeleteAUserCompletedEventHandler
        
        Public Event CreateAUserCompleted As CreateAUserCompletedEventHandler
        
        Public Event UpdateAUserCompleted As UpdateAUserCompletedEventHandler
        
        Public Event PortalsOnServerCompleted As PortalsOnServerCompletedEventHandler
        
        Public Event GetVersionCompleted As GetVersionCompletedEventHandler
        
        Public Event EncryptDataCompleted As EncryptDataCompletedEventHandler
        
        ''' <summary>
        ''' Subscribing after an UnEncryptDataAsync call has finished does not replay its result.
        ''' The handler must be attached before the callback runs.
        ''' </summary>
        Public Event UnEncryptDataCompleted As UnEncryptDataCompletedEventHandler
        
        ''' <summary>
        ''' Document style with Literal use and Wrapped parameters means the four arguments travel
        ''' as child elements of one wrapper element named after the operation, in the request
        ''' namespace given here. The response is read from the matching response wrapper.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://IWeb/GetUserName", RequestNamespace:="http://IWeb", ResponseNamespace:="http://IWeb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUserName(ByVal PortalID As Integer, ByVal Username As String, ByVal Password As String, ByVal Encrypted As Boolean) As String
            ' Invoke finds the SOAP description by the string "GetUserName" on this class.
            ' Renaming the function without changing the string breaks the call. The argument
            ' array must follow the parameter order of this function. A SOAP fault from the server
            ' surfaces here as an exception.
            Dim results() As Object = Me.Invoke("GetUserName", New Object() {PortalID, Username, Password, Encrypted})
            ' A missing return element yields Nothing here rather than an exception.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetUserNameAsync(ByVal PortalID As Integer, ByVal Username As String, ByVal Password As String, ByVal Encrypted As Boolean)
            ' Passes Nothing as userState, so such a call cannot be singled out by CancelAsync.
            Me.GetUserNameAsync(PortalID, Username, Password, Encrypted, Nothing)
        End Sub
        
        Public Overloads Sub GetUserNameAsync(ByVal PortalID As Integer, ByVal Username As String, ByVal Password As String, ByVal Encrypted As Boolean, ByVal userState As Object)
            ' The callback delegate is created on first use and reused for every later call of
            ' this operation.
            If (Me.GetUserNameOperationCompleted Is Nothing) Then
                ' AddressOf binds the delegate to this instance, so every completion calls back
                ' into the same WebService object whose events the caller subscribed to.
                Me.GetUserNameOperationCompleted = AddressOf Me.OnGetUserNameOperationCompleted
            End If
            ' userState identifies this call for CancelAsync and in the Completed event. A
            ' non-Nothing userState that is still in use by a pending call is rejected by
            ' InvokeAsync, so pass a distinct object per concurrent call.
            Me.InvokeAsync("GetUserName", New Object() {PortalID, Username, Password, Encrypted}, Me.GetUserNameOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUserNameOperationCompleted(ByVal arg As Object)
            ' With no subscriber attached, the result and any error of the call are dropped
            ' without notice.
            If (Not (Me.GetUserNameCompletedEvent) Is Nothing) Then
                ' arg is the InvokeCompletedEventArgs that InvokeAsync hands to the callback.
                ' Results(0) in it holds the return value unless Error is set or the call was
                ' cancelled.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' InvokeAsync posts this callback through the synchronization context captured
                ' when the call started. In a Windows Forms or WPF app, handlers therefore run on
                ' the thread that started the call. Handlers should check Error and Cancelled
                ' before reading the result.
                RaiseEvent GetUserNameCompleted(Me, New GetUserNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://IWeb/GetAllUsers", RequestNamespace:="http://IWeb", ResponseNamespace:="http://IWeb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllUsers(ByVal PortalID As Integer, ByVal Username As String, ByVal Password As String, ByVal Encrypted As Boolean) As UserInfo()
            ' The argument order matches GetUserName, so both operations take the same leading
            ' values in the same order.
            Dim results() As Object = Me.Invoke("GetAllUsers", New Object() {PortalID, Username, Password, Encrypted})
            ' The array comes back exactly as deserialized and may be Nothing or empty. Callers
            ' must handle both before indexing.
            Return CType(results(0),UserInfo())
        End Function
        
        Public Overloads Sub GetAllUsersAsync(ByVal PortalID As Integer, ByVal Username As String, ByVal Password As String, ByVal Encrypted As Boolean)
            Me.GetAllUsersAsync(PortalID, Username, Password, Encrypted, Nothing)
        End Sub
        
        Public Overloads Sub GetAllUsersAsync(ByVal PortalID As Integer, ByVal Username As String, ByVal Password As String, ByVal Encrypted As Boolean, ByVal userState As Object)
            If (Me.GetAllUsersOperationCompleted Is Nothing) Then
                Me.GetAllUsersOperationCompleted = AddressOf Me.OnGetAllUsersOperationCompleted
            End If
            ' The array built here is separate from the one in GetAllUsers. A parameter added to
            ' one must be added to the other in the same position.
            Me.InvokeAsync("GetAllUsers", New Object() {PortalID, Username, Password, Encrypted}, Me.GetAllUsersOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllUsersOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllUsersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args wrap the same Results array, so the handler sees exactly what the
                ' blocking GetAllUsers would have returned, including Nothing.
                RaiseEvent GetAllUsersCompleted(Me, New GetAllUsersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://IWeb/DeleteAUser", RequestNamespace:="http://IWeb", ResponseNamespace:="http://IWeb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteAUser(ByVal PortalID As Integer, ByVal Username As String, ByVal Password As String, ByVal Encrypted As Boolean, ByVal userId As String) As Boolean
            Dim results() As Object = Me.Invoke("DeleteAUser", New Object() {PortalID, Username, Password, Encrypted, userId})
            ' CType of Nothing to Boolean gives False, so an empty result reads the same as a
            ' refused delete.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub DeleteAUserAsync(ByVal PortalID As Integer, ByVal Username As String, ByVal Password As String, ByVal Encrypted As Boolean, ByVal userId As String)
            Me.DeleteAUserAsync(PortalID, Username, Password, Encrypted, userId, Nothing)
        End Sub
        
        Public Overloads Sub DeleteAUserAsync(ByVal PortalID As Integer, ByVal Username As String, ByVal Password As String, ByVal Encrypted As Boolean, ByVal userId As String, ByVal userState As Object)
            If (Me.DeleteAUserOperationCompleted Is Nothing) Then
                Me.DeleteAUserOperationCompleted = AddressOf Me.OnDeleteAUserOperationCompleted
            End If
            ' userId follows the four leading arguments here, in the same position as in
            ' DeleteAUser.
            Me.InvokeAsync("DeleteAUser", New Object() {PortalID, Username, Password, Encrypted, userId}, Me.DeleteAUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteAUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteAUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteAUserCompleted(Me, New DeleteAUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://IWeb/CreateAUser", RequestNamespace:="http://IWeb", ResponseNamespace:="http://IWeb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateAUser(ByVal PortalID As Integer, ByVal Username As String, ByVal Password As String, ByVal Encrypted As Boolean, ByVal objUserInfo As UserInfo) As Boolean
            Dim results() As Object = Me.Invoke("CreateAUser", New Object() {PortalID, Username, Password, Encrypted, objUserInfo})
            ' With Option Strict Off this CType accepts whatever object deserialization produced.
            ' A returned False cannot be told apart from an empty result, just as with
            ' DeleteAUser.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub CreateAUserAsync(ByVal PortalID As Integer, ByVal Username As String, ByVal Password As String, ByVal Encrypted As Boolean, ByVal objUserInfo As UserInfo)
            Me.CreateAUserAsync(PortalID, Username, Password, Encrypted, objUserInfo, Nothing)
        End Sub
        
        Public Overloads Sub CreateAUserAsync(ByVal PortalID As Integer, ByVal Username As String, ByVal Password As String, ByVal Encrypted As Boolean, ByVal objUserInfo As UserInfo, ByVal userState As Object)
            If (Me.CreateAUserOperationCompleted Is Nothing) Then
                Me.CreateAUserOperationCompleted = AddressOf Me.OnCreateAUserOperationCompleted
            End If
            ' The same UserInfo object is serialized when the request is sent, so changing it
            ' right after this call returns may affect what is sent.
            Me.InvokeAsync("CreateAUser", New Object() {PortalID, Username, Password, Encrypted, objUserInfo}, Me.CreateAUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateAUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateAUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateAUserCompleted(Me, New CreateAUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://IWeb/UpdateAUser", RequestNamespace:="http://IWeb", ResponseNamespace:="http://IWeb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateAUser(ByVal PortalID As Integer, ByVal Username As String, ByVal Password As String, ByVal Encrypted As Boolean, ByVal objUserInfo As UserInfo) As Boolean
            Dim results() As Object = Me.Invoke("UpdateAUser", New Object() {PortalID, Username, Password, Encrypted, objUserInfo})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub UpdateAUserAsync(ByVal PortalID As Integer, ByVal Username As String, ByVal Password As String, ByVal Encrypted As Boolean, ByVal objUserInfo As UserInfo)
            Me.UpdateAUserAsync(PortalID, Username, Password, Encrypted, objUserInfo, Nothing)
        End Sub
        
        Public Overloads Sub UpdateAUserAsync(ByVal PortalID As Integer, ByVal Username As String, ByVal Password As String, ByVal Encrypted As Boolean, ByVal objUserInfo As UserInfo, ByVal userState As Object)
            If (Me.UpdateAUserOperationCompleted Is Nothing) Then
                Me.UpdateAUserOperationCompleted = AddressOf Me.OnUpdateAUserOperationCompleted
            End If
            Me.InvokeAsync("UpdateAUser", New Object() {PortalID, Username, Password, Encrypted, objUserInfo}, Me.UpdateAUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateAUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateAUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateAUserCompleted(Me, New UpdateAUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://IWeb/PortalsOnServer", RequestNamespace:="http://IWeb", ResponseNamespace:="http://IWeb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PortalsOnServer() As String
            ' New Object(-1) {} is an empty array because the operation takes no parameters.
            Dim results() As Object = Me.Invoke("PortalsOnServer", New Object(-1) {})
            ' The result is one String. Any structure inside it is left for the caller to parse.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub PortalsOnServerAsync()
            Me.PortalsOnServerAsync(Nothing)
        End Sub
        
        Public Overloads Sub PortalsOnServerAsync(ByVal userState As Object)
            If (Me.PortalsOnServerOperationCompleted Is Nothing) Then
                Me.PortalsOnServerOperationCompleted = AddressOf Me.OnPortalsOnServerOperationCompleted
            End If
            ' InvokeAsync also needs the empty array rather than Nothing for an operation without
            ' parameters.
            Me.InvokeAsync("PortalsOnServer", New Object(-1) {}, Me.PortalsOnServerOperationCompleted, userState)
        End Sub
        
        Private Sub OnPortalsOnServerOperationCompleted(ByVal arg As Object)
            If (Not (Me.PortalsOnServerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PortalsOnServerCompleted(Me, New PortalsOnServerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://IWeb/GetVersion", RequestNamespace:="http://IWeb", ResponseNamespace:="http://IWeb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVersion() As String
            Dim results() As Object = Me.Invoke("GetVersion", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetVersionAsync()
            Me.GetVersionAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetVersionAsync(ByVal userState As Object)
            If (Me.GetVersionOperationCompleted Is Nothing) Then
                Me.GetVersionOperationCompleted = AddressOf Me.OnGetVersionOperationCompleted
            End If
            ' A GetVersionAsync call that is still pending blocks reuse of its userState by any
            ' other operation on this instance, because the base class tracks userState per
            ' instance rather than per operation.
            Me.InvokeAsync("GetVersion", New Object(-1) {}, Me.GetVersionOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVersionOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVersionCompleted(Me, New GetVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://IWeb/EncryptData", RequestNamespace:="http://IWeb", ResponseNamespace:="http://IWeb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EncryptData(ByVal UnEncryptedData As String, ByVal Key As String) As String
            Dim results() As Object = Me.Invoke("EncryptData", New Object() {UnEncryptedData, Key})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub EncryptDataAsync(ByVal UnEncryptedData As String, ByVal Key As String)
            Me.EncryptDataAsync(UnEncryptedData, Key, Nothing)
        End Sub
        
        Public Overloads Sub EncryptDataAsync(ByVal UnEncryptedData As String, ByVal Key As String, ByVal userState As Object)
            If (Me.EncryptDataOperationCompleted Is Nothing) Then
                Me.EncryptDataOperationCompleted = AddressOf Me.OnEncryptDataOperationCompleted
            End If
            ' The argument order here must stay data first, then Key, matching EncryptData.
            Me.InvokeAsync("EncryptData", New Object() {UnEncryptedData, Key}, Me.EncryptDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnEncryptDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.EncryptDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EncryptDataCompleted(Me, New EncryptDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://IWeb/UnEncryptData", RequestNamespace:="http://IWeb", ResponseNamespace:="http://IWeb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UnEncryptData(ByVal EncryptedData As String, ByVal Key As String) As String
            Dim results() As Object = Me.Invoke("UnEncryptData", New Object() {EncryptedData, Key})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub UnEncryptDataAsync(ByVal EncryptedData As String, ByVal Key As String)
            Me.UnEncryptDataAsync(EncryptedData, Key, Nothing)
        End Sub
        
        Public Overloads Sub UnEncryptDataAsync(ByVal EncryptedData As String, ByVal Key As String, ByVal userState As Object)
            If (Me.UnEncryptDataOperationCompleted Is Nothing) Then
                Me.UnEncryptDataOperationCompleted = AddressOf Me.OnUnEncryptDataOperationCompleted
            End If
            Me.InvokeAsync("UnEncryptData", New Object() {EncryptedData, Key}, Me.UnEncryptDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnUnEncryptDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.UnEncryptDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' As with the other callbacks, a missing subscriber means any fault from the
                ' server is silently discarded.
                RaiseEvent UnEncryptDataCompleted(Me, New UnEncryptDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels only pending calls started with this same userState object. A cancelled call
        ''' still raises its Completed event, with Cancelled set to True.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' This only forwards, so calling CancelAsync through a SoapHttpClientProtocol
            ' reference has the same effect.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' True means the address names this machine by host name on a port of 1024 or above. The
        ''' constructor and the Url setter use the result to decide default credentials.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing returns False before any parsing takes place, so an unset base Url counts as
            ' non-local.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' System.Uri throws UriFormatException for a relative or malformed string. Both the
            ' constructor and the Url setter can therefore throw from here.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' The host test is ordinal and ignores case, so LOCALHOST matches but a numeric
            ' loopback address does not. A localhost Url on port 8080 gives True. The same host on
            ' default port 80 gives False because of the 1024 floor.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Holds one user record as exchanged with the service. XmlSerializer reads and writes each
    ''' public property as an element in the service namespace, and Serializable also allows runtime
    ''' serialization of the private fields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://IWeb")>  _
    Public Class UserInfo
        Inherits Object
        
        ''' <summary>
        ''' Value-type fields such as this one start at 0 or False, and those defaults are sent like
        ''' any set value.
        ''' </summary>
        Private affiliateIDField As Integer
        
        ''' <summary>
        ''' String fields start as Nothing, and XmlSerializer writes no element for a Nothing string
        ''' on send.
        ''' </summary>
        Private displayNameField As String
        
        Private emailField As String
        
        Private firstNameField As String
        
        Private isSuperUserField As Boolean
        
        Private lastNameField As String
        
        ''' <summary>
        ''' Reference members may be Nothing after deserialization when the service omits them.
        ''' </summary>
        Private membershipField As UserMembership
        
        ''' <summary>
        ''' This is separate from the PortalID argument of the service methods. Nothing here keeps
        ''' the two equal.
        ''' </summary>
        Private portalIDField As Integer
        
        Private profileField As UserProfile
        
        ''' <summary>
        ''' May be Nothing when the service sends no roles element.
        ''' </summary>
        Private rolesField() As String
        
        ''' <summary>
        ''' Defaults to 0 until set. That value is still sent on create and update.
        ''' </summary>
        Private userIDField As Integer
        
        Private usernameField As String
        
        Public Property AffiliateID() As Integer
            Get
                Return Me.affiliateIDField
            End Get
            Set
                Me.affiliateIDField = value
            End Set
        End Property
        
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
        
        Public Property FirstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set
                Me.firstNameField = value
            End Set
        End Property
        
        Public Property IsSuperUser() As Boolean
            Get
                Return Me.isSuperUserField
            End Get
            Set
                Me.isSuperUserField = value
            End Set
        End Property
        
        Public Property LastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The getter returns the stored reference, so changes made through it alter this UserInfo.
        ''' </summary>
        Public Property Membership() As UserMembership
            Get
                Return Me.membershipField
            End Get
            Set
                Me.membershipField = value
            End Set
        End Property
        
        Public Property PortalID() As Integer
            Get
                Return Me.portalIDField
            End Get
            Set
                Me.portalIDField = value
            End Set
        End Property
        
        Public Property Profile() As UserProfile
            Get
                Return Me.profileField
            End Get
            Set
                Me.profileField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The getter returns the array itself, not a copy. Editing an element of the returned
        ''' array changes this object's roles.
        ''' </summary>
        Public Property Roles() As String()
            Get
                Return Me.rolesField
            End Get
            Set
                Me.rolesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The setter applies no check, so negative or duplicate ids are accepted and sent as they
        ''' are.
        ''' </summary>
        Public Property UserID() As Integer
            Get
                Return Me.userIDField
            End Get
            Set
                Me.userIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This is independent of the Username argument the service methods take. Setting one does
        ''' not affect the other.
        ''' </summary>
        Public Property Username() As String
            Get
                Return Me.usernameField
            End Get
            Set
                Me.usernameField = value
            End Set
        End Property
    End Class
    
End Namespace
