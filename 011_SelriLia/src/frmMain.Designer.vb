Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.frmToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.statPanel1 = New System.Windows.Forms.StatusStrip()
        Me.tsConStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsConStrip = New System.Windows.Forms.ToolStripSeparator()
        Me.tsServerPath = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsServerStrip = New System.Windows.Forms.ToolStripSeparator()
        Me.tsDBName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsYear = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsLicenseLbl = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsLicenseDate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsUserName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsRevIt = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsRelease = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsCompName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsExitBtn = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.frmIDSBtn = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pnlFormsBtn = New System.Windows.Forms.Panel()
        Me.btnForm32 = New System.Windows.Forms.Button()
        Me.btnForm31 = New System.Windows.Forms.Button()
        Me.btnForm30 = New System.Windows.Forms.Button()
        Me.btnForm27 = New System.Windows.Forms.Button()
        Me.btnForm26 = New System.Windows.Forms.Button()
        Me.btnForm25 = New System.Windows.Forms.Button()
        Me.btnForm24 = New System.Windows.Forms.Button()
        Me.btnForm23 = New System.Windows.Forms.Button()
        Me.btnForm22 = New System.Windows.Forms.Button()
        Me.btnForm21 = New System.Windows.Forms.Button()
        Me.btnForm20 = New System.Windows.Forms.Button()
        Me.btnForm19 = New System.Windows.Forms.Button()
        Me.btnForm18 = New System.Windows.Forms.Button()
        Me.btnForm17 = New System.Windows.Forms.Button()
        Me.btnForm16 = New System.Windows.Forms.Button()
        Me.btnForm15 = New System.Windows.Forms.Button()
        Me.btnForm14 = New System.Windows.Forms.Button()
        Me.btnForm13 = New System.Windows.Forms.Button()
        Me.btnForm12 = New System.Windows.Forms.Button()
        Me.btnForm11 = New System.Windows.Forms.Button()
        Me.btnForm10 = New System.Windows.Forms.Button()
        Me.btnForm9 = New System.Windows.Forms.Button()
        Me.btnForm8 = New System.Windows.Forms.Button()
        Me.btnForm7 = New System.Windows.Forms.Button()
        Me.btnForm6 = New System.Windows.Forms.Button()
        Me.btnForm5 = New System.Windows.Forms.Button()
        Me.btnForm4 = New System.Windows.Forms.Button()
        Me.btnForm3 = New System.Windows.Forms.Button()
        Me.btnForm2 = New System.Windows.Forms.Button()
        Me.btnForm1 = New System.Windows.Forms.Button()
        Me.pnlVerBtns = New System.Windows.Forms.Panel()
        Me.btnValidator = New System.Windows.Forms.Button()
        Me.btnPrinting = New System.Windows.Forms.Button()
        Me.btnCmp = New System.Windows.Forms.Button()
        Me.btnITRV = New System.Windows.Forms.Button()
        Me.btnchallan = New System.Windows.Forms.Button()
        Me.statPanel1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlFormsBtn.SuspendLayout()
        Me.pnlVerBtns.SuspendLayout()
        Me.SuspendLayout()
        '
        'frmToolTip
        '
        '
        'statPanel1
        '
        Me.statPanel1.AutoSize = False
        Me.statPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.statPanel1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.statPanel1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.statPanel1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsConStatus, Me.tsConStrip, Me.tsServerPath, Me.tsServerStrip, Me.tsDBName, Me.ToolStripSeparator15, Me.tsYear, Me.ToolStripSeparator5, Me.tsLicenseLbl, Me.tsLicenseDate, Me.ToolStripSeparator20, Me.tsUserName, Me.ToolStripSeparator10, Me.tsRevIt, Me.ToolStripSeparator16, Me.tsRelease, Me.ToolStripSeparator1, Me.tsCompName, Me.ToolStripSeparator19, Me.tsExitBtn})
        Me.statPanel1.Location = New System.Drawing.Point(0, 703)
        Me.statPanel1.Name = "statPanel1"
        Me.statPanel1.Size = New System.Drawing.Size(1482, 30)
        Me.statPanel1.SizingGrip = False
        Me.statPanel1.TabIndex = 10
        '
        'tsConStatus
        '
        Me.tsConStatus.ForeColor = System.Drawing.Color.Red
        Me.tsConStatus.Name = "tsConStatus"
        Me.tsConStatus.Size = New System.Drawing.Size(98, 25)
        Me.tsConStatus.Text = "Disconnected"
        '
        'tsConStrip
        '
        Me.tsConStrip.ForeColor = System.Drawing.Color.Gray
        Me.tsConStrip.Name = "tsConStrip"
        Me.tsConStrip.Size = New System.Drawing.Size(6, 30)
        '
        'tsServerPath
        '
        Me.tsServerPath.Name = "tsServerPath"
        Me.tsServerPath.Size = New System.Drawing.Size(81, 25)
        Me.tsServerPath.Text = "Local Path"
        '
        'tsServerStrip
        '
        Me.tsServerStrip.ForeColor = System.Drawing.Color.Gray
        Me.tsServerStrip.Name = "tsServerStrip"
        Me.tsServerStrip.Size = New System.Drawing.Size(6, 30)
        '
        'tsDBName
        '
        Me.tsDBName.ActiveLinkColor = System.Drawing.Color.White
        Me.tsDBName.Name = "tsDBName"
        Me.tsDBName.Size = New System.Drawing.Size(121, 25)
        Me.tsDBName.Text = "Database Name"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(6, 30)
        '
        'tsYear
        '
        Me.tsYear.Name = "tsYear"
        Me.tsYear.Size = New System.Drawing.Size(125, 25)
        Me.tsYear.Text = "Assessment Year"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 30)
        '
        'tsLicenseLbl
        '
        Me.tsLicenseLbl.ForeColor = System.Drawing.Color.DimGray
        Me.tsLicenseLbl.Name = "tsLicenseLbl"
        Me.tsLicenseLbl.Size = New System.Drawing.Size(117, 25)
        Me.tsLicenseLbl.Text = "License Date: "
        '
        'tsLicenseDate
        '
        Me.tsLicenseDate.ForeColor = System.Drawing.Color.DimGray
        Me.tsLicenseDate.Name = "tsLicenseDate"
        Me.tsLicenseDate.Size = New System.Drawing.Size(69, 25)
        Me.tsLicenseDate.Text = "Interval"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(6, 30)
        '
        'tsUserName
        '
        Me.tsUserName.ForeColor = System.Drawing.Color.DimGray
        Me.tsUserName.Name = "tsUserName"
        Me.tsUserName.Size = New System.Drawing.Size(72, 25)
        Me.tsUserName.Text = "User: N/A"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 30)
        '
        'tsRevIt
        '
        Me.tsRevIt.ForeColor = System.Drawing.Color.DimGray
        Me.tsRevIt.Name = "tsRevIt"
        Me.tsRevIt.Size = New System.Drawing.Size(111, 25)
        Me.tsRevIt.Text = "Revision Date"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(6, 30)
        '
        'tsRelease
        '
        Me.tsRelease.ForeColor = System.Drawing.Color.DimGray
        Me.tsRelease.Name = "tsRelease"
        Me.tsRelease.Size = New System.Drawing.Size(99, 25)
        Me.tsRelease.Text = "Release Date"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 30)
        '
        'tsCompName
        '
        Me.tsCompName.ForeColor = System.Drawing.Color.DimGray
        Me.tsCompName.Name = "tsCompName"
        Me.tsCompName.Size = New System.Drawing.Size(98, 25)
        Me.tsCompName.Text = "[Computer]"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(6, 30)
        '
        'tsExitBtn
        '
        Me.tsExitBtn.IsLink = True
        Me.tsExitBtn.LinkColor = System.Drawing.Color.Black
        Me.tsExitBtn.Name = "tsExitBtn"
        Me.tsExitBtn.Size = New System.Drawing.Size(41, 25)
        Me.tsExitBtn.Text = "Exit"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(114, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.frmIDSBtn, Me.ToolStripSeparator2})
        Me.ToolStrip1.Location = New System.Drawing.Point(1164, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(318, 34)
        Me.ToolStrip1.Stretch = True
        Me.ToolStrip1.TabIndex = 14
        '
        'frmIDSBtn
        '
        Me.frmIDSBtn.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.frmIDSBtn.BackColor = System.Drawing.Color.FromArgb(CType(CType(114, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.frmIDSBtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.frmIDSBtn.Image = CType(resources.GetObject("frmIDSBtn.Image"), System.Drawing.Image)
        Me.frmIDSBtn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.frmIDSBtn.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.frmIDSBtn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.frmIDSBtn.Name = "frmIDSBtn"
        Me.frmIDSBtn.Size = New System.Drawing.Size(281, 28)
        Me.frmIDSBtn.Text = " Assessee Particulars "
        Me.frmIDSBtn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 34)
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(114, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.Panel1.Controls.Add(Me.pnlFormsBtn)
        Me.Panel1.Controls.Add(Me.pnlVerBtns)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1482, 31)
        Me.Panel1.TabIndex = 16
        '
        'pnlFormsBtn
        '
        Me.pnlFormsBtn.AutoSize = True
        Me.pnlFormsBtn.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlFormsBtn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFormsBtn.Controls.Add(Me.btnForm32)
        Me.pnlFormsBtn.Controls.Add(Me.btnForm31)
        Me.pnlFormsBtn.Controls.Add(Me.btnForm30)
        Me.pnlFormsBtn.Controls.Add(Me.btnForm27)
        Me.pnlFormsBtn.Controls.Add(Me.btnForm26)
        Me.pnlFormsBtn.Controls.Add(Me.btnForm25)
        Me.pnlFormsBtn.Controls.Add(Me.btnForm24)
        Me.pnlFormsBtn.Controls.Add(Me.btnForm23)
        Me.pnlFormsBtn.Controls.Add(Me.btnForm22)
        Me.pnlFormsBtn.Controls.Add(Me.btnForm21)
        Me.pnlFormsBtn.Controls.Add(Me.btnForm20)
        Me.pnlFormsBtn.Controls.Add(Me.btnForm19)
        Me.pnlFormsBtn.Controls.Add(Me.btnForm18)
        Me.pnlFormsBtn.Controls.Add(Me.btnForm17)
        Me.pnlFormsBtn.Controls.Add(Me.btnForm16)
        Me.pnlFormsBtn.Controls.Add(Me.btnForm15)
        Me.pnlFormsBtn.Controls.Add(Me.btnForm14)
        Me.pnlFormsBtn.Controls.Add(Me.btnForm13)
        Me.pnlFormsBtn.Controls.Add(Me.btnForm12)
        Me.pnlFormsBtn.Controls.Add(Me.btnForm11)
        Me.pnlFormsBtn.Controls.Add(Me.btnForm10)
        Me.pnlFormsBtn.Controls.Add(Me.btnForm9)
        Me.pnlFormsBtn.Controls.Add(Me.btnForm8)
        Me.pnlFormsBtn.Controls.Add(Me.btnForm7)
        Me.pnlFormsBtn.Controls.Add(Me.btnForm6)
        Me.pnlFormsBtn.Controls.Add(Me.btnForm5)
        Me.pnlFormsBtn.Controls.Add(Me.btnForm4)
        Me.pnlFormsBtn.Controls.Add(Me.btnForm3)
        Me.pnlFormsBtn.Controls.Add(Me.btnForm2)
        Me.pnlFormsBtn.Controls.Add(Me.btnForm1)
        Me.pnlFormsBtn.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlFormsBtn.Location = New System.Drawing.Point(0, 0)
        Me.pnlFormsBtn.Name = "pnlFormsBtn"
        Me.pnlFormsBtn.Size = New System.Drawing.Size(1000, 31)
        Me.pnlFormsBtn.TabIndex = 10
        '
        'btnForm32
        '
        Me.btnForm32.AutoSize = True
        Me.btnForm32.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnForm32.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnForm32.Location = New System.Drawing.Point(950, -1)
        Me.btnForm32.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.btnForm32.Name = "btnForm32"
        Me.btnForm32.Size = New System.Drawing.Size(49, 27)
        Me.btnForm32.TabIndex = 31
        Me.btnForm32.Text = "ITR 7A"
        Me.btnForm32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnForm32.UseVisualStyleBackColor = False
        '
        'btnForm31
        '
        Me.btnForm31.AutoSize = True
        Me.btnForm31.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnForm31.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnForm31.Location = New System.Drawing.Point(900, -1)
        Me.btnForm31.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.btnForm31.Name = "btnForm31"
        Me.btnForm31.Size = New System.Drawing.Size(49, 27)
        Me.btnForm31.TabIndex = 30
        Me.btnForm31.Text = "ITR 6A"
        Me.btnForm31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnForm31.UseVisualStyleBackColor = False
        '
        'btnForm30
        '
        Me.btnForm30.AutoSize = True
        Me.btnForm30.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnForm30.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnForm30.Location = New System.Drawing.Point(840, -1)
        Me.btnForm30.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.btnForm30.Name = "btnForm30"
        Me.btnForm30.Size = New System.Drawing.Size(61, 27)
        Me.btnForm30.TabIndex = 29
        Me.btnForm30.Text = "ITR 3-17"
        Me.btnForm30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnForm30.UseVisualStyleBackColor = False
        '
        'btnForm27
        '
        Me.btnForm27.AutoSize = True
        Me.btnForm27.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnForm27.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnForm27.Location = New System.Drawing.Point(758, -1)
        Me.btnForm27.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.btnForm27.Name = "btnForm27"
        Me.btnForm27.Size = New System.Drawing.Size(51, 27)
        Me.btnForm27.TabIndex = 26
        Me.btnForm27.Text = "ITR 2A"
        Me.btnForm27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnForm27.UseVisualStyleBackColor = False
        '
        'btnForm26
        '
        Me.btnForm26.AutoSize = True
        Me.btnForm26.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnForm26.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnForm26.Location = New System.Drawing.Point(707, -1)
        Me.btnForm26.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.btnForm26.Name = "btnForm26"
        Me.btnForm26.Size = New System.Drawing.Size(49, 27)
        Me.btnForm26.TabIndex = 25
        Me.btnForm26.Text = "ITR 1A"
        Me.btnForm26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnForm26.UseVisualStyleBackColor = False
        '
        'btnForm25
        '
        Me.btnForm25.AutoSize = True
        Me.btnForm25.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnForm25.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnForm25.Location = New System.Drawing.Point(650, -1)
        Me.btnForm25.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.btnForm25.Name = "btnForm25"
        Me.btnForm25.Size = New System.Drawing.Size(57, 27)
        Me.btnForm25.TabIndex = 24
        Me.btnForm25.Text = "ITR 4-16"
        Me.btnForm25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnForm25.UseVisualStyleBackColor = False
        '
        'btnForm24
        '
        Me.btnForm24.AutoSize = True
        Me.btnForm24.BackColor = System.Drawing.Color.Silver
        Me.btnForm24.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnForm24.Location = New System.Drawing.Point(594, -1)
        Me.btnForm24.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.btnForm24.Name = "btnForm24"
        Me.btnForm24.Size = New System.Drawing.Size(54, 27)
        Me.btnForm24.TabIndex = 23
        Me.btnForm24.Text = "ITR 1S"
        Me.btnForm24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnForm24.UseVisualStyleBackColor = False
        '
        'btnForm23
        '
        Me.btnForm23.AutoSize = True
        Me.btnForm23.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnForm23.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnForm23.Location = New System.Drawing.Point(536, -1)
        Me.btnForm23.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.btnForm23.Name = "btnForm23"
        Me.btnForm23.Size = New System.Drawing.Size(57, 27)
        Me.btnForm23.TabIndex = 22
        Me.btnForm23.Text = "ITR 5-17"
        Me.btnForm23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnForm23.UseVisualStyleBackColor = False
        '
        'btnForm22
        '
        Me.btnForm22.AutoSize = True
        Me.btnForm22.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnForm22.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnForm22.Location = New System.Drawing.Point(449, -1)
        Me.btnForm22.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.btnForm22.Name = "btnForm22"
        Me.btnForm22.Size = New System.Drawing.Size(35, 27)
        Me.btnForm22.TabIndex = 21
        Me.btnForm22.Text = "ITR 7"
        Me.btnForm22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnForm22.UseVisualStyleBackColor = False
        '
        'btnForm21
        '
        Me.btnForm21.AutoSize = True
        Me.btnForm21.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnForm21.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnForm21.Location = New System.Drawing.Point(397, -1)
        Me.btnForm21.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.btnForm21.Name = "btnForm21"
        Me.btnForm21.Size = New System.Drawing.Size(35, 27)
        Me.btnForm21.TabIndex = 18
        Me.btnForm21.Text = "ITR 6"
        Me.btnForm21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnForm21.UseVisualStyleBackColor = False
        '
        'btnForm20
        '
        Me.btnForm20.AutoSize = True
        Me.btnForm20.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnForm20.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnForm20.Location = New System.Drawing.Point(348, -1)
        Me.btnForm20.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.btnForm20.Name = "btnForm20"
        Me.btnForm20.Size = New System.Drawing.Size(43, 27)
        Me.btnForm20.TabIndex = 17
        Me.btnForm20.Text = "ITR 5"
        Me.btnForm20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnForm20.UseVisualStyleBackColor = False
        '
        'btnForm19
        '
        Me.btnForm19.AutoSize = True
        Me.btnForm19.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnForm19.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnForm19.Location = New System.Drawing.Point(307, -1)
        Me.btnForm19.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.btnForm19.Name = "btnForm19"
        Me.btnForm19.Size = New System.Drawing.Size(36, 27)
        Me.btnForm19.TabIndex = 15
        Me.btnForm19.Text = "ITR 4"
        Me.btnForm19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnForm19.UseVisualStyleBackColor = False
        '
        'btnForm18
        '
        Me.btnForm18.AutoSize = True
        Me.btnForm18.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnForm18.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnForm18.Location = New System.Drawing.Point(263, -1)
        Me.btnForm18.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.btnForm18.Name = "btnForm18"
        Me.btnForm18.Size = New System.Drawing.Size(37, 27)
        Me.btnForm18.TabIndex = 13
        Me.btnForm18.Text = "ITR 3"
        Me.btnForm18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnForm18.UseVisualStyleBackColor = False
        '
        'btnForm17
        '
        Me.btnForm17.AutoSize = True
        Me.btnForm17.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnForm17.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnForm17.Location = New System.Drawing.Point(224, -1)
        Me.btnForm17.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.btnForm17.Name = "btnForm17"
        Me.btnForm17.Size = New System.Drawing.Size(34, 27)
        Me.btnForm17.TabIndex = 12
        Me.btnForm17.Text = "ITR 2"
        Me.btnForm17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnForm17.UseVisualStyleBackColor = False
        '
        'btnForm16
        '
        Me.btnForm16.AutoSize = True
        Me.btnForm16.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnForm16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnForm16.Location = New System.Drawing.Point(185, -1)
        Me.btnForm16.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.btnForm16.Name = "btnForm16"
        Me.btnForm16.Size = New System.Drawing.Size(34, 27)
        Me.btnForm16.TabIndex = 11
        Me.btnForm16.Text = "ITR 1"
        Me.btnForm16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnForm16.UseVisualStyleBackColor = False
        '
        'btnForm15
        '
        Me.btnForm15.AutoSize = True
        Me.btnForm15.BackColor = System.Drawing.Color.Gainsboro
        Me.btnForm15.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnForm15.Location = New System.Drawing.Point(136, -1)
        Me.btnForm15.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.btnForm15.Name = "btnForm15"
        Me.btnForm15.Size = New System.Drawing.Size(47, 27)
        Me.btnForm15.TabIndex = 10
        Me.btnForm15.Text = "ITR 23"
        Me.btnForm15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnForm15.UseVisualStyleBackColor = False
        '
        'btnForm14
        '
        Me.btnForm14.AutoSize = True
        Me.btnForm14.BackColor = System.Drawing.Color.Gainsboro
        Me.btnForm14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnForm14.Location = New System.Drawing.Point(92, -1)
        Me.btnForm14.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.btnForm14.Name = "btnForm14"
        Me.btnForm14.Size = New System.Drawing.Size(43, 27)
        Me.btnForm14.TabIndex = 9
        Me.btnForm14.Text = "Pr. 26Q"
        Me.btnForm14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnForm14.UseVisualStyleBackColor = False
        '
        'btnForm13
        '
        Me.btnForm13.AutoSize = True
        Me.btnForm13.BackColor = System.Drawing.Color.Gainsboro
        Me.btnForm13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnForm13.Location = New System.Drawing.Point(46, -1)
        Me.btnForm13.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.btnForm13.Name = "btnForm13"
        Me.btnForm13.Size = New System.Drawing.Size(44, 27)
        Me.btnForm13.TabIndex = 8
        Me.btnForm13.Text = "GI - P"
        Me.btnForm13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnForm13.UseVisualStyleBackColor = False
        '
        'btnForm12
        '
        Me.btnForm12.AutoSize = True
        Me.btnForm12.BackColor = System.Drawing.Color.Gainsboro
        Me.btnForm12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnForm12.Location = New System.Drawing.Point(-1, -1)
        Me.btnForm12.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.btnForm12.Name = "btnForm12"
        Me.btnForm12.Size = New System.Drawing.Size(45, 27)
        Me.btnForm12.TabIndex = 7
        Me.btnForm12.Text = "GI - A"
        Me.btnForm12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnForm12.UseVisualStyleBackColor = False
        '
        'btnForm11
        '
        Me.btnForm11.AutoSize = True
        Me.btnForm11.BackColor = System.Drawing.Color.Gainsboro
        Me.btnForm11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnForm11.Location = New System.Drawing.Point(-38, -1)
        Me.btnForm11.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.btnForm11.Name = "btnForm11"
        Me.btnForm11.Size = New System.Drawing.Size(35, 27)
        Me.btnForm11.TabIndex = 6
        Me.btnForm11.Text = "S - CG"
        Me.btnForm11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnForm11.UseVisualStyleBackColor = False
        '
        'btnForm10
        '
        Me.btnForm10.AutoSize = True
        Me.btnForm10.BackColor = System.Drawing.Color.Gainsboro
        Me.btnForm10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnForm10.Location = New System.Drawing.Point(-76, -1)
        Me.btnForm10.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.btnForm10.Name = "btnForm10"
        Me.btnForm10.Size = New System.Drawing.Size(35, 27)
        Me.btnForm10.TabIndex = 5
        Me.btnForm10.Text = "S - BP"
        Me.btnForm10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnForm10.UseVisualStyleBackColor = False
        '
        'btnForm9
        '
        Me.btnForm9.AutoSize = True
        Me.btnForm9.BackColor = System.Drawing.Color.Gainsboro
        Me.btnForm9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnForm9.Location = New System.Drawing.Point(-549, -1)
        Me.btnForm9.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.btnForm9.Name = "btnForm9"
        Me.btnForm9.Size = New System.Drawing.Size(34, 27)
        Me.btnForm9.TabIndex = 4
        Me.btnForm9.Text = "24Q"
        Me.btnForm9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnForm9.UseVisualStyleBackColor = False
        '
        'btnForm8
        '
        Me.btnForm8.AutoSize = True
        Me.btnForm8.BackColor = System.Drawing.Color.Gainsboro
        Me.btnForm8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnForm8.Location = New System.Drawing.Point(-676, -1)
        Me.btnForm8.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.btnForm8.Name = "btnForm8"
        Me.btnForm8.Size = New System.Drawing.Size(36, 27)
        Me.btnForm8.TabIndex = 3
        Me.btnForm8.Text = "CA - 3"
        Me.btnForm8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnForm8.UseVisualStyleBackColor = False
        '
        'btnForm7
        '
        Me.btnForm7.AutoSize = True
        Me.btnForm7.BackColor = System.Drawing.Color.Gainsboro
        Me.btnForm7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnForm7.Location = New System.Drawing.Point(-711, -1)
        Me.btnForm7.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.btnForm7.Name = "btnForm7"
        Me.btnForm7.Size = New System.Drawing.Size(34, 27)
        Me.btnForm7.TabIndex = 2
        Me.btnForm7.Text = "CA - 1"
        Me.btnForm7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnForm7.UseVisualStyleBackColor = False
        '
        'btnForm6
        '
        Me.btnForm6.AutoSize = True
        Me.btnForm6.BackColor = System.Drawing.Color.Gainsboro
        Me.btnForm6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnForm6.Location = New System.Drawing.Point(-764, -1)
        Me.btnForm6.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.btnForm6.Name = "btnForm6"
        Me.btnForm6.Size = New System.Drawing.Size(35, 27)
        Me.btnForm6.TabIndex = 1
        Me.btnForm6.Text = "CA - 2"
        Me.btnForm6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnForm6.UseVisualStyleBackColor = False
        '
        'btnForm5
        '
        Me.btnForm5.AutoSize = True
        Me.btnForm5.BackColor = System.Drawing.Color.Gainsboro
        Me.btnForm5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnForm5.Location = New System.Drawing.Point(-818, -1)
        Me.btnForm5.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.btnForm5.Name = "btnForm5"
        Me.btnForm5.Size = New System.Drawing.Size(36, 27)
        Me.btnForm5.TabIndex = 0
        Me.btnForm5.Text = "DT - 1"
        Me.btnForm5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnForm5.UseVisualStyleBackColor = False
        '
        'btnForm4
        '
        Me.btnForm4.AutoSize = True
        Me.btnForm4.BackColor = System.Drawing.Color.Gainsboro
        Me.btnForm4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnForm4.Location = New System.Drawing.Point(-871, -1)
        Me.btnForm4.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.btnForm4.Name = "btnForm4"
        Me.btnForm4.Size = New System.Drawing.Size(35, 27)
        Me.btnForm4.TabIndex = 0
        Me.btnForm4.Text = "MR -1"
        Me.btnForm4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnForm4.UseVisualStyleBackColor = False
        '
        'btnForm3
        '
        Me.btnForm3.AutoSize = True
        Me.btnForm3.BackColor = System.Drawing.Color.Gainsboro
        Me.btnForm3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnForm3.Location = New System.Drawing.Point(-930, -1)
        Me.btnForm3.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.btnForm3.Name = "btnForm3"
        Me.btnForm3.Size = New System.Drawing.Size(57, 27)
        Me.btnForm3.TabIndex = 0
        Me.btnForm3.Text = "Form - C"
        Me.btnForm3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnForm3.UseVisualStyleBackColor = False
        '
        'btnForm2
        '
        Me.btnForm2.AutoSize = True
        Me.btnForm2.BackColor = System.Drawing.Color.Gainsboro
        Me.btnForm2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnForm2.Location = New System.Drawing.Point(-997, -1)
        Me.btnForm2.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.btnForm2.Name = "btnForm2"
        Me.btnForm2.Size = New System.Drawing.Size(53, 27)
        Me.btnForm2.TabIndex = 0
        Me.btnForm2.Text = "Form - B"
        Me.btnForm2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnForm2.UseVisualStyleBackColor = False
        '
        'btnForm1
        '
        Me.btnForm1.AutoSize = True
        Me.btnForm1.BackColor = System.Drawing.Color.Gainsboro
        Me.btnForm1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnForm1.Location = New System.Drawing.Point(-1020, -1)
        Me.btnForm1.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.btnForm1.Name = "btnForm1"
        Me.btnForm1.Size = New System.Drawing.Size(21, 27)
        Me.btnForm1.TabIndex = 0
        Me.btnForm1.Text = "A"
        Me.btnForm1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnForm1.UseVisualStyleBackColor = False
        '
        'pnlVerBtns
        '
        Me.pnlVerBtns.AutoSize = True
        Me.pnlVerBtns.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlVerBtns.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlVerBtns.Controls.Add(Me.btnValidator)
        Me.pnlVerBtns.Controls.Add(Me.btnPrinting)
        Me.pnlVerBtns.Controls.Add(Me.btnCmp)
        Me.pnlVerBtns.Controls.Add(Me.btnITRV)
        Me.pnlVerBtns.Controls.Add(Me.btnchallan)
        Me.pnlVerBtns.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlVerBtns.Location = New System.Drawing.Point(1000, 0)
        Me.pnlVerBtns.Name = "pnlVerBtns"
        Me.pnlVerBtns.Size = New System.Drawing.Size(482, 31)
        Me.pnlVerBtns.TabIndex = 12
        '
        'btnValidator
        '
        Me.btnValidator.AutoSize = True
        Me.btnValidator.BackColor = System.Drawing.Color.Goldenrod
        Me.btnValidator.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnValidator.Location = New System.Drawing.Point(-1, 0)
        Me.btnValidator.Margin = New System.Windows.Forms.Padding(1, 2, 2, 3)
        Me.btnValidator.Name = "btnValidator"
        Me.btnValidator.Size = New System.Drawing.Size(120, 28)
        Me.btnValidator.TabIndex = 24
        Me.btnValidator.Text = "Validator"
        Me.btnValidator.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnValidator.UseVisualStyleBackColor = False
        '
        'btnPrinting
        '
        Me.btnPrinting.AutoSize = True
        Me.btnPrinting.BackColor = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(193, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnPrinting.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnPrinting.Location = New System.Drawing.Point(121, 0)
        Me.btnPrinting.Margin = New System.Windows.Forms.Padding(2, 2, 1, 3)
        Me.btnPrinting.Name = "btnPrinting"
        Me.btnPrinting.Size = New System.Drawing.Size(60, 28)
        Me.btnPrinting.TabIndex = 10
        Me.btnPrinting.Text = "Printing"
        Me.btnPrinting.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnPrinting.UseVisualStyleBackColor = False
        '
        'btnCmp
        '
        Me.btnCmp.AutoSize = True
        Me.btnCmp.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCmp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnCmp.Location = New System.Drawing.Point(182, 0)
        Me.btnCmp.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.btnCmp.Name = "btnCmp"
        Me.btnCmp.Size = New System.Drawing.Size(99, 28)
        Me.btnCmp.TabIndex = 16
        Me.btnCmp.Text = "Computations"
        Me.btnCmp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCmp.UseVisualStyleBackColor = False
        '
        'btnITRV
        '
        Me.btnITRV.AutoSize = True
        Me.btnITRV.BackColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.btnITRV.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnITRV.Location = New System.Drawing.Point(340, 0)
        Me.btnITRV.Margin = New System.Windows.Forms.Padding(1, 2, 2, 3)
        Me.btnITRV.Name = "btnITRV"
        Me.btnITRV.Size = New System.Drawing.Size(60, 28)
        Me.btnITRV.TabIndex = 26
        Me.btnITRV.Text = "ITR-V"
        Me.btnITRV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnITRV.UseVisualStyleBackColor = False
        '
        'btnchallan
        '
        Me.btnchallan.AutoSize = True
        Me.btnchallan.BackColor = System.Drawing.Color.SeaGreen
        Me.btnchallan.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnchallan.Location = New System.Drawing.Point(282, 0)
        Me.btnchallan.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.btnchallan.Name = "btnchallan"
        Me.btnchallan.Size = New System.Drawing.Size(57, 28)
        Me.btnchallan.TabIndex = 22
        Me.btnchallan.Text = "Challan"
        Me.btnchallan.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnchallan.UseVisualStyleBackColor = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1482, 733)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.statPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.Name = "frmMain"
        Me.Text = "MDI Parent"
        Me.statPanel1.ResumeLayout(False)
        Me.statPanel1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlFormsBtn.ResumeLayout(False)
        Me.pnlFormsBtn.PerformLayout()
        Me.pnlVerBtns.ResumeLayout(False)
        Me.pnlVerBtns.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents frmToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents statPanel1 As StatusStrip
    Friend WithEvents tsConStatus As ToolStripStatusLabel
    Friend WithEvents tsConStrip As ToolStripSeparator
    Friend WithEvents tsServerPath As ToolStripStatusLabel
    Friend WithEvents tsServerStrip As ToolStripSeparator
    Friend WithEvents tsDBName As ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator15 As ToolStripSeparator
    Friend WithEvents tsYear As ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents tsLicenseLbl As ToolStripStatusLabel
    Friend WithEvents tsLicenseDate As ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator20 As ToolStripSeparator
    Friend WithEvents tsUserName As ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator10 As ToolStripSeparator
    Friend WithEvents tsRevIt As ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator16 As ToolStripSeparator
    Friend WithEvents tsRelease As ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tsCompName As ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator19 As ToolStripSeparator
    Friend WithEvents tsExitBtn As ToolStripStatusLabel
    Private WithEvents ToolStrip1 As ToolStrip
    Private WithEvents frmIDSBtn As ToolStripButton
    Private WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents Panel1 As Panel
    Private WithEvents pnlFormsBtn As Panel
    Private WithEvents btnForm32 As Button
    Private WithEvents btnForm31 As Button
    Private WithEvents btnForm30 As Button
    Private WithEvents btnForm27 As Button
    Private WithEvents btnForm26 As Button
    Private WithEvents btnForm25 As Button
    Private WithEvents btnForm24 As Button
    Private WithEvents btnForm23 As Button
    Private WithEvents btnForm22 As Button
    Private WithEvents btnForm21 As Button
    Private WithEvents btnForm20 As Button
    Private WithEvents btnForm19 As Button
    Private WithEvents btnForm18 As Button
    Private WithEvents btnForm17 As Button
    Private WithEvents btnForm16 As Button
    Private WithEvents btnForm15 As Button
    Private WithEvents btnForm14 As Button
    Private WithEvents btnForm13 As Button
    Private WithEvents btnForm12 As Button
    Private WithEvents btnForm11 As Button
    Private WithEvents btnForm10 As Button
    Private WithEvents btnForm9 As Button
    Private WithEvents btnForm8 As Button
    Private WithEvents btnForm7 As Button
    Private WithEvents btnForm6 As Button
    Private WithEvents btnForm5 As Button
    Private WithEvents btnForm4 As Button
    Private WithEvents btnForm3 As Button
    Private WithEvents btnForm2 As Button
    Private WithEvents btnForm1 As Button
    Private WithEvents pnlVerBtns As Panel
    Private WithEvents btnPrinting As Button
    Private WithEvents btnITRV As Button
    Private WithEvents btnCmp As Button
    Private WithEvents btnValidator As Button
    Private WithEvents btnchallan As Button
End Class
