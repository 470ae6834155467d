''' <summary>
''' What the IWeb Connector window does, its boxes filled and its buttons clicked as a user
''' would, against the stand-in IWeb web service.
''' </summary>
<Collection("IWebServer")>
Public Class IWebFormTests
    Private ReadOnly Server As IWebServerFixture
    ''' <summary>
    ''' A website where no service answers: port 1 of this machine.
    ''' </summary>
    Private Const NoService As String = "http://localhost:1/DotNetNuke_IWeb"

    Public Sub New(ByVal Server As IWebServerFixture)
        Me.Server = Server
    End Sub

    ''' <summary>
    ''' Shows the window at the stand-in's site, on the tab of the given page: a button on
    ''' another tab cannot be clicked.
    ''' </summary>
    Private Function OpenWindow(ByVal Tab As String) As IWeb_Form
        Dim Window As New IWeb_Form
        Window.Show()
        Window.txtWebsite.Text = Server.Website
        Window.TabControl1.SelectTab(Tab)
        Return Window
    End Function

    <Fact>
    Public Sub WindowOpensWithTheSiteOfItsBoxes()
        Using Window As IWeb_Form = OpenWindow("Basic")
            Assert.True(Window.Visible)
            Assert.Equal("IWeb Connector", Window.Text)
            Assert.Equal(Server.Website & "/DesktopModules/IWeb/webservice.asmx", Window.WebserviceURL)
        End Using
    End Sub

    <Fact>
    Public Sub GetUsernameShowsTheUserOnlyForTheRightPassword()
        Using Window As IWeb_Form = OpenWindow("Basic")
            Window.btnGetUsername.PerformClick()
            Assert.Equal("Test", Window.lblGetUserName.Text)

            Window.txtPassword.Text = "wrong"
            Window.btnGetUsername.PerformClick()
            Assert.Equal("", Window.lblGetUserName.Text)

            ' A website with no service shows the error instead of ending the program.
            Window.txtWebsite.Text = NoService
            Window.btnGetUsername.PerformClick()
            Assert.NotEqual("", Window.lblGetUserName.Text)
        End Using
    End Sub

    <Fact>
    Public Sub GetUsernameWithAnEncryptedPassword()
        Using Window As IWeb_Form = OpenWindow("Basic")
            Window.chkEncrypted.Checked = True
            Window.btnGetUsername.PerformClick()
            Assert.Equal("Test", Window.lblGetUserName.Text)

            ' The site decrypts with its own key, so a password encrypted with another fails.
            Window.txtKey.Text = "otherkey"
            Window.btnGetUsername.PerformClick()
            Assert.Equal("", Window.lblGetUserName.Text)
        End Using
    End Sub

    <Fact>
    Public Sub GetVersionAsksTheAddressInTheSettings()
        Using Window As IWeb_Form = OpenWindow("Basic")
            Window.btnGetVersion.PerformClick()
            Assert.Equal("Version: 01.01.00 (10100)", Window.lblGetVersion.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CheckVersionSaysTheServerIsCorrect()
        Using Window As IWeb_Form = OpenWindow("Basic")
            Assert.Equal("The IWeb version on the server is correct", ReadMessageBox(AddressOf Window.btnCheckVersion.PerformClick))
        End Using
        Assert.False(IWebVersion.CheckVersion(10101))

        ' With no service at the address in the settings, the message is the error.
        Dim Address As Object = IWeb_Connector.My.MySettings.Default("IWeb_Connector_IWeb_WebService")
        IWeb_Connector.My.MySettings.Default("IWeb_Connector_IWeb_WebService") = NoService & "/DesktopModules/IWeb/webservice.asmx"
        Try
            Using Window As IWeb_Form = OpenWindow("Basic")
                Dim Message As String = ReadMessageBox(AddressOf Window.btnCheckVersion.PerformClick)
                Assert.NotNull(Message)
                Assert.DoesNotContain("The IWeb version", Message)
            End Using
        Finally
            IWeb_Connector.My.MySettings.Default("IWeb_Connector_IWeb_WebService") = Address
        End Try
    End Sub

    ''' <summary>
    ''' Does what the user does and returns the text of the message box it shows, closing the box.
    ''' </summary>
    Private Function ReadMessageBox(ByVal UserAction As Action) As String
        Dim Message As String = Nothing
        Dim Timer As New Timer With {.Interval = 100}
        AddHandler Timer.Tick, Sub()
                                   For Each Box As Form In Application.OpenForms
                                       If Box.GetType().Name = "MessageBoxForm" Then
                                           Message = CStr(Box.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Box))
                                           Timer.Stop()
                                           Box.Close()
                                           Exit For
                                       End If
                                   Next
                               End Sub
        Timer.Start()
        UserAction()
        Timer.Dispose()
        Return Message
    End Function

    <Fact>
    Public Sub PortalsOnServerListsOneLineAPortal()
        Using Window As IWeb_Form = OpenWindow("Basic")
            Window.btnPortals.PerformClick()
            Assert.Equal("0 [IWeb Site]" & vbCrLf & "1 [Shop]" & vbCrLf, Window.lblPortals.Text)

            ' A website with no service replaces the list with the error.
            Window.txtWebsite.Text = NoService
            Window.btnPortals.PerformClick()
            Assert.DoesNotContain("[Shop]", Window.lblPortals.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EncryptAndUnEncryptGoBothWays()
        Using Window As IWeb_Form = OpenWindow("Encryption")
            Window.TextBox1.Text = "Hello IWeb + friends"
            Window.btnEncrypt.PerformClick()
            ' The service encrypts as the client's own IWebEncryption does.
            Assert.Equal(New IWebEncryption().Encryption("Hello IWeb + friends", "mykey"), Window.TextBox2.Text)

            Window.TextBox1.Text = Window.TextBox2.Text
            Window.btnUnEncrypt.PerformClick()
            Assert.Equal("Hello IWeb + friends", Window.TextBox2.Text)
        End Using
    End Sub

    <Fact>
    Public Sub UnEncryptOfPlainTextShowsTheError()
        Using Window As IWeb_Form = OpenWindow("Encryption")
            Window.TextBox1.Text = "not cipher text!"
            Window.btnUnEncrypt.PerformClick()
            Assert.Contains("Base-64", Window.TextBox2.Text)
        End Using
    End Sub

    <Fact>
    Public Sub GetUsersFillsTheGrid()
        Using Window As IWeb_Form = OpenWindow("Users")
            Window.btnGetUsers.PerformClick()
            Assert.Equal(3, Window.DataGridView1.Rows.Count)
            Assert.Equal("Test", Window.DataGridView1.Rows(0).Cells(1).Value)
            Assert.Equal("test@example.com", Window.DataGridView1.Rows(0).Cells(5).Value)

            ' A website with no service shows the error on this tab.
            Window.txtWebsite.Text = NoService
            Assert.False(String.IsNullOrEmpty(ReadMessageBox(AddressOf Window.btnGetUsers.PerformClick)))
        End Using
    End Sub

    <Fact>
    Public Sub EditingACellUpdatesTheUser()
        Using Window As IWeb_Form = OpenWindow("Users")
            Window.btnGetUsers.PerformClick()
            EditCell(Window, 2, 2, "Johnny Smith")

            Window.btnGetUsers.PerformClick()
            Assert.Equal("Johnny Smith", Window.DataGridView1.Rows(2).Cells(2).Value)

            ' Typing in the UserID cell does not point the row at another user.
            EditCell(Window, 2, 0, "2")
            EditCell(Window, 2, 2, "John Smith")
            Window.btnGetUsers.PerformClick()
            Assert.Equal("admin", Window.DataGridView1.Rows(1).Cells(1).Value)

            ' A refused or failed update shows on this tab.
            Window.txtPassword.Text = "wrong"
            Assert.Equal("The user was not updated", ReadMessageBox(Sub() EditCell(Window, 2, 2, "John Smith")))
            Window.txtWebsite.Text = NoService
            Assert.False(String.IsNullOrEmpty(ReadMessageBox(Sub() EditCell(Window, 2, 2, "John Smith"))))
        End Using

        ' A user made with no display name can be edited too.
        Assert.True(New IWeb.WebService().CreateAUser(1, "Test", "shop", False, New IWeb.UserInfo With {.Username = "bare", .Membership = New IWeb.UserMembership With {.Password = "bare"}}))
        Using Window As IWeb_Form = OpenWindow("Users")
            Window.txtPortal.Text = "1"
            Window.txtPassword.Text = "shop"
            Window.btnGetUsers.PerformClick()
            Dim Row As Integer = Window.DataGridView1.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells(1).Value) = "bare").Index
            EditCell(Window, Row, 3, "Barry")

            Window.btnGetUsers.PerformClick()
            Assert.Equal("Barry", Window.DataGridView1.Rows(Row).Cells(3).Value)
        End Using
    End Sub

    ''' <summary>
    ''' Types the text into the grid's cell, as a user edits it, if the cell can be edited.
    ''' </summary>
    Private Sub EditCell(ByVal Window As IWeb_Form, ByVal Row As Integer, ByVal Column As Integer, ByVal Text As String)
        Window.DataGridView1.CurrentCell = Window.DataGridView1.Rows(Row).Cells(Column)
        If Window.DataGridView1.BeginEdit(True) Then
            Window.DataGridView1.EditingControl.Text = Text
            Window.DataGridView1.EndEdit()
        End If
    End Sub
End Class
