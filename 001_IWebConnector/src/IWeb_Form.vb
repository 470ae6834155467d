' Windows form for exercising a remote web service by hand. Each button reads the connection
' fields (site, portal, username, password, key), points the shared proxy at the derived URL,
' calls one service method, and shows either the reply or the exception message. Users fetched
' into the grid can be edited in place. Finishing an edit in any column after the first posts that
' whole row back as one user record.
Imports System.Web
Imports IWeb_Connector.IWeb
Public Class IWeb_Form
    ''' <summary>
    ''' One proxy instance is shared by every handler. Each handler that calls it first assigns Url
    ''' from the current site box, so a changed site takes effect on the next click.
    ''' </summary>
    Private IWeb As New IWeb_Connector.IWeb.WebService

#Region " Methods "
    Public ReadOnly Property WebserviceURL() As String
        Get
            ' Appends a fixed path to whatever was typed. Nothing trims a trailing slash, so a
            ' site entered with one ends up with a doubled slash.
            Return txtWebsite.Text & "/DesktopModules/IWeb/webservice.asmx"
        End Get
    End Property

    Public ReadOnly Property Password() As String
        Get
            Dim myPassword As String = ""
            ' Every service call that sends this password also sends this checkbox as its
            ' encrypted flag, keeping the two in step.
            If chkEncrypted.Checked Then
                Dim IWebEncryption As New IWebEncryption
                myPassword = IWebEncryption.Encryption(txtPassword.Text, txtKey.Text)
                ' The encrypted text is URL-encoded before it is sent, the same encoding
                ' btnUnEncrypt applies to its input.
                myPassword = HttpUtility.UrlEncode(myPassword)
            Else
                myPassword = txtPassword.Text
            End If
            Return myPassword
        End Get
    End Property

#End Region

#Region " Private Methods "
    Private Sub btnGetUsername_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetUsername.Click
        IWeb.Url = WebserviceURL
        Try
            ' CInt throws on a non-numeric portal box, and the catch then shows that message in
            ' place of a user name.
            lblGetUserName.Text = IWeb.GetUserName(CInt(txtPortal.Text), txtUsername.Text, Password, chkEncrypted.Checked)
        Catch ex As Exception
            lblGetUserName.Text = ex.Message
        End Try
    End Sub

    Private Sub btnEncrypt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEncrypt.Click
        IWeb.Url = WebserviceURL
        ' Make sure the url matches your url in your references

        Try
            ' The reply is URL-decoded before display.
            TextBox2.Text = HttpUtility.UrlDecode(IWeb.EncryptData(TextBox1.Text, txtKey.Text))
        Catch ex As Exception
            TextBox2.Text = ex.Message
        End Try
    End Sub
    Private Sub btnUnEncrypt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnEncrypt.Click
        IWeb.Url = WebserviceURL
        ' Make sure the url matches your url in your references

        Try
            ' The input is URL-encoded before sending and the reply is URL-decoded, matching the
            ' encode step the Password property applies after encryption.
            TextBox2.Text = HttpUtility.UrlDecode(IWeb.UnEncryptData(HttpUtility.UrlEncode(TextBox1.Text), txtKey.Text))
        Catch ex As Exception
            TextBox2.Text = ex.Message
        End Try
    End Sub

    Private Sub btnGetVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetVersion.Click
        Try
            ' Unlike the other handlers, this one assigns no proxy Url and relies only on
            ' IWebVersion.
            Dim hostversion As IWebVersion_Info = IWebVersion.GetVersion
            lblGetVersion.Text = "Version: " & hostversion.VersionName & " (" & hostversion.VersionNumber.ToString() & ")"
        Catch ex As Exception
            lblGetVersion.Text = ex.Message
        End Try
    End Sub
    Private Sub btnPortals_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPortals.Click
        Dim i As Integer = 0
        Dim sPortalList As String = ""

        Try
            IWeb.Url = WebserviceURL
            ' The reply is read as a flat comma list alternating ID then name. For example,
            ' "0,Main,1,Shop" becomes the lines "0 [Main]" and "1 [Shop]". An odd element count
            ' sends PortalList(i + 1) out of range on the last step, and the catch then replaces
            ' the label with the exception text.
            Dim PortalList As Array = IWeb.PortalsOnServer.Split(","c)
            For i = 0 To PortalList.Length - 1 Step 2
                Dim PortalID As String = PortalList(i).ToString
                Dim PortalName As String = PortalList(i + 1).ToString
                Dim sPortal As String = PortalID & " [" & PortalName & "]"
                sPortalList &= sPortal & vbCrLf
            Next
            lblPortals.Text = sPortalList
        Catch ex As Exception
            lblPortals.Text = ex.Message
        End Try
    End Sub
    Private Sub btnCheckVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckVersion.Click
        Try
            ' A False result and a thrown exception both end in a message box, the latter showing
            ' the exception text.
            If IWebVersion.CheckVersion(10100) Then
                MessageBox.Show("The IWeb version on the server is correct")
            Else
                MessageBox.Show("The IWeb version on the server is too low")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnGetUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetUsers.Click
        IWeb.Url = WebserviceURL
        ' Make sure the url matches your url in your references

        Try
            Dim userlist() As IWeb_Connector.IWeb.UserInfo
            userlist = IWeb.GetAllUsers(CInt(txtPortal.Text), txtUsername.Text, Password, chkEncrypted.Checked)
            ' The array is bound directly. The edit handler below reads each row back by cell
            ' index 0 through 5.
            DataGridView1.DataSource = userlist
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub DataGridViewCellEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        ' Column 0 holds the UserID that identifies the record, so it is read-only and sends nothing.
        If e.ColumnIndex > 0 Then
            Try
                IWeb.Url = WebserviceURL
                ' Make sure the url matches your url in your references

                Dim dgvCellCol As System.Windows.Forms.DataGridViewCellCollection = DataGridView1.Rows(e.RowIndex).Cells
                ' If you want to update the rec by looking at all cells, you could create an array as you loop through the columns

                ' This update's one record
                Dim UserData As New IWeb_Connector.IWeb.UserInfo
                ' Cells are read by Index, which follows the designer order. Users reordering
                ' columns only changes DisplayIndex. An empty cell is sent as an empty string.
                UserData.UserID = CInt(dgvCellCol.Item(0).Value)
                UserData.Username = Convert.ToString(dgvCellCol.Item(1).Value)
                UserData.DisplayName = Convert.ToString(dgvCellCol.Item(2).Value)
                UserData.FirstName = Convert.ToString(dgvCellCol.Item(3).Value)
                UserData.LastName = Convert.ToString(dgvCellCol.Item(4).Value)
                UserData.Email = Convert.ToString(dgvCellCol.Item(5).Value)

                ' Update the record...
                If Not IWeb.UpdateAUser(CInt(txtPortal.Text), txtUsername.Text, Password, chkEncrypted.Checked, UserData) Then
                    MessageBox.Show("The user was not updated")
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            ' An edit to column 0 makes no request and only repaints the grid.
            DataGridView1.Refresh()
        End If
    End Sub
#End Region

End Class
