<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogin))
        Me.grpUserLogin = New System.Windows.Forms.GroupBox()
        Me.chkPwd = New System.Windows.Forms.CheckBox()
        Me.txtPassWord = New System.Windows.Forms.TextBox()
        Me.txtUserID = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnChangePassward = New System.Windows.Forms.Button()
        Me.grpChangePassward = New System.Windows.Forms.GroupBox()
        Me.txtUserID1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtNewPassword = New System.Windows.Forms.TextBox()
        Me.txtOldPassword = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnLogin = New System.Windows.Forms.Button()
        Me.btnCancelLogin = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.grpUserLogin.SuspendLayout()
        Me.grpChangePassward.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpUserLogin
        '
        Me.grpUserLogin.BackColor = System.Drawing.Color.Transparent
        Me.grpUserLogin.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.grpUserLogin.Controls.Add(Me.chkPwd)
        Me.grpUserLogin.Controls.Add(Me.txtPassWord)
        Me.grpUserLogin.Controls.Add(Me.txtUserID)
        Me.grpUserLogin.Controls.Add(Me.Label2)
        Me.grpUserLogin.Controls.Add(Me.Label1)
        Me.grpUserLogin.Location = New System.Drawing.Point(5, 228)
        Me.grpUserLogin.Name = "grpUserLogin"
        Me.grpUserLogin.Size = New System.Drawing.Size(370, 68)
        Me.grpUserLogin.TabIndex = 0
        Me.grpUserLogin.TabStop = False
        '
        'chkPwd
        '
        Me.chkPwd.AutoSize = True
        Me.chkPwd.Location = New System.Drawing.Point(249, 44)
        Me.chkPwd.Name = "chkPwd"
        Me.chkPwd.Size = New System.Drawing.Size(15, 14)
        Me.chkPwd.TabIndex = 21
        Me.chkPwd.UseVisualStyleBackColor = True
        '
        'txtPassWord
        '
        Me.txtPassWord.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPassWord.Location = New System.Drawing.Point(131, 41)
        Me.txtPassWord.MaxLength = 25
        Me.txtPassWord.Name = "txtPassWord"
        Me.txtPassWord.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassWord.Size = New System.Drawing.Size(114, 20)
        Me.txtPassWord.TabIndex = 1
        '
        'txtUserID
        '
        Me.txtUserID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUserID.Location = New System.Drawing.Point(131, 16)
        Me.txtUserID.MaxLength = 25
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.Size = New System.Drawing.Size(114, 20)
        Me.txtUserID.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(51, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Password"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(51, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "User Name"
        '
        'btnChangePassward
        '
        Me.btnChangePassward.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnChangePassward.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChangePassward.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnChangePassward.Location = New System.Drawing.Point(224, 302)
        Me.btnChangePassward.Name = "btnChangePassward"
        Me.btnChangePassward.Size = New System.Drawing.Size(124, 23)
        Me.btnChangePassward.TabIndex = 0
        Me.btnChangePassward.Text = "&Set/Change Password"
        Me.btnChangePassward.UseVisualStyleBackColor = True
        '
        'grpChangePassward
        '
        Me.grpChangePassward.BackColor = System.Drawing.Color.Transparent
        Me.grpChangePassward.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.grpChangePassward.Controls.Add(Me.txtUserID1)
        Me.grpChangePassward.Controls.Add(Me.Label5)
        Me.grpChangePassward.Controls.Add(Me.Label4)
        Me.grpChangePassward.Controls.Add(Me.txtNewPassword)
        Me.grpChangePassward.Controls.Add(Me.txtOldPassword)
        Me.grpChangePassward.Controls.Add(Me.Label3)
        Me.grpChangePassward.Location = New System.Drawing.Point(13, 302)
        Me.grpChangePassward.Name = "grpChangePassward"
        Me.grpChangePassward.Size = New System.Drawing.Size(42, 24)
        Me.grpChangePassward.TabIndex = 0
        Me.grpChangePassward.TabStop = False
        Me.grpChangePassward.Visible = False
        '
        'txtUserID1
        '
        Me.txtUserID1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUserID1.Location = New System.Drawing.Point(131, 13)
        Me.txtUserID1.MaxLength = 25
        Me.txtUserID1.Name = "txtUserID1"
        Me.txtUserID1.Size = New System.Drawing.Size(114, 20)
        Me.txtUserID1.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(51, 13)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "User Name"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(48, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "New Password"
        '
        'txtNewPassword
        '
        Me.txtNewPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNewPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewPassword.ForeColor = System.Drawing.Color.BlueViolet
        Me.txtNewPassword.Location = New System.Drawing.Point(131, 66)
        Me.txtNewPassword.MaxLength = 25
        Me.txtNewPassword.Name = "txtNewPassword"
        Me.txtNewPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtNewPassword.Size = New System.Drawing.Size(114, 21)
        Me.txtNewPassword.TabIndex = 2
        '
        'txtOldPassword
        '
        Me.txtOldPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOldPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOldPassword.ForeColor = System.Drawing.Color.BlueViolet
        Me.txtOldPassword.Location = New System.Drawing.Point(131, 39)
        Me.txtOldPassword.MaxLength = 25
        Me.txtOldPassword.Name = "txtOldPassword"
        Me.txtOldPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtOldPassword.Size = New System.Drawing.Size(114, 21)
        Me.txtOldPassword.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(48, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Old Password"
        '
        'btnLogin
        '
        Me.btnLogin.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnLogin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLogin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnLogin.Location = New System.Drawing.Point(61, 302)
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.Size = New System.Drawing.Size(75, 23)
        Me.btnLogin.TabIndex = 2
        Me.btnLogin.Text = "&OK"
        Me.btnLogin.UseVisualStyleBackColor = True
        '
        'btnCancelLogin
        '
        Me.btnCancelLogin.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCancelLogin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelLogin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancelLogin.Location = New System.Drawing.Point(144, 302)
        Me.btnCancelLogin.Name = "btnCancelLogin"
        Me.btnCancelLogin.Size = New System.Drawing.Size(75, 23)
        Me.btnCancelLogin.TabIndex = 3
        Me.btnCancelLogin.Text = "&Cancel"
        Me.btnCancelLogin.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.grpChangePassward)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.grpUserLogin)
        Me.GroupBox1.Controls.Add(Me.btnLogin)
        Me.GroupBox1.Controls.Add(Me.btnCancelLogin)
        Me.GroupBox1.Controls.Add(Me.btnChangePassward)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(387, 329)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.SplashScreen
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(2, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(382, 214)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'frmLogin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(387, 329)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TaxPro IT - User Login"
        Me.grpUserLogin.ResumeLayout(False)
        Me.grpUserLogin.PerformLayout()
        Me.grpChangePassward.ResumeLayout(False)
        Me.grpChangePassward.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpUserLogin As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPassWord As System.Windows.Forms.TextBox
    Friend WithEvents txtUserID As System.Windows.Forms.TextBox
    Friend WithEvents btnChangePassward As System.Windows.Forms.Button
    Friend WithEvents grpChangePassward As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNewPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtOldPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnLogin As System.Windows.Forms.Button
    Friend WithEvents btnCancelLogin As System.Windows.Forms.Button
    Friend WithEvents chkPwd As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtUserID1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

End Class
