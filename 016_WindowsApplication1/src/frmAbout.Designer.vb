Partial Class frmAbout
#Region "Windows Form Designer generated code "
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Friend WithEvents labTitle As System.Windows.Forms.Label
	Friend WithEvents labDescription As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents labAppPath As System.Windows.Forms.Label
	Friend WithEvents lblProgramVersion As System.Windows.Forms.Label
	Friend WithEvents lblWebsite As System.Windows.Forms.LinkLabel
	Friend WithEvents lblSiteKey As System.Windows.Forms.Label
	Friend WithEvents lblTPCRN As System.Windows.Forms.Label
	Friend WithEvents lblSiteKeyName As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnProductActivation As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        Me.labTitle = New System.Windows.Forms.Label()
        Me.labDescription = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblSharedFolder = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblDataBaseName = New System.Windows.Forms.Label()
        Me.lblDBPath = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblLicenseFY = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblProgramVersion = New System.Windows.Forms.Label()
        Me.lblSiteKey = New System.Windows.Forms.Label()
        Me.lblSiteKeyName = New System.Windows.Forms.Label()
        Me.lblTPCRN = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.labAppPath = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblWebsite = New System.Windows.Forms.LinkLabel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lnkLogin = New System.Windows.Forms.LinkLabel()
        Me.lblRenewal = New System.Windows.Forms.LinkLabel()
        Me.lnkUpdate = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.lnlDownloadUpdates = New System.Windows.Forms.LinkLabel()
        Me.btnProductActivation = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'labTitle
        '
        Me.labTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTitle.ForeColor = System.Drawing.Color.Navy
        Me.labTitle.Location = New System.Drawing.Point(218, 7)
        Me.labTitle.Name = "labTitle"
        Me.labTitle.Size = New System.Drawing.Size(513, 23)
        Me.labTitle.TabIndex = 1
        Me.labTitle.Text = "TaxPro IT 2023 (A.Y.2023-24) - With e-Filing (Platinum)"
        '
        'labDescription
        '
        Me.labDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labDescription.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDescription.Location = New System.Drawing.Point(211, 292)
        Me.labDescription.Name = "labDescription"
        Me.labDescription.Size = New System.Drawing.Size(745, 150)
        Me.labDescription.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(214, 447)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(637, 39)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Disclaimer: The developer or distruibutor of this software assumes no responsibil" & _
            "ity or liability for any errors or inaccuracies and losses or damages caused due" & _
            " to that."
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.lblSharedFolder)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.lblDataBaseName)
        Me.GroupBox1.Controls.Add(Me.lblDBPath)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.lblLicenseFY)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.lblProgramVersion)
        Me.GroupBox1.Controls.Add(Me.lblSiteKey)
        Me.GroupBox1.Controls.Add(Me.lblSiteKeyName)
        Me.GroupBox1.Controls.Add(Me.lblTPCRN)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.labAppPath)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Location = New System.Drawing.Point(211, 25)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(748, 260)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        '
        'lblSharedFolder
        '
        Me.lblSharedFolder.AutoSize = True
        Me.lblSharedFolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSharedFolder.ForeColor = System.Drawing.Color.Blue
        Me.lblSharedFolder.Location = New System.Drawing.Point(145, 151)
        Me.lblSharedFolder.Name = "lblSharedFolder"
        Me.lblSharedFolder.Size = New System.Drawing.Size(0, 17)
        Me.lblSharedFolder.TabIndex = 26
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(8, 149)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(144, 20)
        Me.Label9.TabIndex = 25
        Me.Label9.Text = "Shared Folder     :"
        '
        'lblDataBaseName
        '
        Me.lblDataBaseName.AutoSize = True
        Me.lblDataBaseName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataBaseName.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDataBaseName.Location = New System.Drawing.Point(8, 226)
        Me.lblDataBaseName.Name = "lblDataBaseName"
        Me.lblDataBaseName.Size = New System.Drawing.Size(146, 20)
        Me.lblDataBaseName.TabIndex = 24
        Me.lblDataBaseName.Text = "Server PC           :"
        Me.lblDataBaseName.Visible = False
        '
        'lblDBPath
        '
        Me.lblDBPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDBPath.ForeColor = System.Drawing.Color.Blue
        Me.lblDBPath.Location = New System.Drawing.Point(159, 177)
        Me.lblDBPath.Name = "lblDBPath"
        Me.lblDBPath.Size = New System.Drawing.Size(503, 44)
        Me.lblDBPath.TabIndex = 23
        Me.lblDBPath.Text = "C:\TaxPro\TaxPro IT"
        Me.ToolTip1.SetToolTip(Me.lblDBPath, "For DataBase Backup:- Copy  ( BriteRex and BriteRex_Log ) file from this folder.")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label4.Location = New System.Drawing.Point(8, 178)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(141, 20)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "DataBase Folder:"
        '
        'lblLicenseFY
        '
        Me.lblLicenseFY.AutoSize = True
        Me.lblLicenseFY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicenseFY.Location = New System.Drawing.Point(159, 66)
        Me.lblLicenseFY.Name = "lblLicenseFY"
        Me.lblLicenseFY.Size = New System.Drawing.Size(68, 17)
        Me.lblLicenseFY.TabIndex = 21
        Me.lblLicenseFY.Text = "2023-24"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label2.Location = New System.Drawing.Point(8, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(143, 20)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "License Upto      :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label3.Location = New System.Drawing.Point(8, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(140, 20)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Program Version:"
        '
        'lblProgramVersion
        '
        Me.lblProgramVersion.AutoSize = True
        Me.lblProgramVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgramVersion.Location = New System.Drawing.Point(159, 13)
        Me.lblProgramVersion.Name = "lblProgramVersion"
        Me.lblProgramVersion.Size = New System.Drawing.Size(129, 17)
        Me.lblProgramVersion.TabIndex = 1
        Me.lblProgramVersion.Text = "Program Version"
        '
        'lblSiteKey
        '
        Me.lblSiteKey.AutoSize = True
        Me.lblSiteKey.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSiteKey.Location = New System.Drawing.Point(159, 119)
        Me.lblSiteKey.Name = "lblSiteKey"
        Me.lblSiteKey.Size = New System.Drawing.Size(68, 17)
        Me.lblSiteKey.TabIndex = 13
        Me.lblSiteKey.Text = "Site Key"
        '
        'lblSiteKeyName
        '
        Me.lblSiteKeyName.AutoSize = True
        Me.lblSiteKeyName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSiteKeyName.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblSiteKeyName.Location = New System.Drawing.Point(8, 121)
        Me.lblSiteKeyName.Name = "lblSiteKeyName"
        Me.lblSiteKeyName.Size = New System.Drawing.Size(146, 20)
        Me.lblSiteKeyName.TabIndex = 12
        Me.lblSiteKeyName.Text = "Site Key              :"
        '
        'lblTPCRN
        '
        Me.lblTPCRN.AutoSize = True
        Me.lblTPCRN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTPCRN.Location = New System.Drawing.Point(159, 92)
        Me.lblTPCRN.Name = "lblTPCRN"
        Me.lblTPCRN.Size = New System.Drawing.Size(121, 17)
        Me.lblTPCRN.TabIndex = 10
        Me.lblTPCRN.Text = "TPCRN Number"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label11.Location = New System.Drawing.Point(8, 93)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(145, 20)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "User Id / TPCRN :"
        '
        'labAppPath
        '
        Me.labAppPath.AutoSize = True
        Me.labAppPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAppPath.ForeColor = System.Drawing.Color.Blue
        Me.labAppPath.Location = New System.Drawing.Point(159, 39)
        Me.labAppPath.Name = "labAppPath"
        Me.labAppPath.Size = New System.Drawing.Size(154, 17)
        Me.labAppPath.TabIndex = 3
        Me.labAppPath.Text = "C:\TaxPro\TaxPro IT"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label5.Location = New System.Drawing.Point(8, 38)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(145, 20)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Program Folder   :"
        '
        'lblWebsite
        '
        Me.lblWebsite.AutoSize = True
        Me.lblWebsite.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebsite.Location = New System.Drawing.Point(513, 411)
        Me.lblWebsite.Name = "lblWebsite"
        Me.lblWebsite.Size = New System.Drawing.Size(144, 17)
        Me.lblWebsite.TabIndex = 16
        Me.lblWebsite.TabStop = True
        Me.lblWebsite.Text = "https://vendor.example"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(7, 6)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(202, 378)
        Me.PictureBox2.TabIndex = 13
        Me.PictureBox2.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lnkLogin)
        Me.Panel1.Controls.Add(Me.lblRenewal)
        Me.Panel1.Controls.Add(Me.lnkUpdate)
        Me.Panel1.Controls.Add(Me.LinkLabel1)
        Me.Panel1.Controls.Add(Me.lnlDownloadUpdates)
        Me.Panel1.Controls.Add(Me.btnProductActivation)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.lblWebsite)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.labDescription)
        Me.Panel1.Controls.Add(Me.labTitle)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(962, 538)
        Me.Panel1.TabIndex = 17
        '
        'lnkLogin
        '
        Me.lnkLogin.AutoSize = True
        Me.lnkLogin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkLogin.Location = New System.Drawing.Point(29, 447)
        Me.lnkLogin.Name = "lnkLogin"
        Me.lnkLogin.Size = New System.Drawing.Size(149, 18)
        Me.lnkLogin.TabIndex = 425
        Me.lnkLogin.TabStop = True
        Me.lnkLogin.Text = "TaxPro User Login"
        '
        'lblRenewal
        '
        Me.lblRenewal.AutoSize = True
        Me.lblRenewal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRenewal.Location = New System.Drawing.Point(29, 496)
        Me.lblRenewal.Name = "lblRenewal"
        Me.lblRenewal.Size = New System.Drawing.Size(142, 18)
        Me.lblRenewal.TabIndex = 424
        Me.lblRenewal.TabStop = True
        Me.lblRenewal.Text = "Renewal Payment"
        '
        'lnkUpdate
        '
        Me.lnkUpdate.AutoSize = True
        Me.lnkUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkUpdate.Location = New System.Drawing.Point(733, 496)
        Me.lnkUpdate.Name = "lnkUpdate"
        Me.lnkUpdate.Size = New System.Drawing.Size(177, 18)
        Me.lnkUpdate.TabIndex = 423
        Me.lnkUpdate.TabStop = True
        Me.lnkUpdate.Text = "Download Updates file"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(278, 411)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(163, 17)
        Me.LinkLabel1.TabIndex = 422
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "support@vendor.example"
        '
        'lnlDownloadUpdates
        '
        Me.lnlDownloadUpdates.AutoSize = True
        Me.lnlDownloadUpdates.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnlDownloadUpdates.Location = New System.Drawing.Point(741, 410)
        Me.lnlDownloadUpdates.Name = "lnlDownloadUpdates"
        Me.lnlDownloadUpdates.Size = New System.Drawing.Size(131, 18)
        Me.lnlDownloadUpdates.TabIndex = 421
        Me.lnlDownloadUpdates.TabStop = True
        Me.lnlDownloadUpdates.Text = "Download Setup"
        '
        'btnProductActivation
        '
        Me.btnProductActivation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnProductActivation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnProductActivation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProductActivation.Location = New System.Drawing.Point(223, 492)
        Me.btnProductActivation.Name = "btnProductActivation"
        Me.btnProductActivation.Size = New System.Drawing.Size(212, 28)
        Me.btnProductActivation.TabIndex = 420
        Me.btnProductActivation.Text = "&Product Activation"
        Me.ToolTip1.SetToolTip(Me.btnProductActivation, "Site Key Details and Import License File")
        '
        'btnClose
        '
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(516, 492)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(210, 28)
        Me.btnClose.TabIndex = 19
        Me.btnClose.Text = "&Close"
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'frmAbout
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(962, 538)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
	Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lnlDownloadUpdates As System.Windows.Forms.LinkLabel
    Friend WithEvents lblDataBaseName As System.Windows.Forms.Label
    Friend WithEvents lblDBPath As System.Windows.Forms.Label
    Friend WithEvents lblSharedFolder As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkUpdate As System.Windows.Forms.LinkLabel
    Friend WithEvents lblRenewal As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkLogin As System.Windows.Forms.LinkLabel
    Friend WithEvents lblLicenseFY As System.Windows.Forms.Label
#End Region 
End Class
