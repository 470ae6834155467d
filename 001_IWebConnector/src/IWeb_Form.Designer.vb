Imports System.Web
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IWeb_Form
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.btnGetUsername = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.btnEncrypt = New System.Windows.Forms.Button
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnUnEncrypt = New System.Windows.Forms.Button
        Me.txtWebsite = New System.Windows.Forms.TextBox
        Me.lblWebsite = New System.Windows.Forms.Label
        Me.txtUsername = New System.Windows.Forms.TextBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.chkEncrypted = New System.Windows.Forms.CheckBox
        Me.txtPortal = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtKey = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.Users = New System.Windows.Forms.TabPage
        Me.btnGetUsers = New System.Windows.Forms.Button
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.UserInfoBindingSource = New System.Windows.Forms.BindingSource(Me.components)

        Me.Basic = New System.Windows.Forms.TabPage
        Me.lblPortals = New System.Windows.Forms.Label
        Me.btnPortals = New System.Windows.Forms.Button
        Me.lblGetVersion = New System.Windows.Forms.Label
        Me.btnGetVersion = New System.Windows.Forms.Button
        Me.lblGetUserName = New System.Windows.Forms.Label
        Me.Encryption = New System.Windows.Forms.TabPage
        Me.btnCheckVersion = New System.Windows.Forms.Button
        Me.UserIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UsernameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DisplayNameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FirstNameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LastNameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EmailDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn

        Me.TabControl1.SuspendLayout()
        Me.Users.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UserInfoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Basic.SuspendLayout()
        Me.Encryption.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnGetUsername
        '
        Me.btnGetUsername.Location = New System.Drawing.Point(9, 28)
        Me.btnGetUsername.Name = "btnGetUsername"
        Me.btnGetUsername.Size = New System.Drawing.Size(120, 23)
        Me.btnGetUsername.TabIndex = 0
        Me.btnGetUsername.Text = "Get Username"
        Me.btnGetUsername.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(340, 341)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 13)
        Me.Label1.TabIndex = 1
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(86, 15)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 20)
        Me.TextBox1.TabIndex = 2
        '
        'btnEncrypt
        '
        Me.btnEncrypt.Location = New System.Drawing.Point(9, 78)
        Me.btnEncrypt.Name = "btnEncrypt"
        Me.btnEncrypt.Size = New System.Drawing.Size(75, 23)
        Me.btnEncrypt.TabIndex = 3
        Me.btnEncrypt.Text = "Encrypt"
        Me.btnEncrypt.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(86, 42)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(100, 20)
        Me.TextBox2.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Send data"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Response"
        '
        'btnUnEncrypt
        '
        Me.btnUnEncrypt.Location = New System.Drawing.Point(91, 77)
        Me.btnUnEncrypt.Name = "btnUnEncrypt"
        Me.btnUnEncrypt.Size = New System.Drawing.Size(75, 23)
        Me.btnUnEncrypt.TabIndex = 7
        Me.btnUnEncrypt.Text = "Un-Encrypt"
        Me.btnUnEncrypt.UseVisualStyleBackColor = True
        '
        'txtWebsite
        '
        Me.txtWebsite.Location = New System.Drawing.Point(124, 36)
        Me.txtWebsite.Name = "txtWebsite"
        Me.txtWebsite.Size = New System.Drawing.Size(234, 20)
        Me.txtWebsite.TabIndex = 8
        Me.txtWebsite.Text = "http://localhost/DotNetNuke_IWeb"
        '
        'lblWebsite
        '
        Me.lblWebsite.AutoSize = True
        Me.lblWebsite.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebsite.Location = New System.Drawing.Point(8, 39)
        Me.lblWebsite.Name = "lblWebsite"
        Me.lblWebsite.Size = New System.Drawing.Size(63, 17)
        Me.lblWebsite.TabIndex = 9
        Me.lblWebsite.Text = "Website:"
        '
        'txtUsername
        '
        Me.txtUsername.Location = New System.Drawing.Point(124, 102)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(100, 20)
        Me.txtUsername.TabIndex = 10
        Me.txtUsername.Text = "Test"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(124, 128)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(100, 20)
        Me.txtPassword.TabIndex = 11
        Me.txtPassword.Text = "password"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 17)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "User Name:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 131)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 17)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Password:"
        '
        'chkEncrypted
        '
        Me.chkEncrypted.AutoSize = True
        Me.chkEncrypted.Location = New System.Drawing.Point(230, 158)
        Me.chkEncrypted.Name = "chkEncrypted"
        Me.chkEncrypted.Size = New System.Drawing.Size(123, 17)
        Me.chkEncrypted.TabIndex = 14
        Me.chkEncrypted.Text = "Encrypted Password"
        Me.chkEncrypted.UseVisualStyleBackColor = True
        '
        'txtPortal
        '
        Me.txtPortal.Location = New System.Drawing.Point(124, 62)
        Me.txtPortal.Name = "txtPortal"
        Me.txtPortal.Size = New System.Drawing.Size(34, 20)
        Me.txtPortal.TabIndex = 15
        Me.txtPortal.Text = "0"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 65)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 17)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Portal #:"
        '
        'txtKey
        '
        Me.txtKey.Location = New System.Drawing.Point(124, 154)
        Me.txtKey.Name = "txtKey"
        Me.txtKey.Size = New System.Drawing.Size(100, 20)
        Me.txtKey.TabIndex = 17
        Me.txtKey.Text = "mykey"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 157)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(107, 17)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Encryption Key:"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Users)
        Me.TabControl1.Controls.Add(Me.Basic)
        Me.TabControl1.Controls.Add(Me.Encryption)
        Me.TabControl1.Location = New System.Drawing.Point(12, 192)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(501, 253)
        Me.TabControl1.TabIndex = 19
        '
        'Users
        '
        Me.Users.Controls.Add(Me.btnGetUsers)
        Me.Users.Controls.Add(Me.DataGridView1)
        Me.Users.Location = New System.Drawing.Point(4, 22)
        Me.Users.Name = "Users"
        Me.Users.Padding = New System.Windows.Forms.Padding(3)
        Me.Users.Size = New System.Drawing.Size(493, 227)
        Me.Users.TabIndex = 2
        Me.Users.Text = "Users"
        Me.Users.UseVisualStyleBackColor = True
        '
        'btnGetUsers
        '
        Me.btnGetUsers.Location = New System.Drawing.Point(7, 2)
        Me.btnGetUsers.Name = "btnGetUsers"
        Me.btnGetUsers.Size = New System.Drawing.Size(75, 23)
        Me.btnGetUsers.TabIndex = 1
        Me.btnGetUsers.Text = "Get Users"
        Me.btnGetUsers.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.UserIDDataGridViewTextBoxColumn, Me.UsernameDataGridViewTextBoxColumn, Me.DisplayNameDataGridViewTextBoxColumn, Me.FirstNameDataGridViewTextBoxColumn, Me.LastNameDataGridViewTextBoxColumn, Me.EmailDataGridViewTextBoxColumn})
        Me.DataGridView1.DataSource = Me.UserInfoBindingSource
        Me.DataGridView1.Location = New System.Drawing.Point(4, 31)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(483, 171)
        Me.DataGridView1.TabIndex = 0
        '
        'UserInfoBindingSource
        '
        Me.UserInfoBindingSource.DataSource = GetType(IWeb_Connector.IWeb.UserInfo)
        '
        'Basic
        '
        Me.Basic.Controls.Add(Me.lblPortals)
        Me.Basic.Controls.Add(Me.btnPortals)
        Me.Basic.Controls.Add(Me.lblGetVersion)
        Me.Basic.Controls.Add(Me.btnGetVersion)
        Me.Basic.Controls.Add(Me.lblGetUserName)
        Me.Basic.Controls.Add(Me.btnGetUsername)
        Me.Basic.Location = New System.Drawing.Point(4, 22)
        Me.Basic.Name = "Basic"
        Me.Basic.Padding = New System.Windows.Forms.Padding(3)
        Me.Basic.Size = New System.Drawing.Size(493, 227)
        Me.Basic.TabIndex = 0
        Me.Basic.Text = "Basic"
        Me.Basic.UseVisualStyleBackColor = True
        '
        'lblPortals
        '
        Me.lblPortals.AutoSize = True
        Me.lblPortals.Location = New System.Drawing.Point(136, 110)
        Me.lblPortals.Name = "lblPortals"
        Me.lblPortals.Size = New System.Drawing.Size(0, 13)
        Me.lblPortals.TabIndex = 5
        '
        'btnPortals
        '
        Me.btnPortals.Location = New System.Drawing.Point(9, 110)
        Me.btnPortals.Name = "btnPortals"
        Me.btnPortals.Size = New System.Drawing.Size(120, 23)
        Me.btnPortals.TabIndex = 4
        Me.btnPortals.Text = "Portals On Server"
        Me.btnPortals.UseVisualStyleBackColor = True
        '
        'lblGetVersion
        '
        Me.lblGetVersion.AutoSize = True
        Me.lblGetVersion.Location = New System.Drawing.Point(91, 79)
        Me.lblGetVersion.Name = "lblGetVersion"
        Me.lblGetVersion.Size = New System.Drawing.Size(0, 13)
        Me.lblGetVersion.TabIndex = 3
        '
        'btnGetVersion
        '
        Me.btnGetVersion.Location = New System.Drawing.Point(9, 70)
        Me.btnGetVersion.Name = "btnGetVersion"
        Me.btnGetVersion.Size = New System.Drawing.Size(75, 23)
        Me.btnGetVersion.TabIndex = 2
        Me.btnGetVersion.Text = "Get Version"
        Me.btnGetVersion.UseVisualStyleBackColor = True
        '
        'lblGetUserName
        '
        Me.lblGetUserName.AutoSize = True
        Me.lblGetUserName.Location = New System.Drawing.Point(148, 37)
        Me.lblGetUserName.Name = "lblGetUserName"
        Me.lblGetUserName.Size = New System.Drawing.Size(0, 13)
        Me.lblGetUserName.TabIndex = 1
        '
        'Encryption
        '
        Me.Encryption.Controls.Add(Me.TextBox2)
        Me.Encryption.Controls.Add(Me.TextBox1)
        Me.Encryption.Controls.Add(Me.btnEncrypt)
        Me.Encryption.Controls.Add(Me.Label2)
        Me.Encryption.Controls.Add(Me.Label3)
        Me.Encryption.Controls.Add(Me.btnUnEncrypt)
        Me.Encryption.Location = New System.Drawing.Point(4, 22)
        Me.Encryption.Name = "Encryption"
        Me.Encryption.Padding = New System.Windows.Forms.Padding(3)
        Me.Encryption.Size = New System.Drawing.Size(493, 227)
        Me.Encryption.TabIndex = 1
        Me.Encryption.Text = "Encryption"
        Me.Encryption.UseVisualStyleBackColor = True
        '
        'btnCheckVersion
        '
        Me.btnCheckVersion.Location = New System.Drawing.Point(375, 36)
        Me.btnCheckVersion.Name = "btnCheckVersion"
        Me.btnCheckVersion.Size = New System.Drawing.Size(101, 19)
        Me.btnCheckVersion.TabIndex = 20
        Me.btnCheckVersion.Text = "Check Version"
        Me.btnCheckVersion.UseVisualStyleBackColor = True
        '
        'UserIDDataGridViewTextBoxColumn
        '
        Me.UserIDDataGridViewTextBoxColumn.DataPropertyName = "UserID"
        Me.UserIDDataGridViewTextBoxColumn.HeaderText = "UserID"
        Me.UserIDDataGridViewTextBoxColumn.Name = "UserIDDataGridViewTextBoxColumn"
        Me.UserIDDataGridViewTextBoxColumn.ReadOnly = True
        '
        'UsernameDataGridViewTextBoxColumn
        '
        Me.UsernameDataGridViewTextBoxColumn.DataPropertyName = "Username"
        Me.UsernameDataGridViewTextBoxColumn.HeaderText = "Username"
        Me.UsernameDataGridViewTextBoxColumn.Name = "UsernameDataGridViewTextBoxColumn"
        '
        'DisplayNameDataGridViewTextBoxColumn
        '
        Me.DisplayNameDataGridViewTextBoxColumn.DataPropertyName = "DisplayName"
        Me.DisplayNameDataGridViewTextBoxColumn.HeaderText = "DisplayName"
        Me.DisplayNameDataGridViewTextBoxColumn.Name = "DisplayNameDataGridViewTextBoxColumn"
        '
        'FirstNameDataGridViewTextBoxColumn
        '
        Me.FirstNameDataGridViewTextBoxColumn.DataPropertyName = "FirstName"
        Me.FirstNameDataGridViewTextBoxColumn.HeaderText = "FirstName"
        Me.FirstNameDataGridViewTextBoxColumn.Name = "FirstNameDataGridViewTextBoxColumn"
        '
        'LastNameDataGridViewTextBoxColumn
        '
        Me.LastNameDataGridViewTextBoxColumn.DataPropertyName = "LastName"
        Me.LastNameDataGridViewTextBoxColumn.HeaderText = "LastName"
        Me.LastNameDataGridViewTextBoxColumn.Name = "LastNameDataGridViewTextBoxColumn"
        '
        'EmailDataGridViewTextBoxColumn
        '
        Me.EmailDataGridViewTextBoxColumn.DataPropertyName = "Email"
        Me.EmailDataGridViewTextBoxColumn.HeaderText = "Email"
        Me.EmailDataGridViewTextBoxColumn.Name = "EmailDataGridViewTextBoxColumn"
        '
        'IWeb_Form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(544, 466)
        Me.Controls.Add(Me.btnCheckVersion)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtKey)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtPortal)
        Me.Controls.Add(Me.chkEncrypted)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.txtUsername)
        Me.Controls.Add(Me.lblWebsite)
        Me.Controls.Add(Me.txtWebsite)
        Me.Controls.Add(Me.Label1)
        Me.Name = "IWeb_Form"
        Me.Text = "IWeb Connector"
        Me.TabControl1.ResumeLayout(False)
        Me.Users.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UserInfoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Basic.ResumeLayout(False)
        Me.Basic.PerformLayout()
        Me.Encryption.ResumeLayout(False)
        Me.Encryption.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnGetUsername As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents btnEncrypt As System.Windows.Forms.Button
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnUnEncrypt As System.Windows.Forms.Button
    Friend WithEvents txtWebsite As System.Windows.Forms.TextBox
    Friend WithEvents lblWebsite As System.Windows.Forms.Label
    Friend WithEvents txtUsername As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkEncrypted As System.Windows.Forms.CheckBox
    Friend WithEvents txtPortal As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtKey As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Basic As System.Windows.Forms.TabPage
    Friend WithEvents Encryption As System.Windows.Forms.TabPage
    Friend WithEvents lblGetUserName As System.Windows.Forms.Label
    Friend WithEvents btnGetVersion As System.Windows.Forms.Button
    Friend WithEvents lblGetVersion As System.Windows.Forms.Label
    Friend WithEvents btnPortals As System.Windows.Forms.Button
    Friend WithEvents lblPortals As System.Windows.Forms.Label
    Friend WithEvents btnCheckVersion As System.Windows.Forms.Button
    Friend WithEvents Users As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents btnGetUsers As System.Windows.Forms.Button
    Friend WithEvents UserInfoBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents UserIDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UsernameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DisplayNameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FirstNameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LastNameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EmailDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
