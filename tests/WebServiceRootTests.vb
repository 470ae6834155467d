''' <summary>
''' The ZalvoRa.IWebservice library's WebServiceRoot, its header set, against the stand-in.
''' </summary>
<Collection("IWebServer")>
Public Class WebServiceRootTests
    ''' <summary>
    ''' xUnit builds a new class instance for each test, so the password change in the failing test
    ''' doesn't carry into the other test.
    ''' </summary>
    Private ReadOnly Service As New WebServiceRoot

    Public Sub New(ByVal Server As IWebServerFixture)
        Service.Url = Server.Website & "/DesktopModules/IWebservice/webservice.asmx"
        Service.IWebAuthendicationHeaderValue = New IWebAuthendicationHeader With {.PortalID = 0, .Username = "Test", .Password = "password", .Encrypted = "False"}
    End Sub

    <Fact>
    Public Sub CallsWithTheHeader()
        Assert.Equal("01.01.00", Service.GetVersion())
        Dim Cipher As String = Service.EncryptData("library text", "mykey")
        ' The returned cipher is URL-decoded before it is compared with a local encryption of the
        ' same text and key.
        Assert.Equal(New IWeb_Connector.IWebEncryption().Encryption("library text", "mykey"), Web.HttpUtility.UrlDecode(Cipher))
        ' The still-encoded cipher is sent back, and the decrypted reply is URL-decoded as well.
        Assert.Equal("library text", Web.HttpUtility.UrlDecode(Service.UnEncryptData(Cipher, "mykey")))
        Assert.Equal("0,IWeb Site,1,Shop", Service.PortalsOnServer())
    End Sub

    <Fact>
    Public Sub AWrongPasswordInTheHeaderGivesASoapFault()
        ' This changes the header object that the proxy already holds.
        Service.IWebAuthendicationHeaderValue.Password = "wrong"
        Assert.Throws(Of Web.Services.Protocols.SoapException)(Function() Service.GetVersion())
    End Sub
End Class
