''' <summary>
''' Stand-in for the site's IWeb web service, DesktopModules/IWeb/webservice.asmx, in the
''' http://IWeb namespace: the nine operations of the proxy IWeb_Connector.IWeb.WebService.
''' </summary>
<ServiceContract(Namespace:="http://IWeb")>
Public Interface WebServiceSoap
    <OperationContract(Action:="http://IWeb/GetUserName")>
    Function GetUserName(ByVal PortalID As Integer, ByVal Username As String, ByVal Password As String, ByVal Encrypted As Boolean) As String
    <OperationContract(Action:="http://IWeb/GetAllUsers")>
    Function GetAllUsers(ByVal PortalID As Integer, ByVal Username As String, ByVal Password As String, ByVal Encrypted As Boolean) As UserInfo()
    <OperationContract(Action:="http://IWeb/DeleteAUser")>
    Function DeleteAUser(ByVal PortalID As Integer, ByVal Username As String, ByVal Password As String, ByVal Encrypted As Boolean, ByVal userId As String) As Boolean
    <OperationContract(Action:="http://IWeb/CreateAUser")>
    Function CreateAUser(ByVal PortalID As Integer, ByVal Username As String, ByVal Password As String, ByVal Encrypted As Boolean, ByVal objUserInfo As UserInfo) As Boolean
    <OperationContract(Action:="http://IWeb/UpdateAUser")>
    Function UpdateAUser(ByVal PortalID As Integer, ByVal Username As String, ByVal Password As String, ByVal Encrypted As Boolean, ByVal objUserInfo As UserInfo) As Boolean
    <OperationContract(Action:="http://IWeb/PortalsOnServer")>
    Function PortalsOnServer() As String
    <OperationContract(Action:="http://IWeb/GetVersion")>
    Function GetVersion() As String
    <OperationContract(Action:="http://IWeb/EncryptData")>
    Function EncryptData(ByVal UnEncryptedData As String, ByVal Key As String) As String
    <OperationContract(Action:="http://IWeb/UnEncryptData")>
    Function UnEncryptData(ByVal EncryptedData As String, ByVal Key As String) As String
End Interface

''' <summary>
''' A user as the service sends it: a field with no value is left out, as an ASMX service does.
''' </summary>
<DataContract(Namespace:="http://IWeb")>
Public Class UserInfo
    <DataMember(EmitDefaultValue:=False)> Public DisplayName As String
    <DataMember(EmitDefaultValue:=False)> Public Email As String
    <DataMember(EmitDefaultValue:=False)> Public FirstName As String
    <DataMember(EmitDefaultValue:=False)> Public LastName As String
    <DataMember(EmitDefaultValue:=False)> Public Membership As UserMembership
    <DataMember> Public PortalID As Integer
    <DataMember> Public UserID As Integer
    <DataMember> Public Username As String
End Class

<DataContract(Namespace:="http://IWeb")>
Public Class UserMembership
    <DataMember> Public Password As String
End Class

<ServiceBehavior(IncludeExceptionDetailInFaults:=True)>
Public Class WebService
    Implements WebServiceSoap

    Public Function GetUserName(ByVal PortalID As Integer, ByVal Username As String, ByVal Password As String, ByVal Encrypted As Boolean) As String Implements WebServiceSoap.GetUserName
        Dim User As XElement = Site.Authenticate(PortalID, Username, Password, Encrypted)
        Return If(User Is Nothing, "", User.@username)
    End Function

    Public Function GetAllUsers(ByVal PortalID As Integer, ByVal Username As String, ByVal Password As String, ByVal Encrypted As Boolean) As UserInfo() Implements WebServiceSoap.GetAllUsers
        SyncLock Site.Data
            If Site.Authenticate(PortalID, Username, Password, Encrypted) Is Nothing Then Return New UserInfo() {}
            Return Site.Users(PortalID).Select(Function(u) New UserInfo With {.UserID = CInt(u.@id), .Username = u.@username, .DisplayName = u.@displayName,
                .FirstName = u.@firstName, .LastName = u.@lastName, .Email = u.@email, .PortalID = PortalID}).ToArray()
        End SyncLock
    End Function

    Public Function DeleteAUser(ByVal PortalID As Integer, ByVal Username As String, ByVal Password As String, ByVal Encrypted As Boolean, ByVal userId As String) As Boolean Implements WebServiceSoap.DeleteAUser
        SyncLock Site.Data
            If Site.Authenticate(PortalID, Username, Password, Encrypted) Is Nothing Then Return False
            Dim User As XElement = Site.Users(PortalID).FirstOrDefault(Function(u) u.@id = userId)
            If User Is Nothing Then Return False
            User.Remove()
            Return True
        End SyncLock
    End Function

    Public Function CreateAUser(ByVal PortalID As Integer, ByVal Username As String, ByVal Password As String, ByVal Encrypted As Boolean, ByVal objUserInfo As UserInfo) As Boolean Implements WebServiceSoap.CreateAUser
        SyncLock Site.Data
            If Site.Authenticate(PortalID, Username, Password, Encrypted) Is Nothing Then Return False
            If Site.Users(PortalID).Any(Function(u) u.@username = objUserInfo.Username) Then Return False
            Dim User As New XElement("user", New XAttribute("id", Site.Data...<user>.Max(Function(u) CInt(u.@id)) + 1),
                New XAttribute("password", objUserInfo.Membership.Password))
            Site.Portal(PortalID).Add(User)
            SetUser(User, objUserInfo)
            Return True
        End SyncLock
    End Function

    Public Function UpdateAUser(ByVal PortalID As Integer, ByVal Username As String, ByVal Password As String, ByVal Encrypted As Boolean, ByVal objUserInfo As UserInfo) As Boolean Implements WebServiceSoap.UpdateAUser
        SyncLock Site.Data
            If Site.Authenticate(PortalID, Username, Password, Encrypted) Is Nothing Then Return False
            Dim User As XElement = Site.Users(PortalID).FirstOrDefault(Function(u) u.@id = objUserInfo.UserID.ToString())
            If User Is Nothing Then Return False
            SetUser(User, objUserInfo)
            Return True
        End SyncLock
    End Function

    Private Sub SetUser(ByVal User As XElement, ByVal objUserInfo As UserInfo)
        User.@username = objUserInfo.Username
        User.@displayName = objUserInfo.DisplayName
        User.@firstName = objUserInfo.FirstName
        User.@lastName = objUserInfo.LastName
        User.@email = objUserInfo.Email
    End Sub

    Public Function PortalsOnServer() As String Implements WebServiceSoap.PortalsOnServer
        Return Site.PortalsOnServer()
    End Function

    Public Function GetVersion() As String Implements WebServiceSoap.GetVersion
        Return Site.Version
    End Function

    Public Function EncryptData(ByVal UnEncryptedData As String, ByVal Key As String) As String Implements WebServiceSoap.EncryptData
        Return Site.EncryptData(UnEncryptedData, Key)
    End Function

    Public Function UnEncryptData(ByVal EncryptedData As String, ByVal Key As String) As String Implements WebServiceSoap.UnEncryptData
        Return Site.UnEncryptData(EncryptedData, Key)
    End Function
End Class
