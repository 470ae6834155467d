''' <summary>
''' Calls the site's IWebservice through the ZalvoRa.IWebservice library and prints each reply.
''' Arguments, each optional: the service's address (else the one in the library's settings),
''' then the portal, user name and password of the header (else the Test user of portal 0).
''' </summary>
Module Example
    Sub Main(ByVal args As String())
        Dim Service As New WebServiceRoot
        If args.Length > 0 Then Service.Url = args(0)
        Service.IWebAuthendicationHeaderValue = New IWebAuthendicationHeader With {
            .PortalID = CInt(If(args.Length > 1, args(1), "0")),
            .Username = If(args.Length > 2, args(2), "Test"),
            .Password = If(args.Length > 3, args(3), "password"),
            .Encrypted = "False"}

        Console.WriteLine("Version:   " & Service.GetVersion())
        Dim Encrypted As String = Service.EncryptData("Hello from ZalvoRa.IWebservice", "mykey")
        Console.WriteLine("Encrypted: " & WebUtility.UrlDecode(Encrypted))
        Console.WriteLine("Decrypted: " & WebUtility.UrlDecode(Service.UnEncryptData(Encrypted, "mykey")))
        Console.WriteLine("Portals:   " & Service.PortalsOnServer())
    End Sub
End Module
