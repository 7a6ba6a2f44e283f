Partial Class frmApplicationSetting
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmApplicationSetting))
        Me.grpDataBaseSetting = New System.Windows.Forms.GroupBox()
        Me.grpMySql = New System.Windows.Forms.GroupBox()
        Me.txtpwd = New System.Windows.Forms.TextBox()
        Me.chkpwd = New System.Windows.Forms.CheckBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtMySqlDumpFilePath = New System.Windows.Forms.TextBox()
        Me.txtMachineNameMySql = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtSharedPathMySql = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtMySqlInstance = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.btnCreateDatabaseMySql = New System.Windows.Forms.Button()
        Me.btnMySQLOk = New System.Windows.Forms.Button()
        Me.btnTestConnectionMySql = New System.Windows.Forms.Button()
        Me.txtMySQLPort = New System.Windows.Forms.TextBox()
        Me.txtMySQLPwd = New System.Windows.Forms.TextBox()
        Me.txtMySQLUserID = New System.Windows.Forms.TextBox()
        Me.chkCloudServer = New System.Windows.Forms.CheckBox()
        Me.txtMySQLDBName = New System.Windows.Forms.TextBox()
        Me.txtMySQLHost = New System.Windows.Forms.TextBox()
        Me.txtMySQLConString = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.grpSystemReq2 = New System.Windows.Forms.GroupBox()
        Me.lblCR2008Status2 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblOSPlatForm2 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblSQLStudio2012Link64 = New System.Windows.Forms.LinkLabel()
        Me.lnkSQL2012Status = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblSQLStudio2012Link32 = New System.Windows.Forms.LinkLabel()
        Me.lnkSQL201232Bit = New System.Windows.Forms.LinkLabel()
        Me.lblSQLStudio2012Status = New System.Windows.Forms.Label()
        Me.lnkSQL201264Bit = New System.Windows.Forms.LinkLabel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblCR2008Link322 = New System.Windows.Forms.LinkLabel()
        Me.lblCR2008Link642 = New System.Windows.Forms.LinkLabel()
        Me.btnSingleUser = New System.Windows.Forms.Button()
        Me.chkMySql = New System.Windows.Forms.CheckBox()
        Me.chkSaveFileDB = New System.Windows.Forms.CheckBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.grpSystemReq1 = New System.Windows.Forms.GroupBox()
        Me.lblSQLStudio2005Link64 = New System.Windows.Forms.LinkLabel()
        Me.lblSQLStudio2005Link32 = New System.Windows.Forms.LinkLabel()
        Me.lblSQLStudio2005Status = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblCR2008Status = New System.Windows.Forms.Label()
        Me.lnkSQL2005Status = New System.Windows.Forms.Label()
        Me.lnkSQL200564Bit = New System.Windows.Forms.LinkLabel()
        Me.lnkSQL200532Bit = New System.Windows.Forms.LinkLabel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblOSPlatForm1 = New System.Windows.Forms.Label()
        Me.lblCR2008Link64 = New System.Windows.Forms.LinkLabel()
        Me.lblCR2008Link32 = New System.Windows.Forms.LinkLabel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtUserID = New System.Windows.Forms.TextBox()
        Me.chkInstanceName = New System.Windows.Forms.CheckBox()
        Me.btnNewUser = New System.Windows.Forms.Button()
        Me.btnRepairDataBase = New System.Windows.Forms.Button()
        Me.chkAnotherDataBase = New System.Windows.Forms.CheckBox()
        Me.btnPatch = New System.Windows.Forms.Button()
        Me.lblSQLVersion = New System.Windows.Forms.Label()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.txtSharedPath = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtMachineName = New System.Windows.Forms.TextBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnCreateDatabaseList = New System.Windows.Forms.Button()
        Me.btnTestConnection = New System.Windows.Forms.Button()
        Me.txtConnectionString = New System.Windows.Forms.TextBox()
        Me.cboAuthenticationMode = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtServerNameWithInstance = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboInstanceName = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkStaticIP = New System.Windows.Forms.CheckBox()
        Me.grbFreeRegistration = New System.Windows.Forms.GroupBox()
        Me.txtLog = New System.Windows.Forms.TextBox()
        Me.grpClientInfo = New System.Windows.Forms.GroupBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.cboState = New System.Windows.Forms.ComboBox()
        Me.txtClientName = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtClientPassword = New System.Windows.Forms.TextBox()
        Me.txtClientCity = New System.Windows.Forms.TextBox()
        Me.btnExistingUser = New System.Windows.Forms.Button()
        Me.btnVerifyOTP = New System.Windows.Forms.Button()
        Me.txtOTP = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.btnRegisterForFreeLicenseAndSendOTP = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.mskMobileNo = New System.Windows.Forms.MaskedTextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.cboSQLServerType = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.grpDataBaseSetting.SuspendLayout()
        Me.grpMySql.SuspendLayout()
        Me.grpSystemReq2.SuspendLayout()
        Me.grpSystemReq1.SuspendLayout()
        Me.grbFreeRegistration.SuspendLayout()
        Me.grpClientInfo.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpDataBaseSetting
        '
        Me.grpDataBaseSetting.BackColor = System.Drawing.Color.Transparent
        Me.grpDataBaseSetting.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.grpDataBaseSetting.Controls.Add(Me.grpMySql)
        Me.grpDataBaseSetting.Controls.Add(Me.grpSystemReq2)
        Me.grpDataBaseSetting.Controls.Add(Me.btnSingleUser)
        Me.grpDataBaseSetting.Controls.Add(Me.chkMySql)
        Me.grpDataBaseSetting.Controls.Add(Me.chkSaveFileDB)
        Me.grpDataBaseSetting.Controls.Add(Me.Label27)
        Me.grpDataBaseSetting.Controls.Add(Me.grpSystemReq1)
        Me.grpDataBaseSetting.Controls.Add(Me.Label7)
        Me.grpDataBaseSetting.Controls.Add(Me.txtPassword)
        Me.grpDataBaseSetting.Controls.Add(Me.Label6)
        Me.grpDataBaseSetting.Controls.Add(Me.txtUserID)
        Me.grpDataBaseSetting.Controls.Add(Me.chkInstanceName)
        Me.grpDataBaseSetting.Controls.Add(Me.btnNewUser)
        Me.grpDataBaseSetting.Controls.Add(Me.btnRepairDataBase)
        Me.grpDataBaseSetting.Controls.Add(Me.chkAnotherDataBase)
        Me.grpDataBaseSetting.Controls.Add(Me.btnPatch)
        Me.grpDataBaseSetting.Controls.Add(Me.lblSQLVersion)
        Me.grpDataBaseSetting.Controls.Add(Me.btnBrowse)
        Me.grpDataBaseSetting.Controls.Add(Me.txtSharedPath)
        Me.grpDataBaseSetting.Controls.Add(Me.Label9)
        Me.grpDataBaseSetting.Controls.Add(Me.txtMachineName)
        Me.grpDataBaseSetting.Controls.Add(Me.btnCancel)
        Me.grpDataBaseSetting.Controls.Add(Me.btnOk)
        Me.grpDataBaseSetting.Controls.Add(Me.Label8)
        Me.grpDataBaseSetting.Controls.Add(Me.btnCreateDatabaseList)
        Me.grpDataBaseSetting.Controls.Add(Me.btnTestConnection)
        Me.grpDataBaseSetting.Controls.Add(Me.txtConnectionString)
        Me.grpDataBaseSetting.Controls.Add(Me.cboAuthenticationMode)
        Me.grpDataBaseSetting.Controls.Add(Me.Label5)
        Me.grpDataBaseSetting.Controls.Add(Me.txtServerNameWithInstance)
        Me.grpDataBaseSetting.Controls.Add(Me.Label2)
        Me.grpDataBaseSetting.Controls.Add(Me.cboInstanceName)
        Me.grpDataBaseSetting.Controls.Add(Me.Label1)
        Me.grpDataBaseSetting.Controls.Add(Me.chkStaticIP)
        Me.grpDataBaseSetting.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDataBaseSetting.ForeColor = System.Drawing.Color.Maroon
        Me.grpDataBaseSetting.Location = New System.Drawing.Point(4, 7)
        Me.grpDataBaseSetting.Margin = New System.Windows.Forms.Padding(4)
        Me.grpDataBaseSetting.Name = "grpDataBaseSetting"
        Me.grpDataBaseSetting.Padding = New System.Windows.Forms.Padding(4)
        Me.grpDataBaseSetting.Size = New System.Drawing.Size(1037, 644)
        Me.grpDataBaseSetting.TabIndex = 0
        Me.grpDataBaseSetting.TabStop = False
        Me.grpDataBaseSetting.Text = "Database Setting"
        '
        'grpMySql
        '
        Me.grpMySql.Controls.Add(Me.txtpwd)
        Me.grpMySql.Controls.Add(Me.chkpwd)
        Me.grpMySql.Controls.Add(Me.Label37)
        Me.grpMySql.Controls.Add(Me.txtMySqlDumpFilePath)
        Me.grpMySql.Controls.Add(Me.txtMachineNameMySql)
        Me.grpMySql.Controls.Add(Me.Label36)
        Me.grpMySql.Controls.Add(Me.txtSharedPathMySql)
        Me.grpMySql.Controls.Add(Me.Label35)
        Me.grpMySql.Controls.Add(Me.txtMySqlInstance)
        Me.grpMySql.Controls.Add(Me.Label34)
        Me.grpMySql.Controls.Add(Me.btnCreateDatabaseMySql)
        Me.grpMySql.Controls.Add(Me.btnMySQLOk)
        Me.grpMySql.Controls.Add(Me.btnTestConnectionMySql)
        Me.grpMySql.Controls.Add(Me.txtMySQLPort)
        Me.grpMySql.Controls.Add(Me.txtMySQLPwd)
        Me.grpMySql.Controls.Add(Me.txtMySQLUserID)
        Me.grpMySql.Controls.Add(Me.chkCloudServer)
        Me.grpMySql.Controls.Add(Me.txtMySQLDBName)
        Me.grpMySql.Controls.Add(Me.txtMySQLHost)
        Me.grpMySql.Controls.Add(Me.txtMySQLConString)
        Me.grpMySql.Controls.Add(Me.Label33)
        Me.grpMySql.Controls.Add(Me.Label32)
        Me.grpMySql.Controls.Add(Me.Label31)
        Me.grpMySql.Controls.Add(Me.Label30)
        Me.grpMySql.Controls.Add(Me.Label29)
        Me.grpMySql.Controls.Add(Me.Label28)
        Me.grpMySql.Location = New System.Drawing.Point(44, 105)
        Me.grpMySql.Margin = New System.Windows.Forms.Padding(4)
        Me.grpMySql.Name = "grpMySql"
        Me.grpMySql.Padding = New System.Windows.Forms.Padding(4)
        Me.grpMySql.Size = New System.Drawing.Size(935, 351)
        Me.grpMySql.TabIndex = 37
        Me.grpMySql.TabStop = False
        Me.grpMySql.Text = "My SQL Connection String"
        Me.grpMySql.Visible = False
        '
        'txtpwd
        '
        Me.txtpwd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpwd.Location = New System.Drawing.Point(786, 36)
        Me.txtpwd.Margin = New System.Windows.Forms.Padding(4)
        Me.txtpwd.MaxLength = 50
        Me.txtpwd.Name = "txtpwd"
        Me.txtpwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtpwd.Size = New System.Drawing.Size(120, 26)
        Me.txtpwd.TabIndex = 42
        Me.ToolTip1.SetToolTip(Me.txtpwd, "enter password and press enter key.")
        Me.txtpwd.Visible = False
        '
        'chkpwd
        '
        Me.chkpwd.AutoSize = True
        Me.chkpwd.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkpwd.Location = New System.Drawing.Point(744, 40)
        Me.chkpwd.Margin = New System.Windows.Forms.Padding(4)
        Me.chkpwd.Name = "chkpwd"
        Me.chkpwd.Size = New System.Drawing.Size(18, 17)
        Me.chkpwd.TabIndex = 41
        Me.ToolTip1.SetToolTip(Me.chkpwd, "Show Details")
        Me.chkpwd.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(35, 461)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(174, 17)
        Me.Label37.TabIndex = 40
        Me.Label37.Text = "MySQL Dump File Path"
        '
        'txtMySqlDumpFilePath
        '
        Me.txtMySqlDumpFilePath.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMySqlDumpFilePath.Location = New System.Drawing.Point(257, 457)
        Me.txtMySqlDumpFilePath.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMySqlDumpFilePath.MaxLength = 50
        Me.txtMySqlDumpFilePath.Name = "txtMySqlDumpFilePath"
        Me.txtMySqlDumpFilePath.Size = New System.Drawing.Size(475, 26)
        Me.txtMySqlDumpFilePath.TabIndex = 39
        '
        'txtMachineNameMySql
        '
        Me.txtMachineNameMySql.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMachineNameMySql.Location = New System.Drawing.Point(263, 269)
        Me.txtMachineNameMySql.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMachineNameMySql.Name = "txtMachineNameMySql"
        Me.txtMachineNameMySql.Size = New System.Drawing.Size(474, 23)
        Me.txtMachineNameMySql.TabIndex = 38
        Me.ToolTip1.SetToolTip(Me.txtMachineNameMySql, "Enter the Name of Machin which is being register of Licensing")
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.ForeColor = System.Drawing.Color.Maroon
        Me.Label36.Location = New System.Drawing.Point(32, 273)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(224, 17)
        Me.Label36.TabIndex = 37
        Me.Label36.Text = "Machine Name for Licensing *"
        '
        'txtSharedPathMySql
        '
        Me.txtSharedPathMySql.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSharedPathMySql.Location = New System.Drawing.Point(263, 300)
        Me.txtSharedPathMySql.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSharedPathMySql.Name = "txtSharedPathMySql"
        Me.txtSharedPathMySql.Size = New System.Drawing.Size(474, 23)
        Me.txtSharedPathMySql.TabIndex = 36
        Me.ToolTip1.SetToolTip(Me.txtSharedPathMySql, "Folder to save files in .pdf, .XML format.")
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ForeColor = System.Drawing.Color.Maroon
        Me.Label35.Location = New System.Drawing.Point(32, 299)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(191, 17)
        Me.Label35.TabIndex = 35
        Me.Label35.Text = "Folder Path to Save Files"
        '
        'txtMySqlInstance
        '
        Me.txtMySqlInstance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMySqlInstance.Location = New System.Drawing.Point(256, 420)
        Me.txtMySqlInstance.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMySqlInstance.MaxLength = 50
        Me.txtMySqlInstance.Name = "txtMySqlInstance"
        Me.txtMySqlInstance.Size = New System.Drawing.Size(475, 26)
        Me.txtMySqlInstance.TabIndex = 34
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(32, 422)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(171, 17)
        Me.Label34.TabIndex = 33
        Me.Label34.Text = "MySQL Instance Name"
        '
        'btnCreateDatabaseMySql
        '
        Me.btnCreateDatabaseMySql.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCreateDatabaseMySql.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCreateDatabaseMySql.ForeColor = System.Drawing.Color.Black
        Me.btnCreateDatabaseMySql.Location = New System.Drawing.Point(508, 374)
        Me.btnCreateDatabaseMySql.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCreateDatabaseMySql.Name = "btnCreateDatabaseMySql"
        Me.btnCreateDatabaseMySql.Size = New System.Drawing.Size(130, 32)
        Me.btnCreateDatabaseMySql.TabIndex = 32
        Me.btnCreateDatabaseMySql.Text = "Run Patch"
        Me.btnCreateDatabaseMySql.UseVisualStyleBackColor = True
        '
        'btnMySQLOk
        '
        Me.btnMySQLOk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMySQLOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMySQLOk.ForeColor = System.Drawing.Color.Black
        Me.btnMySQLOk.Location = New System.Drawing.Point(644, 374)
        Me.btnMySQLOk.Margin = New System.Windows.Forms.Padding(4)
        Me.btnMySQLOk.Name = "btnMySQLOk"
        Me.btnMySQLOk.Size = New System.Drawing.Size(108, 31)
        Me.btnMySQLOk.TabIndex = 31
        Me.btnMySQLOk.Text = "&Ok"
        Me.btnMySQLOk.UseVisualStyleBackColor = True
        '
        'btnTestConnectionMySql
        '
        Me.btnTestConnectionMySql.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTestConnectionMySql.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTestConnectionMySql.ForeColor = System.Drawing.Color.Black
        Me.btnTestConnectionMySql.Location = New System.Drawing.Point(257, 374)
        Me.btnTestConnectionMySql.Margin = New System.Windows.Forms.Padding(4)
        Me.btnTestConnectionMySql.Name = "btnTestConnectionMySql"
        Me.btnTestConnectionMySql.Size = New System.Drawing.Size(243, 32)
        Me.btnTestConnectionMySql.TabIndex = 16
        Me.btnTestConnectionMySql.Text = "&Test Database Connection"
        Me.btnTestConnectionMySql.UseVisualStyleBackColor = True
        '
        'txtMySQLPort
        '
        Me.txtMySQLPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMySQLPort.Location = New System.Drawing.Point(263, 174)
        Me.txtMySQLPort.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMySQLPort.MaxLength = 50
        Me.txtMySQLPort.Name = "txtMySQLPort"
        Me.txtMySQLPort.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtMySQLPort.Size = New System.Drawing.Size(475, 26)
        Me.txtMySQLPort.TabIndex = 11
        '
        'txtMySQLPwd
        '
        Me.txtMySQLPwd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMySQLPwd.Location = New System.Drawing.Point(263, 141)
        Me.txtMySQLPwd.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMySQLPwd.MaxLength = 50
        Me.txtMySQLPwd.Name = "txtMySQLPwd"
        Me.txtMySQLPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtMySQLPwd.Size = New System.Drawing.Size(475, 26)
        Me.txtMySQLPwd.TabIndex = 10
        '
        'txtMySQLUserID
        '
        Me.txtMySQLUserID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMySQLUserID.Location = New System.Drawing.Point(263, 106)
        Me.txtMySQLUserID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMySQLUserID.MaxLength = 50
        Me.txtMySQLUserID.Name = "txtMySQLUserID"
        Me.txtMySQLUserID.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtMySQLUserID.Size = New System.Drawing.Size(475, 26)
        Me.txtMySQLUserID.TabIndex = 9
        '
        'chkCloudServer
        '
        Me.chkCloudServer.AutoSize = True
        Me.chkCloudServer.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCloudServer.Location = New System.Drawing.Point(32, 345)
        Me.chkCloudServer.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCloudServer.Name = "chkCloudServer"
        Me.chkCloudServer.Size = New System.Drawing.Size(356, 21)
        Me.chkCloudServer.TabIndex = 32
        Me.chkCloudServer.Text = "Tick, if Data hosted in Cloud Cloud Database"
        Me.chkCloudServer.UseVisualStyleBackColor = True
        '
        'txtMySQLDBName
        '
        Me.txtMySQLDBName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMySQLDBName.Location = New System.Drawing.Point(263, 70)
        Me.txtMySQLDBName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMySQLDBName.MaxLength = 50
        Me.txtMySQLDBName.Name = "txtMySQLDBName"
        Me.txtMySQLDBName.Size = New System.Drawing.Size(475, 26)
        Me.txtMySQLDBName.TabIndex = 8
        '
        'txtMySQLHost
        '
        Me.txtMySQLHost.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMySQLHost.Location = New System.Drawing.Point(263, 36)
        Me.txtMySQLHost.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMySQLHost.MaxLength = 50
        Me.txtMySQLHost.Name = "txtMySQLHost"
        Me.txtMySQLHost.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtMySQLHost.Size = New System.Drawing.Size(475, 26)
        Me.txtMySQLHost.TabIndex = 7
        '
        'txtMySQLConString
        '
        Me.txtMySQLConString.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMySQLConString.Location = New System.Drawing.Point(263, 207)
        Me.txtMySQLConString.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMySQLConString.Multiline = True
        Me.txtMySQLConString.Name = "txtMySQLConString"
        Me.txtMySQLConString.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtMySQLConString.ReadOnly = True
        Me.txtMySQLConString.Size = New System.Drawing.Size(475, 54)
        Me.txtMySQLConString.TabIndex = 6
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(32, 215)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(158, 17)
        Me.Label33.TabIndex = 5
        Me.Label33.Text = "MySQL Config String"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(35, 177)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(94, 17)
        Me.Label32.TabIndex = 4
        Me.Label32.Text = "MySQL Port"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(35, 141)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(168, 17)
        Me.Label31.TabIndex = 3
        Me.Label31.Text = "MySQL DB Passwoard"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(35, 106)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(144, 17)
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "MySQL DB User ID"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(35, 70)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(131, 17)
        Me.Label29.TabIndex = 1
        Me.Label29.Text = "MySQL DB Name"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(35, 36)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(97, 17)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "MySQL Host"
        '
        'grpSystemReq2
        '
        Me.grpSystemReq2.Controls.Add(Me.lblCR2008Status2)
        Me.grpSystemReq2.Controls.Add(Me.Label16)
        Me.grpSystemReq2.Controls.Add(Me.Label13)
        Me.grpSystemReq2.Controls.Add(Me.Label12)
        Me.grpSystemReq2.Controls.Add(Me.lblOSPlatForm2)
        Me.grpSystemReq2.Controls.Add(Me.Label11)
        Me.grpSystemReq2.Controls.Add(Me.lblSQLStudio2012Link64)
        Me.grpSystemReq2.Controls.Add(Me.lnkSQL2012Status)
        Me.grpSystemReq2.Controls.Add(Me.Label15)
        Me.grpSystemReq2.Controls.Add(Me.lblSQLStudio2012Link32)
        Me.grpSystemReq2.Controls.Add(Me.lnkSQL201232Bit)
        Me.grpSystemReq2.Controls.Add(Me.lblSQLStudio2012Status)
        Me.grpSystemReq2.Controls.Add(Me.lnkSQL201264Bit)
        Me.grpSystemReq2.Controls.Add(Me.Label23)
        Me.grpSystemReq2.Controls.Add(Me.lblCR2008Link322)
        Me.grpSystemReq2.Controls.Add(Me.lblCR2008Link642)
        Me.grpSystemReq2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grpSystemReq2.ForeColor = System.Drawing.Color.Maroon
        Me.grpSystemReq2.Location = New System.Drawing.Point(941, 453)
        Me.grpSystemReq2.Margin = New System.Windows.Forms.Padding(4)
        Me.grpSystemReq2.Name = "grpSystemReq2"
        Me.grpSystemReq2.Padding = New System.Windows.Forms.Padding(4)
        Me.grpSystemReq2.Size = New System.Drawing.Size(84, 63)
        Me.grpSystemReq2.TabIndex = 9
        Me.grpSystemReq2.TabStop = False
        Me.grpSystemReq2.Text = "System Requirement"
        Me.grpSystemReq2.Visible = False
        '
        'lblCR2008Status2
        '
        Me.lblCR2008Status2.AutoSize = True
        Me.lblCR2008Status2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblCR2008Status2.Location = New System.Drawing.Point(711, 44)
        Me.lblCR2008Status2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCR2008Status2.Name = "lblCR2008Status2"
        Me.lblCR2008Status2.Size = New System.Drawing.Size(95, 17)
        Me.lblCR2008Status2.TabIndex = 49
        Me.lblCR2008Status2.Text = "(Not Found)"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(21, 137)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(921, 59)
        Me.Label16.TabIndex = 48
        Me.Label16.Text = "Note : " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SQL Setup 2 && 3 is required to run on Server (Database Machine) Only and not on Cli" & _
    "ent Machine." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If any SQL 2000 / 2008 / 2010 is Installed on your machine you m" & _
    "ay skip download. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(124, 42)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(292, 22)
        Me.Label13.TabIndex = 44
        Me.Label13.Text = "(Mandatory for Preview && Print)"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(735, 20)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(54, 17)
        Me.Label12.TabIndex = 43
        Me.Label12.Text = "Status"
        '
        'lblOSPlatForm2
        '
        Me.lblOSPlatForm2.AutoSize = True
        Me.lblOSPlatForm2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblOSPlatForm2.Location = New System.Drawing.Point(872, 20)
        Me.lblOSPlatForm2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOSPlatForm2.Name = "lblOSPlatForm2"
        Me.lblOSPlatForm2.Size = New System.Drawing.Size(56, 17)
        Me.lblOSPlatForm2.TabIndex = 42
        Me.lblOSPlatForm2.Text = "32-Bit "
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(21, 44)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(89, 17)
        Me.Label11.TabIndex = 41
        Me.Label11.Text = "1. CR 2008"
        '
        'lblSQLStudio2012Link64
        '
        Me.lblSQLStudio2012Link64.AutoSize = True
        Me.lblSQLStudio2012Link64.Location = New System.Drawing.Point(859, 112)
        Me.lblSQLStudio2012Link64.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSQLStudio2012Link64.Name = "lblSQLStudio2012Link64"
        Me.lblSQLStudio2012Link64.Size = New System.Drawing.Size(78, 17)
        Me.lblSQLStudio2012Link64.TabIndex = 40
        Me.lblSQLStudio2012Link64.TabStop = True
        Me.lblSQLStudio2012Link64.Text = "Download"
        '
        'lnkSQL2012Status
        '
        Me.lnkSQL2012Status.AutoSize = True
        Me.lnkSQL2012Status.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lnkSQL2012Status.Location = New System.Drawing.Point(711, 79)
        Me.lnkSQL2012Status.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnkSQL2012Status.Name = "lnkSQL2012Status"
        Me.lnkSQL2012Status.Size = New System.Drawing.Size(95, 17)
        Me.lnkSQL2012Status.TabIndex = 28
        Me.lnkSQL2012Status.Text = "(Not Found)"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(21, 79)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(161, 17)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "2. SQL Express 2012"
        '
        'lblSQLStudio2012Link32
        '
        Me.lblSQLStudio2012Link32.AutoSize = True
        Me.lblSQLStudio2012Link32.Location = New System.Drawing.Point(859, 112)
        Me.lblSQLStudio2012Link32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSQLStudio2012Link32.Name = "lblSQLStudio2012Link32"
        Me.lblSQLStudio2012Link32.Size = New System.Drawing.Size(78, 17)
        Me.lblSQLStudio2012Link32.TabIndex = 38
        Me.lblSQLStudio2012Link32.TabStop = True
        Me.lblSQLStudio2012Link32.Text = "Download"
        '
        'lnkSQL201232Bit
        '
        Me.lnkSQL201232Bit.AutoSize = True
        Me.lnkSQL201232Bit.Location = New System.Drawing.Point(859, 79)
        Me.lnkSQL201232Bit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnkSQL201232Bit.Name = "lnkSQL201232Bit"
        Me.lnkSQL201232Bit.Size = New System.Drawing.Size(78, 17)
        Me.lnkSQL201232Bit.TabIndex = 22
        Me.lnkSQL201232Bit.TabStop = True
        Me.lnkSQL201232Bit.Text = "Download"
        '
        'lblSQLStudio2012Status
        '
        Me.lblSQLStudio2012Status.AutoSize = True
        Me.lblSQLStudio2012Status.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblSQLStudio2012Status.Location = New System.Drawing.Point(711, 112)
        Me.lblSQLStudio2012Status.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSQLStudio2012Status.Name = "lblSQLStudio2012Status"
        Me.lblSQLStudio2012Status.Size = New System.Drawing.Size(95, 17)
        Me.lblSQLStudio2012Status.TabIndex = 36
        Me.lblSQLStudio2012Status.Text = "(Not Found)"
        '
        'lnkSQL201264Bit
        '
        Me.lnkSQL201264Bit.AutoSize = True
        Me.lnkSQL201264Bit.Location = New System.Drawing.Point(859, 79)
        Me.lnkSQL201264Bit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnkSQL201264Bit.Name = "lnkSQL201264Bit"
        Me.lnkSQL201264Bit.Size = New System.Drawing.Size(78, 17)
        Me.lnkSQL201264Bit.TabIndex = 23
        Me.lnkSQL201264Bit.TabStop = True
        Me.lnkSQL201264Bit.Text = "Download"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(21, 112)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(247, 17)
        Me.Label23.TabIndex = 32
        Me.Label23.Text = "3. SQL Management Studio 2012"
        '
        'lblCR2008Link322
        '
        Me.lblCR2008Link322.AutoSize = True
        Me.lblCR2008Link322.Location = New System.Drawing.Point(859, 44)
        Me.lblCR2008Link322.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCR2008Link322.Name = "lblCR2008Link322"
        Me.lblCR2008Link322.Size = New System.Drawing.Size(78, 17)
        Me.lblCR2008Link322.TabIndex = 47
        Me.lblCR2008Link322.TabStop = True
        Me.lblCR2008Link322.Text = "Download"
        '
        'lblCR2008Link642
        '
        Me.lblCR2008Link642.AutoSize = True
        Me.lblCR2008Link642.Location = New System.Drawing.Point(859, 44)
        Me.lblCR2008Link642.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCR2008Link642.Name = "lblCR2008Link642"
        Me.lblCR2008Link642.Size = New System.Drawing.Size(78, 17)
        Me.lblCR2008Link642.TabIndex = 46
        Me.lblCR2008Link642.TabStop = True
        Me.lblCR2008Link642.Text = "Download"
        '
        'btnSingleUser
        '
        Me.btnSingleUser.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSingleUser.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSingleUser.ForeColor = System.Drawing.Color.Black
        Me.btnSingleUser.Location = New System.Drawing.Point(711, 501)
        Me.btnSingleUser.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSingleUser.Name = "btnSingleUser"
        Me.btnSingleUser.Size = New System.Drawing.Size(157, 31)
        Me.btnSingleUser.TabIndex = 38
        Me.btnSingleUser.Text = "Set Multiuser DB"
        Me.ToolTip1.SetToolTip(Me.btnSingleUser, "Click here to ser Database in Multiuser")
        Me.btnSingleUser.UseVisualStyleBackColor = True
        '
        'chkMySql
        '
        Me.chkMySql.AutoSize = True
        Me.chkMySql.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkMySql.Location = New System.Drawing.Point(12, 562)
        Me.chkMySql.Margin = New System.Windows.Forms.Padding(4)
        Me.chkMySql.Name = "chkMySql"
        Me.chkMySql.Size = New System.Drawing.Size(220, 21)
        Me.chkMySql.TabIndex = 36
        Me.chkMySql.Text = "Tick, for MySQL Database"
        Me.chkMySql.UseVisualStyleBackColor = True
        '
        'chkSaveFileDB
        '
        Me.chkSaveFileDB.AutoSize = True
        Me.chkSaveFileDB.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSaveFileDB.Location = New System.Drawing.Point(555, 44)
        Me.chkSaveFileDB.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSaveFileDB.Name = "chkSaveFileDB"
        Me.chkSaveFileDB.Size = New System.Drawing.Size(259, 21)
        Me.chkSaveFileDB.TabIndex = 35
        Me.chkSaveFileDB.Text = "Tick, for Save files in DataBase"
        Me.chkSaveFileDB.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(101, 239)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(374, 17)
        Me.Label27.TabIndex = 34
        Me.Label27.Text = "User ID && Password for SQL Server Authentication"
        '
        'grpSystemReq1
        '
        Me.grpSystemReq1.BackColor = System.Drawing.Color.Transparent
        Me.grpSystemReq1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.grpSystemReq1.Controls.Add(Me.lblSQLStudio2005Link64)
        Me.grpSystemReq1.Controls.Add(Me.lblSQLStudio2005Link32)
        Me.grpSystemReq1.Controls.Add(Me.lblSQLStudio2005Status)
        Me.grpSystemReq1.Controls.Add(Me.Label10)
        Me.grpSystemReq1.Controls.Add(Me.lblCR2008Status)
        Me.grpSystemReq1.Controls.Add(Me.lnkSQL2005Status)
        Me.grpSystemReq1.Controls.Add(Me.lnkSQL200564Bit)
        Me.grpSystemReq1.Controls.Add(Me.lnkSQL200532Bit)
        Me.grpSystemReq1.Controls.Add(Me.Label21)
        Me.grpSystemReq1.Controls.Add(Me.Label20)
        Me.grpSystemReq1.Controls.Add(Me.Label19)
        Me.grpSystemReq1.Controls.Add(Me.Label17)
        Me.grpSystemReq1.Controls.Add(Me.Label14)
        Me.grpSystemReq1.Controls.Add(Me.lblOSPlatForm1)
        Me.grpSystemReq1.Controls.Add(Me.lblCR2008Link64)
        Me.grpSystemReq1.Controls.Add(Me.lblCR2008Link32)
        Me.grpSystemReq1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSystemReq1.ForeColor = System.Drawing.Color.Maroon
        Me.grpSystemReq1.Location = New System.Drawing.Point(929, 551)
        Me.grpSystemReq1.Margin = New System.Windows.Forms.Padding(4)
        Me.grpSystemReq1.Name = "grpSystemReq1"
        Me.grpSystemReq1.Padding = New System.Windows.Forms.Padding(4)
        Me.grpSystemReq1.Size = New System.Drawing.Size(96, 22)
        Me.grpSystemReq1.TabIndex = 8
        Me.grpSystemReq1.TabStop = False
        Me.grpSystemReq1.Text = "System Requirement"
        Me.grpSystemReq1.Visible = False
        '
        'lblSQLStudio2005Link64
        '
        Me.lblSQLStudio2005Link64.AutoSize = True
        Me.lblSQLStudio2005Link64.Location = New System.Drawing.Point(860, 111)
        Me.lblSQLStudio2005Link64.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSQLStudio2005Link64.Name = "lblSQLStudio2005Link64"
        Me.lblSQLStudio2005Link64.Size = New System.Drawing.Size(78, 17)
        Me.lblSQLStudio2005Link64.TabIndex = 39
        Me.lblSQLStudio2005Link64.TabStop = True
        Me.lblSQLStudio2005Link64.Text = "Download"
        '
        'lblSQLStudio2005Link32
        '
        Me.lblSQLStudio2005Link32.AutoSize = True
        Me.lblSQLStudio2005Link32.Location = New System.Drawing.Point(860, 111)
        Me.lblSQLStudio2005Link32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSQLStudio2005Link32.Name = "lblSQLStudio2005Link32"
        Me.lblSQLStudio2005Link32.Size = New System.Drawing.Size(78, 17)
        Me.lblSQLStudio2005Link32.TabIndex = 37
        Me.lblSQLStudio2005Link32.TabStop = True
        Me.lblSQLStudio2005Link32.Text = "Download"
        '
        'lblSQLStudio2005Status
        '
        Me.lblSQLStudio2005Status.AutoSize = True
        Me.lblSQLStudio2005Status.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblSQLStudio2005Status.Location = New System.Drawing.Point(712, 111)
        Me.lblSQLStudio2005Status.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSQLStudio2005Status.Name = "lblSQLStudio2005Status"
        Me.lblSQLStudio2005Status.Size = New System.Drawing.Size(95, 17)
        Me.lblSQLStudio2005Status.TabIndex = 35
        Me.lblSQLStudio2005Status.Text = "(Not Found)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(23, 111)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(247, 17)
        Me.Label10.TabIndex = 30
        Me.Label10.Text = "3. SQL Management Studio 2005"
        '
        'lblCR2008Status
        '
        Me.lblCR2008Status.AutoSize = True
        Me.lblCR2008Status.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblCR2008Status.Location = New System.Drawing.Point(712, 46)
        Me.lblCR2008Status.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCR2008Status.Name = "lblCR2008Status"
        Me.lblCR2008Status.Size = New System.Drawing.Size(95, 17)
        Me.lblCR2008Status.TabIndex = 29
        Me.lblCR2008Status.Text = "(Not Found)"
        '
        'lnkSQL2005Status
        '
        Me.lnkSQL2005Status.AutoSize = True
        Me.lnkSQL2005Status.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lnkSQL2005Status.Location = New System.Drawing.Point(712, 79)
        Me.lnkSQL2005Status.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnkSQL2005Status.Name = "lnkSQL2005Status"
        Me.lnkSQL2005Status.Size = New System.Drawing.Size(95, 17)
        Me.lnkSQL2005Status.TabIndex = 27
        Me.lnkSQL2005Status.Text = "(Not Found)"
        '
        'lnkSQL200564Bit
        '
        Me.lnkSQL200564Bit.AutoSize = True
        Me.lnkSQL200564Bit.Location = New System.Drawing.Point(860, 79)
        Me.lnkSQL200564Bit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnkSQL200564Bit.Name = "lnkSQL200564Bit"
        Me.lnkSQL200564Bit.Size = New System.Drawing.Size(78, 17)
        Me.lnkSQL200564Bit.TabIndex = 21
        Me.lnkSQL200564Bit.TabStop = True
        Me.lnkSQL200564Bit.Text = "Download"
        '
        'lnkSQL200532Bit
        '
        Me.lnkSQL200532Bit.AutoSize = True
        Me.lnkSQL200532Bit.Location = New System.Drawing.Point(860, 76)
        Me.lnkSQL200532Bit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnkSQL200532Bit.Name = "lnkSQL200532Bit"
        Me.lnkSQL200532Bit.Size = New System.Drawing.Size(78, 17)
        Me.lnkSQL200532Bit.TabIndex = 20
        Me.lnkSQL200532Bit.TabStop = True
        Me.lnkSQL200532Bit.Text = "Download"
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(23, 144)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(973, 59)
        Me.Label21.TabIndex = 17
        Me.Label21.Text = "Note : " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SQL Setup 2 && 3 is required to run on Server (Database Machine) only and not on Cli" & _
    "ent Machine." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If any SQL 2000 / 2008 / 2010 etc.. is Installed on your machine you m" & _
    "ay skip download. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(125, 46)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(292, 22)
        Me.Label20.TabIndex = 16
        Me.Label20.Text = "(Mandatory for Preview && Print)"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(736, 20)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(54, 17)
        Me.Label19.TabIndex = 15
        Me.Label19.Text = "Status"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(23, 48)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(89, 17)
        Me.Label17.TabIndex = 11
        Me.Label17.Text = "1. CR 2008"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(23, 79)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(161, 17)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "2. SQL Express 2005"
        '
        'lblOSPlatForm1
        '
        Me.lblOSPlatForm1.AutoSize = True
        Me.lblOSPlatForm1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblOSPlatForm1.Location = New System.Drawing.Point(877, 20)
        Me.lblOSPlatForm1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOSPlatForm1.Name = "lblOSPlatForm1"
        Me.lblOSPlatForm1.Size = New System.Drawing.Size(56, 17)
        Me.lblOSPlatForm1.TabIndex = 4
        Me.lblOSPlatForm1.Text = "32-Bit "
        '
        'lblCR2008Link64
        '
        Me.lblCR2008Link64.AutoSize = True
        Me.lblCR2008Link64.Location = New System.Drawing.Point(860, 48)
        Me.lblCR2008Link64.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCR2008Link64.Name = "lblCR2008Link64"
        Me.lblCR2008Link64.Size = New System.Drawing.Size(78, 17)
        Me.lblCR2008Link64.TabIndex = 25
        Me.lblCR2008Link64.TabStop = True
        Me.lblCR2008Link64.Text = "Download"
        '
        'lblCR2008Link32
        '
        Me.lblCR2008Link32.AutoSize = True
        Me.lblCR2008Link32.Location = New System.Drawing.Point(860, 48)
        Me.lblCR2008Link32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCR2008Link32.Name = "lblCR2008Link32"
        Me.lblCR2008Link32.Size = New System.Drawing.Size(78, 17)
        Me.lblCR2008Link32.TabIndex = 24
        Me.lblCR2008Link32.TabStop = True
        Me.lblCR2008Link32.Text = "Download"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(244, 302)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 17)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Password *"
        '
        'txtPassword
        '
        Me.txtPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPassword.Location = New System.Drawing.Point(507, 297)
        Me.txtPassword.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(237, 23)
        Me.txtPassword.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(244, 272)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(73, 17)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "User ID *"
        '
        'txtUserID
        '
        Me.txtUserID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUserID.Location = New System.Drawing.Point(507, 265)
        Me.txtUserID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.Size = New System.Drawing.Size(237, 23)
        Me.txtUserID.TabIndex = 8
        '
        'chkInstanceName
        '
        Me.chkInstanceName.AutoSize = True
        Me.chkInstanceName.Location = New System.Drawing.Point(751, 94)
        Me.chkInstanceName.Margin = New System.Windows.Forms.Padding(4)
        Me.chkInstanceName.Name = "chkInstanceName"
        Me.chkInstanceName.Size = New System.Drawing.Size(92, 21)
        Me.chkInstanceName.TabIndex = 31
        Me.chkInstanceName.Text = "Load list"
        Me.ToolTip1.SetToolTip(Me.chkInstanceName, "Load SqlServer Instance Name list")
        Me.chkInstanceName.UseVisualStyleBackColor = True
        '
        'btnNewUser
        '
        Me.btnNewUser.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNewUser.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNewUser.ForeColor = System.Drawing.Color.Black
        Me.btnNewUser.Location = New System.Drawing.Point(752, 126)
        Me.btnNewUser.Margin = New System.Windows.Forms.Padding(4)
        Me.btnNewUser.Name = "btnNewUser"
        Me.btnNewUser.Size = New System.Drawing.Size(96, 31)
        Me.btnNewUser.TabIndex = 30
        Me.btnNewUser.Text = "New &User"
        Me.ToolTip1.SetToolTip(Me.btnNewUser, resources.GetString("btnNewUser.ToolTip"))
        Me.btnNewUser.UseVisualStyleBackColor = True
        '
        'btnRepairDataBase
        '
        Me.btnRepairDataBase.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRepairDataBase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRepairDataBase.ForeColor = System.Drawing.Color.Black
        Me.btnRepairDataBase.Location = New System.Drawing.Point(221, 501)
        Me.btnRepairDataBase.Margin = New System.Windows.Forms.Padding(4)
        Me.btnRepairDataBase.Name = "btnRepairDataBase"
        Me.btnRepairDataBase.Size = New System.Drawing.Size(117, 32)
        Me.btnRepairDataBase.TabIndex = 29
        Me.btnRepairDataBase.Text = "&Repair Data"
        Me.ToolTip1.SetToolTip(Me.btnRepairDataBase, "Repair TaxPro IT Database")
        Me.btnRepairDataBase.UseVisualStyleBackColor = True
        '
        'chkAnotherDataBase
        '
        Me.chkAnotherDataBase.AutoSize = True
        Me.chkAnotherDataBase.Location = New System.Drawing.Point(749, 169)
        Me.chkAnotherDataBase.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAnotherDataBase.Name = "chkAnotherDataBase"
        Me.chkAnotherDataBase.Size = New System.Drawing.Size(218, 21)
        Me.chkAnotherDataBase.TabIndex = 28
        Me.chkAnotherDataBase.Text = "Create another  Database"
        Me.chkAnotherDataBase.UseVisualStyleBackColor = True
        '
        'btnPatch
        '
        Me.btnPatch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPatch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPatch.ForeColor = System.Drawing.Color.Black
        Me.btnPatch.Location = New System.Drawing.Point(587, 501)
        Me.btnPatch.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPatch.Name = "btnPatch"
        Me.btnPatch.Size = New System.Drawing.Size(116, 31)
        Me.btnPatch.TabIndex = 26
        Me.btnPatch.Text = "Run &Patch"
        Me.ToolTip1.SetToolTip(Me.btnPatch, "Add Tables in Database.")
        Me.btnPatch.UseVisualStyleBackColor = True
        '
        'lblSQLVersion
        '
        Me.lblSQLVersion.AutoSize = True
        Me.lblSQLVersion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSQLVersion.Location = New System.Drawing.Point(391, 114)
        Me.lblSQLVersion.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSQLVersion.Name = "lblSQLVersion"
        Me.lblSQLVersion.Size = New System.Drawing.Size(0, 17)
        Me.lblSQLVersion.TabIndex = 24
        '
        'btnBrowse
        '
        Me.btnBrowse.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBrowse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBrowse.ForeColor = System.Drawing.Color.Black
        Me.btnBrowse.Location = New System.Drawing.Point(755, 345)
        Me.btnBrowse.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(96, 31)
        Me.btnBrowse.TabIndex = 23
        Me.btnBrowse.Text = "&Browse"
        Me.ToolTip1.SetToolTip(Me.btnBrowse, "If Installation for Single PC then use Shared Path like (C:\TaxPro\Data).Update p" & _
        "ath manually.")
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'txtSharedPath
        '
        Me.txtSharedPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSharedPath.Location = New System.Drawing.Point(391, 346)
        Me.txtSharedPath.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSharedPath.Name = "txtSharedPath"
        Me.txtSharedPath.Size = New System.Drawing.Size(358, 23)
        Me.txtSharedPath.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.txtSharedPath, "Folder to save files in .pdf, .XML format.")
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(101, 346)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(277, 20)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "Shared Folder Path for Saving Files"
        '
        'txtMachineName
        '
        Me.txtMachineName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMachineName.Location = New System.Drawing.Point(507, 166)
        Me.txtMachineName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMachineName.Name = "txtMachineName"
        Me.txtMachineName.Size = New System.Drawing.Size(237, 23)
        Me.txtMachineName.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.txtMachineName, "Enter the Name of Machin which is being register of Licensing")
        '
        'btnCancel
        '
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Location = New System.Drawing.Point(455, 501)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(128, 31)
        Me.btnCancel.TabIndex = 18
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOk.ForeColor = System.Drawing.Color.Black
        Me.btnOk.Location = New System.Drawing.Point(343, 501)
        Me.btnOk.Margin = New System.Windows.Forms.Padding(4)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(108, 31)
        Me.btnOk.TabIndex = 17
        Me.btnOk.Text = "&Ok"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(101, 170)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(224, 17)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "Machine Name for Licensing *"
        '
        'btnCreateDatabaseList
        '
        Me.btnCreateDatabaseList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCreateDatabaseList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCreateDatabaseList.ForeColor = System.Drawing.Color.Black
        Me.btnCreateDatabaseList.Location = New System.Drawing.Point(467, 464)
        Me.btnCreateDatabaseList.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCreateDatabaseList.Name = "btnCreateDatabaseList"
        Me.btnCreateDatabaseList.Size = New System.Drawing.Size(237, 32)
        Me.btnCreateDatabaseList.TabIndex = 16
        Me.btnCreateDatabaseList.Text = "Create &Database"
        Me.btnCreateDatabaseList.UseVisualStyleBackColor = True
        '
        'btnTestConnection
        '
        Me.btnTestConnection.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTestConnection.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTestConnection.ForeColor = System.Drawing.Color.Black
        Me.btnTestConnection.Location = New System.Drawing.Point(221, 464)
        Me.btnTestConnection.Margin = New System.Windows.Forms.Padding(4)
        Me.btnTestConnection.Name = "btnTestConnection"
        Me.btnTestConnection.Size = New System.Drawing.Size(243, 32)
        Me.btnTestConnection.TabIndex = 15
        Me.btnTestConnection.Text = "&Test Database Connection"
        Me.btnTestConnection.UseVisualStyleBackColor = True
        '
        'txtConnectionString
        '
        Me.txtConnectionString.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtConnectionString.Location = New System.Drawing.Point(109, 395)
        Me.txtConnectionString.Margin = New System.Windows.Forms.Padding(4)
        Me.txtConnectionString.Multiline = True
        Me.txtConnectionString.Name = "txtConnectionString"
        Me.txtConnectionString.Size = New System.Drawing.Size(639, 36)
        Me.txtConnectionString.TabIndex = 14
        '
        'cboAuthenticationMode
        '
        Me.cboAuthenticationMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAuthenticationMode.FormattingEnabled = True
        Me.cboAuthenticationMode.Items.AddRange(New Object() {"Windows Authentication", "SQl Server Authentication"})
        Me.cboAuthenticationMode.Location = New System.Drawing.Point(507, 206)
        Me.cboAuthenticationMode.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAuthenticationMode.Name = "cboAuthenticationMode"
        Me.cboAuthenticationMode.Size = New System.Drawing.Size(236, 25)
        Me.cboAuthenticationMode.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(101, 209)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(167, 17)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Authentication Mode *"
        '
        'txtServerNameWithInstance
        '
        Me.txtServerNameWithInstance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtServerNameWithInstance.Location = New System.Drawing.Point(507, 128)
        Me.txtServerNameWithInstance.Margin = New System.Windows.Forms.Padding(4)
        Me.txtServerNameWithInstance.Name = "txtServerNameWithInstance"
        Me.txtServerNameWithInstance.Size = New System.Drawing.Size(237, 23)
        Me.txtServerNameWithInstance.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtServerNameWithInstance, "Name of SQL Server Instance (Ex. ABC , ABC\SQLEXPRESS..)")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(101, 130)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(248, 17)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "SQL Server Name with Instance *"
        '
        'cboInstanceName
        '
        Me.cboInstanceName.FormattingEnabled = True
        Me.cboInstanceName.Location = New System.Drawing.Point(507, 91)
        Me.cboInstanceName.Margin = New System.Windows.Forms.Padding(4)
        Me.cboInstanceName.Name = "cboInstanceName"
        Me.cboInstanceName.Size = New System.Drawing.Size(236, 25)
        Me.cboInstanceName.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cboInstanceName, "Select the SQL Server Instance on which you want to Install the TaxPro IT Databas" & _
        "e")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(101, 95)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(377, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "SQL Instance Name on which Database is to Install"
        '
        'chkStaticIP
        '
        Me.chkStaticIP.AutoSize = True
        Me.chkStaticIP.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkStaticIP.Location = New System.Drawing.Point(77, 44)
        Me.chkStaticIP.Margin = New System.Windows.Forms.Padding(4)
        Me.chkStaticIP.Name = "chkStaticIP"
        Me.chkStaticIP.Size = New System.Drawing.Size(193, 21)
        Me.chkStaticIP.TabIndex = 39
        Me.chkStaticIP.Text = "Tick, if using Static IP."
        Me.chkStaticIP.UseVisualStyleBackColor = True
        '
        'grbFreeRegistration
        '
        Me.grbFreeRegistration.Controls.Add(Me.txtLog)
        Me.grbFreeRegistration.Controls.Add(Me.grpClientInfo)
        Me.grbFreeRegistration.Controls.Add(Me.btnExistingUser)
        Me.grbFreeRegistration.Controls.Add(Me.btnVerifyOTP)
        Me.grbFreeRegistration.Controls.Add(Me.txtOTP)
        Me.grbFreeRegistration.Controls.Add(Me.Label18)
        Me.grbFreeRegistration.Controls.Add(Me.btnRegisterForFreeLicenseAndSendOTP)
        Me.grbFreeRegistration.Controls.Add(Me.Label22)
        Me.grbFreeRegistration.Controls.Add(Me.mskMobileNo)
        Me.grbFreeRegistration.Controls.Add(Me.Label24)
        Me.grbFreeRegistration.Controls.Add(Me.txtEmail)
        Me.grbFreeRegistration.Controls.Add(Me.Label25)
        Me.grbFreeRegistration.Controls.Add(Me.Label26)
        Me.grbFreeRegistration.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbFreeRegistration.Location = New System.Drawing.Point(895, 44)
        Me.grbFreeRegistration.Margin = New System.Windows.Forms.Padding(4)
        Me.grbFreeRegistration.Name = "grbFreeRegistration"
        Me.grbFreeRegistration.Padding = New System.Windows.Forms.Padding(4)
        Me.grbFreeRegistration.Size = New System.Drawing.Size(138, 48)
        Me.grbFreeRegistration.TabIndex = 32
        Me.grbFreeRegistration.TabStop = False
        Me.grbFreeRegistration.Text = "TaxPro IT ( Free Version )"
        '
        'txtLog
        '
        Me.txtLog.BackColor = System.Drawing.SystemColors.Info
        Me.txtLog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLog.Location = New System.Drawing.Point(98, 479)
        Me.txtLog.Multiline = True
        Me.txtLog.Name = "txtLog"
        Me.txtLog.Size = New System.Drawing.Size(737, 67)
        Me.txtLog.TabIndex = 29
        '
        'grpClientInfo
        '
        Me.grpClientInfo.Controls.Add(Me.Label41)
        Me.grpClientInfo.Controls.Add(Me.cboState)
        Me.grpClientInfo.Controls.Add(Me.txtClientName)
        Me.grpClientInfo.Controls.Add(Me.Label38)
        Me.grpClientInfo.Controls.Add(Me.Label39)
        Me.grpClientInfo.Controls.Add(Me.Label40)
        Me.grpClientInfo.Controls.Add(Me.txtClientPassword)
        Me.grpClientInfo.Controls.Add(Me.txtClientCity)
        Me.grpClientInfo.Enabled = False
        Me.grpClientInfo.Location = New System.Drawing.Point(55, 263)
        Me.grpClientInfo.Name = "grpClientInfo"
        Me.grpClientInfo.Size = New System.Drawing.Size(926, 169)
        Me.grpClientInfo.TabIndex = 28
        Me.grpClientInfo.TabStop = False
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(53, 129)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(60, 20)
        Me.Label41.TabIndex = 27
        Me.Label41.Text = "State*"
        '
        'cboState
        '
        Me.cboState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboState.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.cboState.FormattingEnabled = True
        Me.cboState.Location = New System.Drawing.Point(294, 128)
        Me.cboState.Margin = New System.Windows.Forms.Padding(4)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(414, 26)
        Me.cboState.TabIndex = 28
        '
        'txtClientName
        '
        Me.txtClientName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClientName.Location = New System.Drawing.Point(293, 21)
        Me.txtClientName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtClientName.Name = "txtClientName"
        Me.txtClientName.Size = New System.Drawing.Size(415, 26)
        Me.txtClientName.TabIndex = 26
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(54, 93)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(37, 18)
        Me.Label38.TabIndex = 21
        Me.Label38.Text = "City"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(54, 58)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(143, 18)
        Me.Label39.TabIndex = 23
        Me.Label39.Text = "Password to set *"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(54, 21)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(187, 18)
        Me.Label40.TabIndex = 25
        Me.Label40.Text = "Name / Company Name"
        '
        'txtClientPassword
        '
        Me.txtClientPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClientPassword.Location = New System.Drawing.Point(293, 58)
        Me.txtClientPassword.Margin = New System.Windows.Forms.Padding(4)
        Me.txtClientPassword.Name = "txtClientPassword"
        Me.txtClientPassword.Size = New System.Drawing.Size(415, 26)
        Me.txtClientPassword.TabIndex = 24
        '
        'txtClientCity
        '
        Me.txtClientCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClientCity.Location = New System.Drawing.Point(293, 93)
        Me.txtClientCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtClientCity.Name = "txtClientCity"
        Me.txtClientCity.Size = New System.Drawing.Size(415, 26)
        Me.txtClientCity.TabIndex = 22
        '
        'btnExistingUser
        '
        Me.btnExistingUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExistingUser.Location = New System.Drawing.Point(445, 441)
        Me.btnExistingUser.Margin = New System.Windows.Forms.Padding(4)
        Me.btnExistingUser.Name = "btnExistingUser"
        Me.btnExistingUser.Size = New System.Drawing.Size(419, 32)
        Me.btnExistingUser.TabIndex = 20
        Me.btnExistingUser.Text = "I am Existing License User"
        Me.btnExistingUser.UseVisualStyleBackColor = True
        '
        'btnVerifyOTP
        '
        Me.btnVerifyOTP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVerifyOTP.Location = New System.Drawing.Point(165, 440)
        Me.btnVerifyOTP.Margin = New System.Windows.Forms.Padding(4)
        Me.btnVerifyOTP.Name = "btnVerifyOTP"
        Me.btnVerifyOTP.Size = New System.Drawing.Size(272, 32)
        Me.btnVerifyOTP.TabIndex = 19
        Me.btnVerifyOTP.Text = "Verify OTP"
        Me.btnVerifyOTP.UseVisualStyleBackColor = True
        '
        'txtOTP
        '
        Me.txtOTP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOTP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOTP.Location = New System.Drawing.Point(332, 228)
        Me.txtOTP.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOTP.Name = "txtOTP"
        Me.txtOTP.ReadOnly = True
        Me.txtOTP.Size = New System.Drawing.Size(137, 26)
        Me.txtOTP.TabIndex = 18
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(199, 231)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(87, 18)
        Me.Label18.TabIndex = 17
        Me.Label18.Text = "Enter OTP"
        '
        'btnRegisterForFreeLicenseAndSendOTP
        '
        Me.btnRegisterForFreeLicenseAndSendOTP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRegisterForFreeLicenseAndSendOTP.Location = New System.Drawing.Point(479, 153)
        Me.btnRegisterForFreeLicenseAndSendOTP.Margin = New System.Windows.Forms.Padding(4)
        Me.btnRegisterForFreeLicenseAndSendOTP.Name = "btnRegisterForFreeLicenseAndSendOTP"
        Me.btnRegisterForFreeLicenseAndSendOTP.Size = New System.Drawing.Size(272, 32)
        Me.btnRegisterForFreeLicenseAndSendOTP.TabIndex = 16
        Me.btnRegisterForFreeLicenseAndSendOTP.Text = "&Send OTP"
        Me.btnRegisterForFreeLicenseAndSendOTP.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Maroon
        Me.Label22.Location = New System.Drawing.Point(331, 191)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(330, 18)
        Me.Label22.TabIndex = 15
        Me.Label22.Text = "(OTP will be send on e-Mail ID and Mobile)"
        '
        'mskMobileNo
        '
        Me.mskMobileNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskMobileNo.Location = New System.Drawing.Point(335, 154)
        Me.mskMobileNo.Margin = New System.Windows.Forms.Padding(4)
        Me.mskMobileNo.Mask = "##########"
        Me.mskMobileNo.Name = "mskMobileNo"
        Me.mskMobileNo.Size = New System.Drawing.Size(135, 26)
        Me.mskMobileNo.TabIndex = 14
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(199, 159)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(107, 18)
        Me.Label24.TabIndex = 13
        Me.Label24.Text = "Mobile No.  *"
        '
        'txtEmail
        '
        Me.txtEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(335, 118)
        Me.txtEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(415, 26)
        Me.txtEmail.TabIndex = 12
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(199, 119)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(87, 18)
        Me.Label25.TabIndex = 11
        Me.Label25.Text = "e-Mail ID *"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Blue
        Me.Label26.Location = New System.Drawing.Point(404, 65)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(224, 20)
        Me.Label26.TabIndex = 1
        Me.Label26.Text = "TaxPro IT( Free Version )"
        '
        'cboSQLServerType
        '
        Me.cboSQLServerType.FormattingEnabled = True
        Me.cboSQLServerType.Items.AddRange(New Object() {"SQL Server 2000", "SQL Server 2005", "SQL Server 2008", "SQL Server 2010", "SQL Server 2012"})
        Me.cboSQLServerType.Location = New System.Drawing.Point(553, 737)
        Me.cboSQLServerType.Margin = New System.Windows.Forms.Padding(4)
        Me.cboSQLServerType.Name = "cboSQLServerType"
        Me.cboSQLServerType.Size = New System.Drawing.Size(104, 24)
        Me.cboSQLServerType.TabIndex = 6
        Me.cboSQLServerType.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(432, 741)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(118, 17)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "SQL Server Type"
        Me.Label4.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(171, 741)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(134, 17)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "SQL Server Version"
        Me.Label3.Visible = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolTip1.InitialDelay = 300
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 50
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "TaxPro IT"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.grbFreeRegistration)
        Me.Panel1.Controls.Add(Me.grpDataBaseSetting)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1045, 655)
        Me.Panel1.TabIndex = 10
        '
        'frmApplicationSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1045, 655)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboSQLServerType)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "frmApplicationSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TaxPro IT  Database Setting"
        Me.grpDataBaseSetting.ResumeLayout(False)
        Me.grpDataBaseSetting.PerformLayout()
        Me.grpMySql.ResumeLayout(False)
        Me.grpMySql.PerformLayout()
        Me.grpSystemReq2.ResumeLayout(False)
        Me.grpSystemReq2.PerformLayout()
        Me.grpSystemReq1.ResumeLayout(False)
        Me.grpSystemReq1.PerformLayout()
        Me.grbFreeRegistration.ResumeLayout(False)
        Me.grbFreeRegistration.PerformLayout()
        Me.grpClientInfo.ResumeLayout(False)
        Me.grpClientInfo.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
