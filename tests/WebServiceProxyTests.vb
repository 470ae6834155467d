''' <summary>
''' The proxy's calls that no button of the window makes, against the stand-in IWeb web service.
''' </summary>
<Collection("IWebServer")>
Public Class WebServiceProxyTests
    Private ReadOnly Proxy As New WebService

    <Fact>
    Public Sub CreateAUserAndDeleteAUser()
        Dim NewUser As New UserInfo With {.Username = "newbie", .DisplayName = "New Bie", .FirstName = "New", .LastName = "Bie",
                                          .Email = "new@example.com", .Membership = New UserMembership With {.Password = "fresh"}}
        ' Test with password shop signs in to portal 1, and the call gives False if portal 1
        ' already has a user named newbie, so deleting it at the end keeps this test repeatable
        ' within one server run.
        Assert.True(Proxy.CreateAUser(1, "Test", "shop", False, NewUser))

        ' The new user signs in with the password it was created with.
        Dim Created As UserInfo = Proxy.GetAllUsers(1, "newbie", "fresh", False).Single(Function(u) u.Username = "newbie")
        Assert.Equal("new@example.com", Created.Email)

        ' The id goes as a string, taken from the listing because the server picks it on create.
        Assert.True(Proxy.DeleteAUser(1, "Test", "shop", False, Created.UserID.ToString()))
        Assert.DoesNotContain(Proxy.GetAllUsers(1, "Test", "shop", False), Function(u) u.Username = "newbie")
    End Sub

    <Fact>
    Public Sub AsyncFormsRaiseTheirCompletedEvents()
        Dim Results As New Concurrent.ConcurrentDictionary(Of String, Object)
        ' One count for each of the nine Async calls below, so the wait succeeds only once every
        ' completed handler has signaled.
        Dim Done As New Threading.CountdownEvent(9)
        ' Each call's userState is its name: calls at the same time need states of their own.
        Dim Keep As Action(Of ComponentModel.AsyncCompletedEventArgs, Object) = Sub(e, Result)
                                                                                    Results(CStr(e.UserState)) = Result
                                                                                    Done.Signal()
                                                                                End Sub
        AddHandler Proxy.GetUserNameCompleted, Sub(s, e) Keep(e, e.Result)
        AddHandler Proxy.GetAllUsersCompleted, Sub(s, e) Keep(e, e.Result.Length)
        AddHandler Proxy.CreateAUserCompleted, Sub(s, e) Keep(e, e.Result)
        AddHandler Proxy.UpdateAUserCompleted, Sub(s, e) Keep(e, e.Result)
        AddHandler Proxy.DeleteAUserCompleted, Sub(s, e) Keep(e, e.Result)
        AddHandler Proxy.PortalsOnServerCompleted, Sub(s, e) Keep(e, e.Result)
        AddHandler Proxy.GetVersionCompleted, Sub(s, e) Keep(e, e.Result)
        AddHandler Proxy.EncryptDataCompleted, Sub(s, e) Keep(e, e.Result)
        AddHandler Proxy.UnEncryptDataCompleted, Sub(s, e) Keep(e, e.Result)

        Proxy.GetUserNameAsync(0, "Test", "password", False, "GetUserName")
        Proxy.GetAllUsersAsync(0, "Test", "password", False, "GetAllUsers")
        ' This gives True only while portal 1 has no user named async, so it holds once per server
        ' start.
        Proxy.CreateAUserAsync(1, "Test", "shop", False, New UserInfo With {.Username = "async", .Membership = New UserMembership With {.Password = "later"}}, "CreateAUser")
        ' True needs a user with id 5 in portal 1, and the delete of 999 gives False only while no
        ' user of portal 1 has that id.
        Proxy.UpdateAUserAsync(1, "Test", "shop", False, New UserInfo With {.UserID = 5, .Username = "clerk", .DisplayName = "Head Clerk"}, "UpdateAUser")
        Proxy.DeleteAUserAsync(1, "Test", "shop", False, "999", "DeleteAUser")
        Proxy.PortalsOnServerAsync("PortalsOnServer")
        Proxy.GetVersionAsync("GetVersion")
        Proxy.EncryptDataAsync("text", "mykey", "EncryptData")
        ' The cipher text is URL-encoded because the service URL-decodes it before decrypting, and
        ' it sends the plain text back URL-encoded.
        Proxy.UnEncryptDataAsync(Web.HttpUtility.UrlEncode(New IWeb_Connector.IWebEncryption().Encryption("text", "mykey")), "mykey", "UnEncryptData")

        ' The message names the calls that did complete, so a timeout shows which event never
        ' came.
        Assert.True(Done.Wait(30000), "Completed: " & String.Join(",", Results.Keys))
        Assert.Equal("Test", Results("GetUserName"))
        Assert.Equal(3, Results("GetAllUsers"))
        Assert.Equal(True, Results("CreateAUser"))
        Assert.Equal(True, Results("UpdateAUser"))
        Assert.Equal(False, Results("DeleteAUser"))
        Assert.Equal("0,IWeb Site,1,Shop", Results("PortalsOnServer"))
        Assert.Equal("01.01.00", Results("GetVersion"))
        Assert.Equal("text", Web.HttpUtility.UrlDecode(Proxy.UnEncryptData(CStr(Results("EncryptData")), "mykey")))
        Assert.Equal("text", Web.HttpUtility.UrlDecode(CStr(Results("UnEncryptData"))))
    End Sub
End Class
