Partial Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAssesseeIndex))
        '
        'txtOfficeName
        '
        Me.txtOfficeName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOfficeName.Location = New System.Drawing.Point(456, 135)
        Me.txtOfficeName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOfficeName.Name = "txtOfficeName"
        Me.txtOfficeName.ReadOnly = True
        Me.txtOfficeName.Size = New System.Drawing.Size(205, 26)
        Me.txtOfficeName.TabIndex = 51
        '
        'txtMobileNo
        '
        Me.txtMobileNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtMobileNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMobileNo.Location = New System.Drawing.Point(456, 165)
        Me.txtMobileNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMobileNo.Name = "txtMobileNo"
        Me.txtMobileNo.ReadOnly = True
        Me.txtMobileNo.Size = New System.Drawing.Size(205, 26)
        Me.txtMobileNo.TabIndex = 16
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(8, 140)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(55, 20)
        Me.Label42.TabIndex = 40
        Me.Label42.Text = "Group"
        '
        'txtAssesseeGroup
        '
        Me.txtAssesseeGroup.BackColor = System.Drawing.SystemColors.Window
        Me.txtAssesseeGroup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAssesseeGroup.Location = New System.Drawing.Point(99, 135)
        Me.txtAssesseeGroup.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAssesseeGroup.Name = "txtAssesseeGroup"
        Me.txtAssesseeGroup.ReadOnly = True
        Me.txtAssesseeGroup.Size = New System.Drawing.Size(214, 26)
        Me.txtAssesseeGroup.TabIndex = 15
        '
        'PicPanSearch
        '
        Me.PicPanSearch.BackgroundImage = My.Resources.Resources.Search
        Me.PicPanSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PicPanSearch.Location = New System.Drawing.Point(261, 46)
        Me.PicPanSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.PicPanSearch.Name = "PicPanSearch"
        Me.PicPanSearch.Size = New System.Drawing.Size(48, 26)
        Me.PicPanSearch.TabIndex = 38
        Me.PicPanSearch.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicPanSearch, "Find Name as per PAN")
        '
        'txtLastName
        '
        Me.txtLastName.BackColor = System.Drawing.SystemColors.Window
        Me.txtLastName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLastName.Location = New System.Drawing.Point(161, 16)
        Me.txtLastName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.ReadOnly = True
        Me.txtLastName.Size = New System.Drawing.Size(501, 26)
        Me.txtLastName.TabIndex = 3
        '
        'txtPANDOB
        '
        Me.txtPANDOB.BackColor = System.Drawing.SystemColors.Window
        Me.txtPANDOB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPANDOB.Location = New System.Drawing.Point(456, 194)
        Me.txtPANDOB.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPANDOB.Name = "txtPANDOB"
        Me.txtPANDOB.ReadOnly = True
        Me.txtPANDOB.Size = New System.Drawing.Size(179, 26)
        Me.txtPANDOB.TabIndex = 18
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(345, 198)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(81, 20)
        Me.Label36.TabIndex = 35
        Me.Label36.Text = "PANDOB"
        '
        'txtPrefix
        '
        Me.txtPrefix.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrefix.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrefix.Location = New System.Drawing.Point(99, 16)
        Me.txtPrefix.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPrefix.Name = "txtPrefix"
        Me.txtPrefix.ReadOnly = True
        Me.txtPrefix.Size = New System.Drawing.Size(61, 26)
        Me.txtPrefix.TabIndex = 0
        '
        'lblSenior
        '
        Me.lblSenior.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSenior.ForeColor = System.Drawing.Color.Maroon
        Me.lblSenior.Location = New System.Drawing.Point(52, 82)
        Me.lblSenior.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSenior.Name = "lblSenior"
        Me.lblSenior.Size = New System.Drawing.Size(39, 25)
        Me.lblSenior.TabIndex = 24
        Me.lblSenior.Text = "Senior\Minor"
        '
        'txtResStatus
        '
        Me.txtResStatus.BackColor = System.Drawing.SystemColors.Window
        Me.txtResStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtResStatus.Location = New System.Drawing.Point(456, 106)
        Me.txtResStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.txtResStatus.Name = "txtResStatus"
        Me.txtResStatus.ReadOnly = True
        Me.txtResStatus.Size = New System.Drawing.Size(82, 26)
        Me.txtResStatus.TabIndex = 10
        '
        'txtGender
        '
        Me.txtGender.BackColor = System.Drawing.SystemColors.Window
        Me.txtGender.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGender.Location = New System.Drawing.Point(215, 75)
        Me.txtGender.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGender.Name = "txtGender"
        Me.txtGender.ReadOnly = True
        Me.txtGender.Size = New System.Drawing.Size(98, 26)
        Me.txtGender.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.txtGender, "Sex")
        '
        'txtPin
        '
        Me.txtPin.BackColor = System.Drawing.SystemColors.Window
        Me.txtPin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPin.Location = New System.Drawing.Point(591, 106)
        Me.txtPin.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPin.Name = "txtPin"
        Me.txtPin.ReadOnly = True
        Me.txtPin.Size = New System.Drawing.Size(70, 26)
        Me.txtPin.TabIndex = 11
        '
        'txtPANStatus
        '
        Me.txtPANStatus.BackColor = System.Drawing.SystemColors.Window
        Me.txtPANStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPANStatus.Location = New System.Drawing.Point(456, 75)
        Me.txtPANStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPANStatus.Name = "txtPANStatus"
        Me.txtPANStatus.ReadOnly = True
        Me.txtPANStatus.Size = New System.Drawing.Size(205, 26)
        Me.txtPANStatus.TabIndex = 8
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(345, 80)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(57, 20)
        Me.Label29.TabIndex = 27
        Me.Label29.Text = "Status"
        '
        'txtFileNo
        '
        Me.txtFileNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtFileNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFileNo.Location = New System.Drawing.Point(99, 106)
        Me.txtFileNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFileNo.Name = "txtFileNo"
        Me.txtFileNo.ReadOnly = True
        Me.txtFileNo.Size = New System.Drawing.Size(114, 26)
        Me.txtFileNo.TabIndex = 12
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(8, 112)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(66, 20)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "File No."
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(547, 108)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(36, 20)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "PIN"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 81)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(47, 20)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "DOB"
        '
        'txtDOB
        '
        Me.txtDOB.BackColor = System.Drawing.SystemColors.Window
        Me.txtDOB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDOB.Location = New System.Drawing.Point(99, 75)
        Me.txtDOB.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDOB.Mask = "##/##/####"
        Me.txtDOB.Name = "txtDOB"
        Me.txtDOB.ReadOnly = True
        Me.txtDOB.Size = New System.Drawing.Size(114, 26)
        Me.txtDOB.TabIndex = 6
        '
        'txtMiddleName
        '
        Me.txtMiddleName.BackColor = System.Drawing.SystemColors.Window
        Me.txtMiddleName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMiddleName.Location = New System.Drawing.Point(309, 16)
        Me.txtMiddleName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMiddleName.Name = "txtMiddleName"
        Me.txtMiddleName.ReadOnly = True
        Me.txtMiddleName.Size = New System.Drawing.Size(146, 26)
        Me.txtMiddleName.TabIndex = 2
        '
        'txtFirstName
        '
        Me.txtFirstName.BackColor = System.Drawing.SystemColors.Window
        Me.txtFirstName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFirstName.Location = New System.Drawing.Point(161, 16)
        Me.txtFirstName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.ReadOnly = True
        Me.txtFirstName.Size = New System.Drawing.Size(146, 26)
        Me.txtFirstName.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 21)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 20)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Name "
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(345, 111)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(92, 20)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Res Status"
        '
        'txtPAN
        '
        Me.txtPAN.BackColor = System.Drawing.SystemColors.Window
        Me.txtPAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPAN.Location = New System.Drawing.Point(99, 46)
        Me.txtPAN.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPAN.Name = "txtPAN"
        Me.txtPAN.ReadOnly = True
        Me.txtPAN.Size = New System.Drawing.Size(161, 26)
        Me.txtPAN.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 50)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "PAN"
        '
        'btnViolet
        '
        Me.btnViolet.BackgroundImage = My.Resources.Resources.VioletBackGround
        Me.btnViolet.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnViolet.Location = New System.Drawing.Point(625, 638)
        Me.btnViolet.Margin = New System.Windows.Forms.Padding(4)
        Me.btnViolet.Name = "btnViolet"
        Me.btnViolet.Size = New System.Drawing.Size(35, 28)
        Me.btnViolet.TabIndex = 48
        Me.btnViolet.Text = "Button2"
        Me.btnViolet.UseVisualStyleBackColor = True
        Me.btnViolet.Visible = False
        '
        'btnUpdate
        '
        Me.btnUpdate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnUpdate.Location = New System.Drawing.Point(251, 11)
        Me.btnUpdate.Margin = New System.Windows.Forms.Padding(4)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(191, 31)
        Me.btnUpdate.TabIndex = 9
        Me.btnUpdate.Text = "&Update Assessee"
        Me.btnUpdate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btnUpdate, "Update Assessee Details")
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'btnGreen
        '
        Me.btnGreen.BackgroundImage = My.Resources.Resources.BackGround12
        Me.btnGreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGreen.Location = New System.Drawing.Point(568, 638)
        Me.btnGreen.Margin = New System.Windows.Forms.Padding(4)
        Me.btnGreen.Name = "btnGreen"
        Me.btnGreen.Size = New System.Drawing.Size(31, 28)
        Me.btnGreen.TabIndex = 47
        Me.btnGreen.Text = "Button1"
        Me.btnGreen.UseVisualStyleBackColor = True
        Me.btnGreen.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(11, 605)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(61, 18)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = "Remark"
        '
        'btnAddAssessee
        '
        Me.btnAddAssessee.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAddAssessee.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddAssessee.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddAssessee.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddAssessee.Location = New System.Drawing.Point(51, 11)
        Me.btnAddAssessee.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAddAssessee.Name = "btnAddAssessee"
        Me.btnAddAssessee.Size = New System.Drawing.Size(191, 31)
        Me.btnAddAssessee.TabIndex = 8
        Me.btnAddAssessee.Text = "&Add Assessee"
        Me.ToolTip1.SetToolTip(Me.btnAddAssessee, "Add New Assessee")
        Me.btnAddAssessee.UseVisualStyleBackColor = False
        '
        'PicAssesseeSerach
        '
        Me.PicAssesseeSerach.BackgroundImage = My.Resources.Resources.Search
        Me.PicAssesseeSerach.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PicAssesseeSerach.Location = New System.Drawing.Point(537, 62)
        Me.PicAssesseeSerach.Margin = New System.Windows.Forms.Padding(4)
        Me.PicAssesseeSerach.Name = "PicAssesseeSerach"
        Me.PicAssesseeSerach.Size = New System.Drawing.Size(48, 26)
        Me.PicAssesseeSerach.TabIndex = 34
        Me.PicAssesseeSerach.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicAssesseeSerach, "Click here to search Assessee by Income head for selected A.Y.")
        '
        'picNext
        '
        Me.picNext.BackgroundImage = My.Resources.Resources._Next
        Me.picNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picNext.Location = New System.Drawing.Point(16, 763)
        Me.picNext.Margin = New System.Windows.Forms.Padding(4)
        Me.picNext.Name = "picNext"
        Me.picNext.Size = New System.Drawing.Size(41, 37)
        Me.picNext.TabIndex = 63
        Me.picNext.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picNext, "Press Ctrl key to switch to Menu bar")
        '
        'pnlAssesseeMaster
        '
        Me.pnlAssesseeMaster.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlAssesseeMaster.Location = New System.Drawing.Point(536, 63)
        Me.pnlAssesseeMaster.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlAssesseeMaster.Name = "pnlAssesseeMaster"
        Me.pnlAssesseeMaster.Size = New System.Drawing.Size(49, 23)
        Me.pnlAssesseeMaster.TabIndex = 44
        Me.pnlAssesseeMaster.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel3, Me.ToolStripSeparator2, Me.ToolStripLabel4, Me.ToolStripLabel5, Me.ToolStripLabel6})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1738, 25)
        Me.ToolStrip1.TabIndex = 61
        Me.ToolStrip1.Text = "TPCRN :"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(62, 22)
        Me.ToolStripLabel3.Text = "User Id"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripLabel4.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(0, 22)
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripLabel5.Margin = New System.Windows.Forms.Padding(450, 1, 0, 2)
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.ToolStripLabel5.RightToLeftAutoMirrorImage = True
        Me.ToolStripLabel5.Size = New System.Drawing.Size(122, 22)
        Me.ToolStripLabel5.Text = "TaxPro IT 2023"
        '
        'ToolStripLabel6
        '
        Me.ToolStripLabel6.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripLabel6.Name = "ToolStripLabel6"
        Me.ToolStripLabel6.Size = New System.Drawing.Size(0, 22)
        '
        'pnlGreen
        '
        Me.pnlGreen.BackgroundImage = CType(resources.GetObject("pnlGreen.BackgroundImage"), System.Drawing.Image)
        Me.pnlGreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlGreen.Location = New System.Drawing.Point(1299, 542)
        Me.pnlGreen.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlGreen.Name = "pnlGreen"
        Me.pnlGreen.Size = New System.Drawing.Size(44, 54)
        Me.pnlGreen.TabIndex = 60
        Me.pnlGreen.Visible = False
        '
        'pnlViolet
        '
        Me.pnlViolet.BackgroundImage = CType(resources.GetObject("pnlViolet.BackgroundImage"), System.Drawing.Image)
        Me.pnlViolet.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlViolet.Location = New System.Drawing.Point(1299, 530)
        Me.pnlViolet.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlViolet.Name = "pnlViolet"
        Me.pnlViolet.Size = New System.Drawing.Size(47, 54)
        Me.pnlViolet.TabIndex = 54
        Me.pnlViolet.Visible = False
        '
        'pnl9
        '
        Me.pnl9.BackColor = System.Drawing.Color.Transparent
        Me.pnl9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnl9.Controls.Add(Me.PicAuditReport)
        Me.pnl9.Location = New System.Drawing.Point(536, 438)
        Me.pnl9.Margin = New System.Windows.Forms.Padding(4)
        Me.pnl9.Name = "pnl9"
        Me.pnl9.Size = New System.Drawing.Size(53, 44)
        Me.pnl9.TabIndex = 59
        Me.ToolTip1.SetToolTip(Me.pnl9, "Audit Report Forms (Other Than ITR)")
        '
        'PicAuditReport
        '
        Me.PicAuditReport.BackColor = System.Drawing.Color.Transparent
        Me.PicAuditReport.BackgroundImage = My.Resources.Resources.Audit
        Me.PicAuditReport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicAuditReport.Location = New System.Drawing.Point(7, 5)
        Me.PicAuditReport.Margin = New System.Windows.Forms.Padding(4)
        Me.PicAuditReport.Name = "PicAuditReport"
        Me.PicAuditReport.Size = New System.Drawing.Size(43, 37)
        Me.PicAuditReport.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicAuditReport.TabIndex = 8
        Me.PicAuditReport.TabStop = False
        Me.PicAuditReport.Tag = ""
        Me.ToolTip1.SetToolTip(Me.PicAuditReport, "Audit Report e-Filing")
        '
        'pnl7
        '
        Me.pnl7.BackColor = System.Drawing.Color.Transparent
        Me.pnl7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnl7.Controls.Add(Me.PicFinancial)
        Me.pnl7.Location = New System.Drawing.Point(536, 389)
        Me.pnl7.Margin = New System.Windows.Forms.Padding(4)
        Me.pnl7.Name = "pnl7"
        Me.pnl7.Size = New System.Drawing.Size(53, 44)
        Me.pnl7.TabIndex = 57
        Me.ToolTip1.SetToolTip(Me.pnl7, "Blance Sheet/Profit & Loss a/c Deprecation details")
        '
        'PicFinancial
        '
        Me.PicFinancial.BackgroundImage = My.Resources.Resources.Financial_Desktop
        Me.PicFinancial.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicFinancial.Location = New System.Drawing.Point(7, 5)
        Me.PicFinancial.Margin = New System.Windows.Forms.Padding(4)
        Me.PicFinancial.Name = "PicFinancial"
        Me.PicFinancial.Size = New System.Drawing.Size(40, 34)
        Me.PicFinancial.TabIndex = 6
        Me.PicFinancial.TabStop = False
        Me.PicFinancial.Tag = ""
        Me.ToolTip1.SetToolTip(Me.PicFinancial, "Financial Desktop (P&L, Balance Sheet and Depreciation Chart)")
        '
        'pnl6
        '
        Me.pnl6.BackColor = System.Drawing.Color.Transparent
        Me.pnl6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnl6.Controls.Add(Me.PicAgriculture)
        Me.pnl6.Location = New System.Drawing.Point(536, 340)
        Me.pnl6.Margin = New System.Windows.Forms.Padding(4)
        Me.pnl6.Name = "pnl6"
        Me.pnl6.Size = New System.Drawing.Size(53, 44)
        Me.pnl6.TabIndex = 56
        Me.ToolTip1.SetToolTip(Me.pnl6, "Aggriculture Income")
        '
        'PicAgriculture
        '
        Me.PicAgriculture.BackgroundImage = My.Resources.Resources.Tree_icon
        Me.PicAgriculture.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicAgriculture.Location = New System.Drawing.Point(7, 5)
        Me.PicAgriculture.Margin = New System.Windows.Forms.Padding(4)
        Me.PicAgriculture.Name = "PicAgriculture"
        Me.PicAgriculture.Size = New System.Drawing.Size(40, 34)
        Me.PicAgriculture.TabIndex = 5
        Me.PicAgriculture.TabStop = False
        Me.PicAgriculture.Tag = ""
        Me.ToolTip1.SetToolTip(Me.PicAgriculture, "Agricultural Income")
        '
        'pnl5
        '
        Me.pnl5.BackColor = System.Drawing.Color.Transparent
        Me.pnl5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnl5.Controls.Add(Me.PicOS)
        Me.pnl5.Location = New System.Drawing.Point(536, 290)
        Me.pnl5.Margin = New System.Windows.Forms.Padding(4)
        Me.pnl5.Name = "pnl5"
        Me.pnl5.Size = New System.Drawing.Size(53, 44)
        Me.pnl5.TabIndex = 55
        Me.ToolTip1.SetToolTip(Me.pnl5, "Other Source Income")
        '
        'PicOS
        '
        Me.PicOS.BackgroundImage = My.Resources.Resources.OS
        Me.PicOS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicOS.Location = New System.Drawing.Point(7, 5)
        Me.PicOS.Margin = New System.Windows.Forms.Padding(4)
        Me.PicOS.Name = "PicOS"
        Me.PicOS.Size = New System.Drawing.Size(40, 34)
        Me.PicOS.TabIndex = 4
        Me.PicOS.TabStop = False
        Me.PicOS.Tag = ""
        Me.ToolTip1.SetToolTip(Me.PicOS, "Income from Other Sources")
        '
        'pnl4
        '
        Me.pnl4.BackColor = System.Drawing.Color.Transparent
        Me.pnl4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnl4.Controls.Add(Me.PicCG)
        Me.pnl4.Location = New System.Drawing.Point(536, 241)
        Me.pnl4.Margin = New System.Windows.Forms.Padding(4)
        Me.pnl4.Name = "pnl4"
        Me.pnl4.Size = New System.Drawing.Size(53, 44)
        Me.pnl4.TabIndex = 54
        Me.ToolTip1.SetToolTip(Me.pnl4, "Capital Gain Income")
        '
        'PicCG
        '
        Me.PicCG.BackgroundImage = My.Resources.Resources.Capital_Gain
        Me.PicCG.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicCG.Location = New System.Drawing.Point(7, 5)
        Me.PicCG.Margin = New System.Windows.Forms.Padding(4)
        Me.PicCG.Name = "PicCG"
        Me.PicCG.Size = New System.Drawing.Size(40, 34)
        Me.PicCG.TabIndex = 3
        Me.PicCG.TabStop = False
        Me.PicCG.Tag = ""
        Me.ToolTip1.SetToolTip(Me.PicCG, "Capital Gains")
        '
        'pnl3
        '
        Me.pnl3.BackColor = System.Drawing.Color.Transparent
        Me.pnl3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnl3.Controls.Add(Me.PicBP)
        Me.pnl3.Location = New System.Drawing.Point(536, 192)
        Me.pnl3.Margin = New System.Windows.Forms.Padding(4)
        Me.pnl3.Name = "pnl3"
        Me.pnl3.Size = New System.Drawing.Size(53, 44)
        Me.pnl3.TabIndex = 53
        Me.ToolTip1.SetToolTip(Me.pnl3, "Business Income")
        '
        'PicBP
        '
        Me.PicBP.BackColor = System.Drawing.Color.Transparent
        Me.PicBP.BackgroundImage = My.Resources.Resources.Business
        Me.PicBP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicBP.Location = New System.Drawing.Point(7, 5)
        Me.PicBP.Margin = New System.Windows.Forms.Padding(4)
        Me.PicBP.Name = "PicBP"
        Me.PicBP.Size = New System.Drawing.Size(37, 32)
        Me.PicBP.TabIndex = 2
        Me.PicBP.TabStop = False
        Me.PicBP.Tag = ""
        Me.ToolTip1.SetToolTip(Me.PicBP, "Profits and Gains of Business or Profession")
        '
        'pnl1
        '
        Me.pnl1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnl1.Controls.Add(Me.picSalary)
        Me.pnl1.Location = New System.Drawing.Point(536, 94)
        Me.pnl1.Margin = New System.Windows.Forms.Padding(4)
        Me.pnl1.Name = "pnl1"
        Me.pnl1.Size = New System.Drawing.Size(53, 44)
        Me.pnl1.TabIndex = 52
        Me.ToolTip1.SetToolTip(Me.pnl1, "Salary Income")
        '
        'picSalary
        '
        Me.picSalary.BackgroundImage = My.Resources.Resources.Salary
        Me.picSalary.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picSalary.Location = New System.Drawing.Point(7, 5)
        Me.picSalary.Margin = New System.Windows.Forms.Padding(4)
        Me.picSalary.Name = "picSalary"
        Me.picSalary.Size = New System.Drawing.Size(40, 34)
        Me.picSalary.TabIndex = 1
        Me.picSalary.TabStop = False
        Me.picSalary.Tag = ""
        Me.ToolTip1.SetToolTip(Me.picSalary, "Income from Salaries")
        '
        'grbCrtl
        '
        Me.grbCrtl.BackColor = System.Drawing.Color.Transparent
        Me.grbCrtl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.grbCrtl.Controls.Add(Me.Label35)
        Me.grbCrtl.Controls.Add(Me.Label34)
        Me.grbCrtl.Controls.Add(Me.Label33)
        Me.grbCrtl.Controls.Add(Me.Label32)
        Me.grbCrtl.Controls.Add(Me.Label31)
        Me.grbCrtl.Controls.Add(Me.Label30)
        Me.grbCrtl.Controls.Add(Me.Label28)
        Me.grbCrtl.Controls.Add(Me.btnSalary)
        Me.grbCrtl.Controls.Add(Me.btnHP)
        Me.grbCrtl.Controls.Add(Me.btnBusiness)
        Me.grbCrtl.Controls.Add(Me.btnCG)
        Me.grbCrtl.Controls.Add(Me.btnTaxDetails)
        Me.grbCrtl.Controls.Add(Me.btnDeduction)
        Me.grbCrtl.Controls.Add(Me.btnOS)
        Me.grbCrtl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbCrtl.Location = New System.Drawing.Point(1356, 754)
        Me.grbCrtl.Margin = New System.Windows.Forms.Padding(4)
        Me.grbCrtl.Name = "grbCrtl"
        Me.grbCrtl.Padding = New System.Windows.Forms.Padding(4)
        Me.grbCrtl.Size = New System.Drawing.Size(12, 53)
        Me.grbCrtl.TabIndex = 26
        Me.grbCrtl.TabStop = False
        Me.grbCrtl.Visible = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(596, 23)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(100, 18)
        Me.Label35.TabIndex = 315
        Me.Label35.Text = "Capital Gain"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(955, 25)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(84, 18)
        Me.Label34.TabIndex = 314
        Me.Label34.Text = "Deduction"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(772, 23)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(109, 18)
        Me.Label33.TabIndex = 313
        Me.Label33.Text = "Other Source"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(1116, 25)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(83, 18)
        Me.Label32.TabIndex = 312
        Me.Label32.Text = "Tax Detail"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(389, 23)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(137, 18)
        Me.Label31.TabIndex = 311
        Me.Label31.Text = "Business Income"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(193, 23)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(126, 18)
        Me.Label30.TabIndex = 310
        Me.Label30.Text = "House Property"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(75, 23)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(55, 18)
        Me.Label28.TabIndex = 309
        Me.Label28.Text = "Salary"
        '
        'btnSalary
        '
        Me.btnSalary.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSalary.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalary.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalary.Location = New System.Drawing.Point(24, 18)
        Me.btnSalary.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSalary.Name = "btnSalary"
        Me.btnSalary.Size = New System.Drawing.Size(47, 27)
        Me.btnSalary.TabIndex = 32
        Me.btnSalary.Text = "F6"
        Me.ToolTip1.SetToolTip(Me.btnSalary, "Press F6")
        Me.btnSalary.UseVisualStyleBackColor = False
        '
        'btnHP
        '
        Me.btnHP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnHP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHP.Location = New System.Drawing.Point(144, 18)
        Me.btnHP.Margin = New System.Windows.Forms.Padding(4)
        Me.btnHP.Name = "btnHP"
        Me.btnHP.Size = New System.Drawing.Size(47, 27)
        Me.btnHP.TabIndex = 31
        Me.btnHP.Text = "F7"
        Me.ToolTip1.SetToolTip(Me.btnHP, "Press F7")
        Me.btnHP.UseVisualStyleBackColor = False
        '
        'btnBusiness
        '
        Me.btnBusiness.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBusiness.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusiness.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBusiness.Location = New System.Drawing.Point(337, 18)
        Me.btnBusiness.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBusiness.Name = "btnBusiness"
        Me.btnBusiness.Size = New System.Drawing.Size(47, 27)
        Me.btnBusiness.TabIndex = 30
        Me.btnBusiness.Text = "F8"
        Me.ToolTip1.SetToolTip(Me.btnBusiness, "Press F8")
        Me.btnBusiness.UseVisualStyleBackColor = False
        '
        'btnCG
        '
        Me.btnCG.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCG.Location = New System.Drawing.Point(548, 18)
        Me.btnCG.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCG.Name = "btnCG"
        Me.btnCG.Size = New System.Drawing.Size(47, 27)
        Me.btnCG.TabIndex = 29
        Me.btnCG.Text = "F9"
        Me.ToolTip1.SetToolTip(Me.btnCG, "Press F9")
        Me.btnCG.UseVisualStyleBackColor = False
        '
        'btnTaxDetails
        '
        Me.btnTaxDetails.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTaxDetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTaxDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTaxDetails.Location = New System.Drawing.Point(1056, 21)
        Me.btnTaxDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.btnTaxDetails.Name = "btnTaxDetails"
        Me.btnTaxDetails.Size = New System.Drawing.Size(55, 30)
        Me.btnTaxDetails.TabIndex = 28
        Me.btnTaxDetails.Text = "F12"
        Me.ToolTip1.SetToolTip(Me.btnTaxDetails, "Press F12")
        Me.btnTaxDetails.UseVisualStyleBackColor = False
        '
        'btnDeduction
        '
        Me.btnDeduction.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDeduction.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeduction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeduction.Location = New System.Drawing.Point(897, 21)
        Me.btnDeduction.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDeduction.Name = "btnDeduction"
        Me.btnDeduction.Size = New System.Drawing.Size(53, 27)
        Me.btnDeduction.TabIndex = 27
        Me.btnDeduction.Text = "F11"
        Me.ToolTip1.SetToolTip(Me.btnDeduction, "Press F11")
        Me.btnDeduction.UseVisualStyleBackColor = False
        '
        'btnOS
        '
        Me.btnOS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnOS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOS.Location = New System.Drawing.Point(716, 18)
        Me.btnOS.Margin = New System.Windows.Forms.Padding(4)
        Me.btnOS.Name = "btnOS"
        Me.btnOS.Size = New System.Drawing.Size(47, 27)
        Me.btnOS.TabIndex = 26
        Me.btnOS.Text = "F10"
        Me.ToolTip1.SetToolTip(Me.btnOS, "Press F10")
        Me.btnOS.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(168, 4)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(171, 23)
        Me.Label21.TabIndex = 31
        Me.Label21.Text = "Assessee &Index"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PnlPartI
        '
        Me.PnlPartI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlPartI.Controls.Add(Me.picRenewal)
        Me.PnlPartI.Controls.Add(Me.chkNewTaxRegime)
        Me.PnlPartI.Controls.Add(Me.cboSubGroup)
        Me.PnlPartI.Controls.Add(Me.btnExit)
        Me.PnlPartI.Controls.Add(Me.Label38)
        Me.PnlPartI.Controls.Add(Me.Label37)
        Me.PnlPartI.Controls.Add(Me.Label14)
        Me.PnlPartI.Controls.Add(Me.cboAY)
        Me.PnlPartI.Controls.Add(Me.cboAuditReportFileStatus)
        Me.PnlPartI.Controls.Add(Me.Label6)
        Me.PnlPartI.Controls.Add(Me.lblReturn)
        Me.PnlPartI.Controls.Add(Me.btnCopyData)
        Me.PnlPartI.Controls.Add(Me.lblAuditReport)
        Me.PnlPartI.Controls.Add(Me.Label4)
        Me.PnlPartI.Controls.Add(Me.btnComputation)
        Me.PnlPartI.Controls.Add(Me.btnReturn)
        Me.PnlPartI.Controls.Add(Me.cboGroup)
        Me.PnlPartI.Controls.Add(Me.btnAuditStatus)
        Me.PnlPartI.Controls.Add(Me.Label2)
        Me.PnlPartI.Controls.Add(Me.Label3)
        Me.PnlPartI.Controls.Add(Me.cboStatus)
        Me.PnlPartI.Controls.Add(Me.cboReturnFileStatus)
        Me.PnlPartI.Controls.Add(Me.Panel1)
        Me.PnlPartI.Controls.Add(Me.PnlAssesseeUtility)
        Me.PnlPartI.Controls.Add(Me.grbAssessee)
        Me.PnlPartI.Location = New System.Drawing.Point(16, 34)
        Me.PnlPartI.Margin = New System.Windows.Forms.Padding(4)
        Me.PnlPartI.Name = "PnlPartI"
        Me.PnlPartI.Size = New System.Drawing.Size(506, 721)
        Me.PnlPartI.TabIndex = 49
        '
        'picRenewal
        '
        Me.picRenewal.BackgroundImage = CType(resources.GetObject("picRenewal.BackgroundImage"), System.Drawing.Image)
        Me.picRenewal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picRenewal.Location = New System.Drawing.Point(383, 622)
        Me.picRenewal.Margin = New System.Windows.Forms.Padding(4)
        Me.picRenewal.Name = "picRenewal"
        Me.picRenewal.Size = New System.Drawing.Size(79, 27)
        Me.picRenewal.TabIndex = 315
        Me.picRenewal.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picRenewal, "Click here for Renewal Details")
        '
        'chkNewTaxRegime
        '
        Me.chkNewTaxRegime.AutoSize = True
        Me.chkNewTaxRegime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNewTaxRegime.Location = New System.Drawing.Point(7, 624)
        Me.chkNewTaxRegime.Margin = New System.Windows.Forms.Padding(4)
        Me.chkNewTaxRegime.Name = "chkNewTaxRegime"
        Me.chkNewTaxRegime.Size = New System.Drawing.Size(143, 22)
        Me.chkNewTaxRegime.TabIndex = 314
        Me.chkNewTaxRegime.Text = "New Tax Regime"
        Me.ToolTip1.SetToolTip(Me.chkNewTaxRegime, resources.GetString("chkNewTaxRegime.ToolTip"))
        Me.chkNewTaxRegime.UseVisualStyleBackColor = True
        Me.chkNewTaxRegime.Visible = False
        '
        'cboSubGroup
        '
        Me.cboSubGroup.DropDownWidth = 200
        Me.cboSubGroup.FormattingEnabled = True
        Me.cboSubGroup.IntegralHeight = False
        Me.cboSubGroup.ItemHeight = 18
        Me.cboSubGroup.Location = New System.Drawing.Point(109, 25)
        Me.cboSubGroup.Margin = New System.Windows.Forms.Padding(4)
        Me.cboSubGroup.MaxDropDownItems = 10
        Me.cboSubGroup.Name = "cboSubGroup"
        Me.cboSubGroup.Size = New System.Drawing.Size(45, 26)
        Me.cboSubGroup.TabIndex = 313
        '
        'btnExit
        '
        Me.btnExit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(333, 655)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(4)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(125, 31)
        Me.btnExit.TabIndex = 311
        Me.btnExit.Text = "E&xit"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btnExit, "Exit the Application")
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(7, 480)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(98, 18)
        Me.Label38.TabIndex = 310
        Me.Label38.Text = "Return Status"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(247, 480)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(86, 18)
        Me.Label37.TabIndex = 309
        Me.Label37.Text = "Audit Status"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(383, 4)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(102, 20)
        Me.Label14.TabIndex = 32
        Me.Label14.Text = "Audit Rep&ort"
        '
        'cboAY
        '
        Me.cboAY.BackColor = System.Drawing.Color.White
        Me.cboAY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAY.DropDownWidth = 105
        Me.cboAY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAY.FormattingEnabled = True
        Me.cboAY.Location = New System.Drawing.Point(223, 622)
        Me.cboAY.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAY.Name = "cboAY"
        Me.cboAY.Size = New System.Drawing.Size(121, 28)
        Me.cboAY.TabIndex = 0
        '
        'cboAuditReportFileStatus
        '
        Me.cboAuditReportFileStatus.BackColor = System.Drawing.SystemColors.Window
        Me.cboAuditReportFileStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAuditReportFileStatus.DropDownWidth = 125
        Me.cboAuditReportFileStatus.FormattingEnabled = True
        Me.cboAuditReportFileStatus.Items.AddRange(New Object() {"All", "To be checked", "Finalised", "Changes Required", "Information awaited", "To be Revised", "Report Filed", "Not Filed", "Report Issue to Client", "Report Printed"})
        Me.cboAuditReportFileStatus.Location = New System.Drawing.Point(387, 25)
        Me.cboAuditReportFileStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAuditReportFileStatus.Name = "cboAuditReportFileStatus"
        Me.cboAuditReportFileStatus.Size = New System.Drawing.Size(104, 26)
        Me.cboAuditReportFileStatus.TabIndex = 31
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(176, 625)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 18)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "A.&Y."
        '
        'lblReturn
        '
        Me.lblReturn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReturn.Location = New System.Drawing.Point(7, 498)
        Me.lblReturn.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblReturn.Name = "lblReturn"
        Me.lblReturn.Size = New System.Drawing.Size(203, 23)
        Me.lblReturn.TabIndex = 308
        Me.lblReturn.Text = "Select"
        Me.ToolTip1.SetToolTip(Me.lblReturn, "Assign IT Return Work Status")
        '
        'btnCopyData
        '
        Me.btnCopyData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCopyData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopyData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopyData.Location = New System.Drawing.Point(71, 655)
        Me.btnCopyData.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCopyData.Name = "btnCopyData"
        Me.btnCopyData.Size = New System.Drawing.Size(125, 31)
        Me.btnCopyData.TabIndex = 29
        Me.btnCopyData.Text = "Copy &Data"
        Me.btnCopyData.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btnCopyData, "Start Computation by copying previous year data")
        Me.btnCopyData.UseVisualStyleBackColor = True
        Me.btnCopyData.Visible = False
        '
        'lblAuditReport
        '
        Me.lblAuditReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAuditReport.Location = New System.Drawing.Point(248, 498)
        Me.lblAuditReport.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAuditReport.Name = "lblAuditReport"
        Me.lblAuditReport.Size = New System.Drawing.Size(215, 23)
        Me.lblAuditReport.TabIndex = 307
        Me.lblAuditReport.Text = "Select"
        Me.ToolTip1.SetToolTip(Me.lblAuditReport, "Assign Audit Report Work Status")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(293, 4)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 20)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Retur&n"
        '
        'btnComputation
        '
        Me.btnComputation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnComputation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnComputation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnComputation.Location = New System.Drawing.Point(201, 655)
        Me.btnComputation.Margin = New System.Windows.Forms.Padding(4)
        Me.btnComputation.Name = "btnComputation"
        Me.btnComputation.Size = New System.Drawing.Size(125, 31)
        Me.btnComputation.TabIndex = 18
        Me.btnComputation.Text = "&Computation"
        Me.ToolTip1.SetToolTip(Me.btnComputation, "Start Computation (Alt+C)")
        Me.btnComputation.UseVisualStyleBackColor = False
        '
        'btnReturn
        '
        Me.btnReturn.BackColor = System.Drawing.Color.Transparent
        Me.btnReturn.ForeColor = System.Drawing.Color.Black
        Me.btnReturn.Image = CType(resources.GetObject("btnReturn.Image"), System.Drawing.Image)
        Me.btnReturn.Location = New System.Drawing.Point(213, 496)
        Me.btnReturn.Margin = New System.Windows.Forms.Padding(4)
        Me.btnReturn.Name = "btnReturn"
        Me.btnReturn.Size = New System.Drawing.Size(29, 23)
        Me.btnReturn.TabIndex = 306
        Me.ToolTip1.SetToolTip(Me.btnReturn, "Assign/Change ITR Return Work Status of the selected Assessee.Select None to clea" & _
        "r")
        Me.btnReturn.UseVisualStyleBackColor = False
        '
        'cboGroup
        '
        Me.cboGroup.DropDownWidth = 200
        Me.cboGroup.FormattingEnabled = True
        Me.cboGroup.IntegralHeight = False
        Me.cboGroup.ItemHeight = 18
        Me.cboGroup.Location = New System.Drawing.Point(4, 25)
        Me.cboGroup.Margin = New System.Windows.Forms.Padding(4)
        Me.cboGroup.MaxDropDownItems = 10
        Me.cboGroup.Name = "cboGroup"
        Me.cboGroup.Size = New System.Drawing.Size(104, 26)
        Me.cboGroup.TabIndex = 22
        '
        'btnAuditStatus
        '
        Me.btnAuditStatus.BackColor = System.Drawing.Color.Transparent
        Me.btnAuditStatus.ForeColor = System.Drawing.Color.Black
        Me.btnAuditStatus.Image = CType(resources.GetObject("btnAuditStatus.Image"), System.Drawing.Image)
        Me.btnAuditStatus.Location = New System.Drawing.Point(465, 498)
        Me.btnAuditStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAuditStatus.Name = "btnAuditStatus"
        Me.btnAuditStatus.Size = New System.Drawing.Size(29, 23)
        Me.btnAuditStatus.TabIndex = 305
        Me.ToolTip1.SetToolTip(Me.btnAuditStatus, "Assign/Change Audit Report Work Status of the selected Assessee.Select None to cl" & _
        "ear")
        Me.btnAuditStatus.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(17, 4)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(136, 20)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "&Group   /  Sub G."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(188, 4)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 20)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "&Status"
        '
        'cboStatus
        '
        Me.cboStatus.BackColor = System.Drawing.Color.White
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.DropDownWidth = 250
        Me.cboStatus.FormattingEnabled = True
        Me.cboStatus.Items.AddRange(New Object() {"All", "Individual", "HUF", "Firm", "Professional Firm", "Unregistered Firm", "AOP", "BOI", "AOP(Trust)", "Trust/Institution Regd u/s 12A", "Artificial Juridical Person", "Co-operative Bank", "Co-operative Society", "Society Regd under Societies Regd Act", "Public Company", "Private Company", "Local Authority", "Foreign Company", "Limited Liability Firm", "Private Discretionary Trust"})
        Me.cboStatus.Location = New System.Drawing.Point(163, 25)
        Me.cboStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(104, 26)
        Me.cboStatus.TabIndex = 6
        '
        'cboReturnFileStatus
        '
        Me.cboReturnFileStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReturnFileStatus.DropDownWidth = 200
        Me.cboReturnFileStatus.FormattingEnabled = True
        Me.cboReturnFileStatus.Items.AddRange(New Object() {"All", "To be checked", "Finalised", "Changes Required", "Information awaited", "To be Revised", "Return Filed", "e-Return Filed", "Not Filed", "Shifted to Other", "Assessee Died", "Not Interested", "Documents received but yet to started", "Intimation_143_NotSaved", "None"})
        Me.cboReturnFileStatus.Location = New System.Drawing.Point(275, 25)
        Me.cboReturnFileStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.cboReturnFileStatus.Name = "cboReturnFileStatus"
        Me.cboReturnFileStatus.Size = New System.Drawing.Size(104, 26)
        Me.cboReturnFileStatus.TabIndex = 7
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.lstAssessee)
        Me.Panel1.Location = New System.Drawing.Point(4, 57)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(496, 420)
        Me.Panel1.TabIndex = 30
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(505, 110)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(33, 43)
        Me.Panel2.TabIndex = 3
        '
        'lstAssessee
        '
        Me.lstAssessee.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lstAssessee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstAssessee.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.AssesseeName, Me.AssesseeNo, Me.SMS})
        Me.lstAssessee.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstAssessee.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstAssessee.FullRowSelect = True
        Me.lstAssessee.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstAssessee.HideSelection = False
        Me.lstAssessee.Location = New System.Drawing.Point(0, 0)
        Me.lstAssessee.Margin = New System.Windows.Forms.Padding(4)
        Me.lstAssessee.MultiSelect = False
        Me.lstAssessee.Name = "lstAssessee"
        Me.lstAssessee.Size = New System.Drawing.Size(496, 420)
        Me.lstAssessee.TabIndex = 2
        Me.lstAssessee.UseCompatibleStateImageBehavior = False
        Me.lstAssessee.View = System.Windows.Forms.View.Details
        '
        'AssesseeName
        '
        Me.AssesseeName.Width = 320

    End Sub

End Class
