Partial Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAssesseeIndex))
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
        Me.pnl7.Location = New System.Drawing.Point(536, 484)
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
        Me.pnl6.Location = New System.Drawing.Point(536, 435)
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
        Me.PicAgriculture.Location = New System.Drawing.Point(6, 6)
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
        Me.pnl5.Location = New System.Drawing.Point(536, 342)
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
        Me.pnl4.Location = New System.Drawing.Point(536, 291)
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
        Me.pnl3.Location = New System.Drawing.Point(536, 236)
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
        Me.pnl1.Location = New System.Drawing.Point(536, 132)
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
        'PnlPartI
        '
        Me.PnlPartI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlPartI.Controls.Add(Me.ChkITRU)
        Me.PnlPartI.Controls.Add(Me.Label58)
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
        Me.PnlPartI.Location = New System.Drawing.Point(12, 62)
        Me.PnlPartI.Margin = New System.Windows.Forms.Padding(4)
        Me.PnlPartI.Name = "PnlPartI"
        Me.PnlPartI.Size = New System.Drawing.Size(510, 742)
        Me.PnlPartI.TabIndex = 49
        '
        'ChkITRU
        '
        Me.ChkITRU.AutoSize = True
        Me.ChkITRU.Enabled = False
        Me.ChkITRU.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkITRU.Location = New System.Drawing.Point(7, 633)
        Me.ChkITRU.Margin = New System.Windows.Forms.Padding(4)
        Me.ChkITRU.Name = "ChkITRU"
        Me.ChkITRU.Size = New System.Drawing.Size(165, 22)
        Me.ChkITRU.TabIndex = 318
        Me.ChkITRU.Text = "ITR-U u/s 139(8A)"
        Me.ToolTip1.SetToolTip(Me.ChkITRU, "ITR-U option is selected in Computation button")
        Me.ChkITRU.UseVisualStyleBackColor = True
        Me.ChkITRU.Visible = False
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.Blue
        Me.Label58.Location = New System.Drawing.Point(96, 707)
        Me.Label58.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(317, 20)
        Me.Label58.TabIndex = 317
        Me.Label58.Text = " Help-Desk Number :- 0123-4567890"
        '
        'picRenewal
        '
        Me.picRenewal.BackgroundImage = CType(resources.GetObject("picRenewal.BackgroundImage"), System.Drawing.Image)
        Me.picRenewal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picRenewal.Location = New System.Drawing.Point(383, 605)
        Me.picRenewal.Margin = New System.Windows.Forms.Padding(4)
        Me.picRenewal.Name = "picRenewal"
        Me.picRenewal.Size = New System.Drawing.Size(79, 29)
        Me.picRenewal.TabIndex = 315
        Me.picRenewal.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picRenewal, "Click here for Renewal Details")
        '
        'chkNewTaxRegime
        '
        Me.chkNewTaxRegime.AutoSize = True
        Me.chkNewTaxRegime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNewTaxRegime.Location = New System.Drawing.Point(7, 608)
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
        Me.cboSubGroup.Location = New System.Drawing.Point(112, 25)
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
        Me.btnExit.Location = New System.Drawing.Point(333, 663)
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
        Me.Label38.Location = New System.Drawing.Point(7, 463)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(98, 18)
        Me.Label38.TabIndex = 310
        Me.Label38.Text = "Return Status"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(247, 463)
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
        Me.cboAY.Location = New System.Drawing.Point(223, 605)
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
        Me.Label6.Location = New System.Drawing.Point(176, 609)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 18)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "A.&Y."
        '
        'lblReturn
        '
        Me.lblReturn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReturn.Location = New System.Drawing.Point(7, 481)
        Me.lblReturn.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblReturn.Name = "lblReturn"
        Me.lblReturn.Size = New System.Drawing.Size(213, 23)
        Me.lblReturn.TabIndex = 308
        Me.lblReturn.Text = "Select"
        Me.ToolTip1.SetToolTip(Me.lblReturn, "Assign IT Return Work Status")
        '
        'btnCopyData
        '
        Me.btnCopyData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCopyData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopyData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopyData.Location = New System.Drawing.Point(71, 663)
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
        Me.lblAuditReport.Location = New System.Drawing.Point(256, 481)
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
        Me.btnComputation.Location = New System.Drawing.Point(201, 663)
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
        Me.btnReturn.Location = New System.Drawing.Point(223, 479)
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
        Me.btnAuditStatus.Location = New System.Drawing.Point(471, 476)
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
        Me.Label2.Location = New System.Drawing.Point(24, 4)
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
        Me.cboReturnFileStatus.Items.AddRange(New Object() {"All", "To be checked", "Finalised", "Changes Required", "Information awaited", "To be Revised", "Return Filed", "Return Filed Processed", "e-Return Filed", "Processed with demand due", "Processed with refund due", "Pending for e-Verification", "Not Filed", "Shifted to Other", "Assessee Died", "Not Interested", "Documents received but yet to started", "Intimation_143_NotSaved", "None"})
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
        Me.Panel1.Size = New System.Drawing.Size(496, 401)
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
        Me.lstAssessee.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstAssessee.FullRowSelect = True
        Me.lstAssessee.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstAssessee.HideSelection = False
        Me.lstAssessee.Location = New System.Drawing.Point(0, 0)
        Me.lstAssessee.Margin = New System.Windows.Forms.Padding(4)
        Me.lstAssessee.MultiSelect = False
        Me.lstAssessee.Name = "lstAssessee"
        Me.lstAssessee.Size = New System.Drawing.Size(496, 401)
        Me.lstAssessee.TabIndex = 2
        Me.lstAssessee.UseCompatibleStateImageBehavior = False
        Me.lstAssessee.View = System.Windows.Forms.View.Details
        '
        'AssesseeName
        '
        Me.AssesseeName.Width = 320
        '
        'AssesseeNo
        '
        Me.AssesseeNo.Text = "Assessee"
        Me.AssesseeNo.Width = 0
        '
        'SMS
        '
        Me.SMS.Text = "SMS"
        Me.SMS.Width = 10
        '
        'PnlAssesseeUtility
        '
        Me.PnlAssesseeUtility.BackColor = System.Drawing.Color.Transparent
        Me.PnlAssesseeUtility.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PnlAssesseeUtility.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlAssesseeUtility.Controls.Add(Me.pnlT11)
        Me.PnlAssesseeUtility.Controls.Add(Me.pnlT10)
        Me.PnlAssesseeUtility.Controls.Add(Me.pnlT9)
        Me.PnlAssesseeUtility.Controls.Add(Me.pnlT8)
        Me.PnlAssesseeUtility.Controls.Add(Me.pnlT7)
        Me.PnlAssesseeUtility.Controls.Add(Me.pnlT6)
        Me.PnlAssesseeUtility.Controls.Add(Me.pnlT5)
        Me.PnlAssesseeUtility.Controls.Add(Me.pnlT4)
        Me.PnlAssesseeUtility.Controls.Add(Me.pnlT3)
        Me.PnlAssesseeUtility.Controls.Add(Me.pnlT2)
        Me.PnlAssesseeUtility.Controls.Add(Me.pnlT1)
        Me.PnlAssesseeUtility.Location = New System.Drawing.Point(7, 553)
        Me.PnlAssesseeUtility.Margin = New System.Windows.Forms.Padding(4)
        Me.PnlAssesseeUtility.Name = "PnlAssesseeUtility"
        Me.PnlAssesseeUtility.Size = New System.Drawing.Size(490, 45)
        Me.PnlAssesseeUtility.TabIndex = 28
        '
        'pnlT11
        '
        Me.pnlT11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlT11.Controls.Add(Me.picMaster)
        Me.pnlT11.Location = New System.Drawing.Point(444, 5)
        Me.pnlT11.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlT11.Name = "pnlT11"
        Me.pnlT11.Size = New System.Drawing.Size(40, 37)
        Me.pnlT11.TabIndex = 11
        '
        'picMaster
        '
        Me.picMaster.BackgroundImage = CType(resources.GetObject("picMaster.BackgroundImage"), System.Drawing.Image)
        Me.picMaster.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picMaster.Location = New System.Drawing.Point(5, 5)
        Me.picMaster.Margin = New System.Windows.Forms.Padding(4)
        Me.picMaster.Name = "picMaster"
        Me.picMaster.Size = New System.Drawing.Size(29, 27)
        Me.picMaster.TabIndex = 0
        Me.picMaster.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picMaster, "Open Master Detail for (City, PIN, Auditor Detail, Due Date, Employer Detail, Gr" & _
                "oup, Bank Detail)")
        '
        'pnlT10
        '
        Me.pnlT10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlT10.Controls.Add(Me.picImportAssessee)
        Me.pnlT10.Location = New System.Drawing.Point(400, 4)
        Me.pnlT10.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlT10.Name = "pnlT10"
        Me.pnlT10.Size = New System.Drawing.Size(40, 37)
        Me.pnlT10.TabIndex = 10
        '
        'picImportAssessee
        '
        Me.picImportAssessee.BackgroundImage = CType(resources.GetObject("picImportAssessee.BackgroundImage"), System.Drawing.Image)
        Me.picImportAssessee.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picImportAssessee.Location = New System.Drawing.Point(5, 5)
        Me.picImportAssessee.Margin = New System.Windows.Forms.Padding(4)
        Me.picImportAssessee.Name = "picImportAssessee"
        Me.picImportAssessee.Size = New System.Drawing.Size(29, 27)
        Me.picImportAssessee.TabIndex = 0
        Me.picImportAssessee.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picImportAssessee, "Import Assessee Master from Old TaxPro IT Software.")
        '
        'pnlT9
        '
        Me.pnlT9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlT9.Controls.Add(Me.picMark)
        Me.pnlT9.Location = New System.Drawing.Point(357, 4)
        Me.pnlT9.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlT9.Name = "pnlT9"
        Me.pnlT9.Size = New System.Drawing.Size(40, 37)
        Me.pnlT9.TabIndex = 9
        '
        'picMark
        '
        Me.picMark.BackgroundImage = My.Resources.Resources.Import1
        Me.picMark.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picMark.Location = New System.Drawing.Point(5, 7)
        Me.picMark.Margin = New System.Windows.Forms.Padding(4)
        Me.picMark.Name = "picMark"
        Me.picMark.Size = New System.Drawing.Size(27, 25)
        Me.picMark.TabIndex = 0
        Me.picMark.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picMark, "Restore Deleted Assessee and Working")
        '
        'pnlT8
        '
        Me.pnlT8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlT8.Controls.Add(Me.picAllicationSetting)
        Me.pnlT8.Location = New System.Drawing.Point(312, 4)
        Me.pnlT8.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlT8.Name = "pnlT8"
        Me.pnlT8.Size = New System.Drawing.Size(40, 37)
        Me.pnlT8.TabIndex = 8
        '
        'picAllicationSetting
        '
        Me.picAllicationSetting.BackgroundImage = CType(resources.GetObject("picAllicationSetting.BackgroundImage"), System.Drawing.Image)
        Me.picAllicationSetting.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picAllicationSetting.Location = New System.Drawing.Point(5, 7)
        Me.picAllicationSetting.Margin = New System.Windows.Forms.Padding(4)
        Me.picAllicationSetting.Name = "picAllicationSetting"
        Me.picAllicationSetting.Size = New System.Drawing.Size(27, 25)
        Me.picAllicationSetting.TabIndex = 0
        Me.picAllicationSetting.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picAllicationSetting, "Application Setting for Database")
        '
        'pnlT7
        '
        Me.pnlT7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlT7.Controls.Add(Me.picAutoBackup)
        Me.pnlT7.Location = New System.Drawing.Point(268, 4)
        Me.pnlT7.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlT7.Name = "pnlT7"
        Me.pnlT7.Size = New System.Drawing.Size(40, 37)
        Me.pnlT7.TabIndex = 7
        '
        'picAutoBackup
        '
        Me.picAutoBackup.BackgroundImage = My.Resources.Resources.Auto_Backup
        Me.picAutoBackup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picAutoBackup.Location = New System.Drawing.Point(7, 10)
        Me.picAutoBackup.Margin = New System.Windows.Forms.Padding(4)
        Me.picAutoBackup.Name = "picAutoBackup"
        Me.picAutoBackup.Size = New System.Drawing.Size(24, 22)
        Me.picAutoBackup.TabIndex = 0
        Me.picAutoBackup.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picAutoBackup, resources.GetString("picAutoBackup.ToolTip"))
        '
        'pnlT6
        '
        Me.pnlT6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlT6.Controls.Add(Me.PicPai)
        Me.pnlT6.Location = New System.Drawing.Point(224, 4)
        Me.pnlT6.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlT6.Name = "pnlT6"
        Me.pnlT6.Size = New System.Drawing.Size(40, 37)
        Me.pnlT6.TabIndex = 6
        '
        'PicPai
        '
        Me.PicPai.BackgroundImage = CType(resources.GetObject("PicPai.BackgroundImage"), System.Drawing.Image)
        Me.PicPai.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicPai.Location = New System.Drawing.Point(5, 7)
        Me.PicPai.Margin = New System.Windows.Forms.Padding(4)
        Me.PicPai.Name = "PicPai"
        Me.PicPai.Size = New System.Drawing.Size(27, 25)
        Me.PicPai.TabIndex = 0
        Me.PicPai.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicPai, "Pie Chart of Number of Return filed, Pending...etc")
        '
        'pnlT5
        '
        Me.pnlT5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlT5.Controls.Add(Me.PicCalC)
        Me.pnlT5.Location = New System.Drawing.Point(180, 4)
        Me.pnlT5.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlT5.Name = "pnlT5"
        Me.pnlT5.Size = New System.Drawing.Size(40, 37)
        Me.pnlT5.TabIndex = 5
        '
        'PicCalC
        '
        Me.PicCalC.BackgroundImage = My.Resources.Resources.Calc
        Me.PicCalC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicCalC.Location = New System.Drawing.Point(5, 7)
        Me.PicCalC.Margin = New System.Windows.Forms.Padding(4)
        Me.PicCalC.Name = "PicCalC"
        Me.PicCalC.Size = New System.Drawing.Size(27, 25)
        Me.PicCalC.TabIndex = 0
        Me.PicCalC.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicCalC, "Income Tax and TDS Calculator")
        '
        'pnlT4
        '
        Me.pnlT4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlT4.Controls.Add(Me.PicStofIncome)
        Me.pnlT4.Location = New System.Drawing.Point(136, 4)
        Me.pnlT4.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlT4.Name = "pnlT4"
        Me.pnlT4.Size = New System.Drawing.Size(40, 37)
        Me.pnlT4.TabIndex = 4
        '
        'PicStofIncome
        '
        Me.PicStofIncome.BackgroundImage = CType(resources.GetObject("PicStofIncome.BackgroundImage"), System.Drawing.Image)
        Me.PicStofIncome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicStofIncome.Location = New System.Drawing.Point(5, 7)
        Me.PicStofIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.PicStofIncome.Name = "PicStofIncome"
        Me.PicStofIncome.Size = New System.Drawing.Size(27, 25)
        Me.PicStofIncome.TabIndex = 0
        Me.PicStofIncome.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicStofIncome, "Tax Details")
        '
        'pnlT3
        '
        Me.pnlT3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlT3.Controls.Add(Me.PicLock)
        Me.pnlT3.Location = New System.Drawing.Point(92, 4)
        Me.pnlT3.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlT3.Name = "pnlT3"
        Me.pnlT3.Size = New System.Drawing.Size(40, 37)
        Me.pnlT3.TabIndex = 3
        '
        'PicLock
        '
        Me.PicLock.BackgroundImage = My.Resources.Resources.UnLock
        Me.PicLock.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicLock.Location = New System.Drawing.Point(5, 5)
        Me.PicLock.Margin = New System.Windows.Forms.Padding(4)
        Me.PicLock.Name = "PicLock"
        Me.PicLock.Size = New System.Drawing.Size(29, 27)
        Me.PicLock.TabIndex = 0
        Me.PicLock.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicLock, "Lock Assessee")
        '
        'pnlT2
        '
        Me.pnlT2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlT2.Controls.Add(Me.picDelete)
        Me.pnlT2.Location = New System.Drawing.Point(48, 2)
        Me.pnlT2.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlT2.Name = "pnlT2"
        Me.pnlT2.Size = New System.Drawing.Size(40, 37)
        Me.pnlT2.TabIndex = 2
        '
        'picDelete
        '
        Me.picDelete.BackgroundImage = CType(resources.GetObject("picDelete.BackgroundImage"), System.Drawing.Image)
        Me.picDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picDelete.Location = New System.Drawing.Point(5, 7)
        Me.picDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.picDelete.Name = "picDelete"
        Me.picDelete.Size = New System.Drawing.Size(27, 25)
        Me.picDelete.TabIndex = 0
        Me.picDelete.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picDelete, "Delete Selected Assessee")
        '
        'pnlT1
        '
        Me.pnlT1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlT1.Controls.Add(Me.PicOptions)
        Me.pnlT1.Location = New System.Drawing.Point(3, 2)
        Me.pnlT1.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlT1.Name = "pnlT1"
        Me.pnlT1.Size = New System.Drawing.Size(40, 37)
        Me.pnlT1.TabIndex = 1
        '
        'PicOptions
        '
        Me.PicOptions.BackgroundImage = My.Resources.Resources._Option
        Me.PicOptions.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PicOptions.Location = New System.Drawing.Point(8, 10)
        Me.PicOptions.Margin = New System.Windows.Forms.Padding(4)
        Me.PicOptions.Name = "PicOptions"
        Me.PicOptions.Size = New System.Drawing.Size(24, 22)
        Me.PicOptions.TabIndex = 0
        Me.PicOptions.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicOptions, "Setting Option")
        '
        'grbAssessee
        '
        Me.grbAssessee.BackColor = System.Drawing.Color.Transparent
        Me.grbAssessee.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.grbAssessee.Controls.Add(Me.lblNoofAssessee)
        Me.grbAssessee.Controls.Add(Me.btnShoNoofAssessee)
        Me.grbAssessee.Controls.Add(Me.Label39)
        Me.grbAssessee.Controls.Add(Me.PicSearch)
        Me.grbAssessee.Controls.Add(Me.cboSearch)
        Me.grbAssessee.Controls.Add(Me.txtSearch)
        Me.grbAssessee.Location = New System.Drawing.Point(7, 498)
        Me.grbAssessee.Margin = New System.Windows.Forms.Padding(4)
        Me.grbAssessee.Name = "grbAssessee"
        Me.grbAssessee.Padding = New System.Windows.Forms.Padding(4)
        Me.grbAssessee.Size = New System.Drawing.Size(493, 46)
        Me.grbAssessee.TabIndex = 19
        Me.grbAssessee.TabStop = False
        '
        'lblNoofAssessee
        '
        Me.lblNoofAssessee.Location = New System.Drawing.Point(39, 11)
        Me.lblNoofAssessee.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNoofAssessee.Name = "lblNoofAssessee"
        Me.lblNoofAssessee.Size = New System.Drawing.Size(13, 12)
        Me.lblNoofAssessee.TabIndex = 313
        Me.lblNoofAssessee.Visible = False
        '
        'btnShoNoofAssessee
        '
        Me.btnShoNoofAssessee.BackColor = System.Drawing.Color.Transparent
        Me.btnShoNoofAssessee.ForeColor = System.Drawing.Color.Black
        Me.btnShoNoofAssessee.Image = My.Resources.Resources.Left_Arrow
        Me.btnShoNoofAssessee.Location = New System.Drawing.Point(5, 15)
        Me.btnShoNoofAssessee.Margin = New System.Windows.Forms.Padding(4)
        Me.btnShoNoofAssessee.Name = "btnShoNoofAssessee"
        Me.btnShoNoofAssessee.Size = New System.Drawing.Size(29, 23)
        Me.btnShoNoofAssessee.TabIndex = 312
        Me.ToolTip1.SetToolTip(Me.btnShoNoofAssessee, "Show No of Assessee")
        Me.btnShoNoofAssessee.UseVisualStyleBackColor = False
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(33, 19)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(55, 18)
        Me.Label39.TabIndex = 311
        Me.Label39.Text = "Search"
        '
        'PicSearch
        '
        Me.PicSearch.BackgroundImage = My.Resources.Resources.Search
        Me.PicSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicSearch.Location = New System.Drawing.Point(449, 14)
        Me.PicSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.PicSearch.Name = "PicSearch"
        Me.PicSearch.Size = New System.Drawing.Size(33, 26)
        Me.PicSearch.TabIndex = 310
        Me.PicSearch.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicSearch, "Search Assessee By")
        '
        'cboSearch
        '
        Me.cboSearch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearch.FormattingEnabled = True
        Me.cboSearch.Items.AddRange(New Object() {"Name", "PAN", "File No.", "Mobile No", "MICR Code", "IFSC Code", "Ack No", "Office Name", "TAN"})
        Me.cboSearch.Location = New System.Drawing.Point(99, 12)
        Me.cboSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.cboSearch.Name = "cboSearch"
        Me.cboSearch.Size = New System.Drawing.Size(149, 26)
        Me.cboSearch.TabIndex = 309
        '
        'txtSearch
        '
        Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearch.Location = New System.Drawing.Point(253, 14)
        Me.txtSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(193, 24)
        Me.txtSearch.TabIndex = 12
        '
        'grbNormal
        '
        Me.grbNormal.BackColor = System.Drawing.Color.Transparent
        Me.grbNormal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.grbNormal.Controls.Add(Me.Picdel154)
        Me.grbNormal.Controls.Add(Me.Picdel143)
        Me.grbNormal.Controls.Add(Me.picdeleteAckR)
        Me.grbNormal.Controls.Add(Me.btnSaveITRUAck)
        Me.grbNormal.Controls.Add(Me.picdelITRUack)
        Me.grbNormal.Controls.Add(Me.picSaveITRUack)
        Me.grbNormal.Controls.Add(Me.btnSaveAuditAck)
        Me.grbNormal.Controls.Add(Me.picdeleteAudit)
        Me.grbNormal.Controls.Add(Me.picsaveauditack)
        Me.grbNormal.Controls.Add(Me.Label57)
        Me.grbNormal.Controls.Add(Me.picSave143Multiple)
        Me.grbNormal.Controls.Add(Me.picDeleteAck)
        Me.grbNormal.Controls.Add(Me.picSave154Multiple)
        Me.grbNormal.Controls.Add(Me.btnSave154)
        Me.grbNormal.Controls.Add(Me.picSaveAckR)
        Me.grbNormal.Controls.Add(Me.picSaveAckO)
        Me.grbNormal.Controls.Add(Me.Label40)
        Me.grbNormal.Controls.Add(Me.btnOtherDetails)
        Me.grbNormal.Controls.Add(Me.Label27)
        Me.grbNormal.Controls.Add(Me.Label26)
        Me.grbNormal.Controls.Add(Me.Label25)
        Me.grbNormal.Controls.Add(Me.Label24)
        Me.grbNormal.Controls.Add(Me.Label23)
        Me.grbNormal.Controls.Add(Me.Label22)
        Me.grbNormal.Controls.Add(Me.Label20)
        Me.grbNormal.Controls.Add(Me.Label19)
        Me.grbNormal.Controls.Add(Me.Label18)
        Me.grbNormal.Controls.Add(Me.Label17)
        Me.grbNormal.Controls.Add(Me.Label16)
        Me.grbNormal.Controls.Add(Me.btnAOPTrust)
        Me.grbNormal.Controls.Add(Me.btnRegisterPAN)
        Me.grbNormal.Controls.Add(Me.btnReport)
        Me.grbNormal.Controls.Add(Me.btnAdvanceTax)
        Me.grbNormal.Controls.Add(Me.btnTDSTCS)
        Me.grbNormal.Controls.Add(Me.btnSaveIntimation)
        Me.grbNormal.Controls.Add(Me.btnSaveAckR)
        Me.grbNormal.Controls.Add(Me.btnSaveAckO)
        Me.grbNormal.Controls.Add(Me.btnIntimation)
        Me.grbNormal.Controls.Add(Me.btnQuickLink)
        Me.grbNormal.Controls.Add(Me.btnWhatsNew)
        Me.grbNormal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.grbNormal.Location = New System.Drawing.Point(56, 797)
        Me.grbNormal.Margin = New System.Windows.Forms.Padding(4)
        Me.grbNormal.Name = "grbNormal"
        Me.grbNormal.Padding = New System.Windows.Forms.Padding(4)
        Me.grbNormal.Size = New System.Drawing.Size(1315, 111)
        Me.grbNormal.TabIndex = 27
        Me.grbNormal.TabStop = False
        '
        'Picdel154
        '
        Me.Picdel154.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Picdel154.BackgroundImage = My.Resources.Resources.Delete
        Me.Picdel154.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Picdel154.Location = New System.Drawing.Point(140, 78)
        Me.Picdel154.Margin = New System.Windows.Forms.Padding(4)
        Me.Picdel154.Name = "Picdel154"
        Me.Picdel154.Size = New System.Drawing.Size(27, 27)
        Me.Picdel154.TabIndex = 342
        Me.Picdel154.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Picdel154, "Click here to delete saved Intimation 154 file.")
        '
        'Picdel143
        '
        Me.Picdel143.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Picdel143.BackgroundImage = My.Resources.Resources.Delete
        Me.Picdel143.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Picdel143.Location = New System.Drawing.Point(1273, 15)
        Me.Picdel143.Margin = New System.Windows.Forms.Padding(4)
        Me.Picdel143.Name = "Picdel143"
        Me.Picdel143.Size = New System.Drawing.Size(27, 27)
        Me.Picdel143.TabIndex = 341
        Me.Picdel143.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Picdel143, "Click here to delete saved Intimation 143 file.")
        '
        'picdeleteAckR
        '
        Me.picdeleteAckR.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.picdeleteAckR.BackgroundImage = My.Resources.Resources.Delete
        Me.picdeleteAckR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picdeleteAckR.Location = New System.Drawing.Point(1004, 16)
        Me.picdeleteAckR.Margin = New System.Windows.Forms.Padding(4)
        Me.picdeleteAckR.Name = "picdeleteAckR"
        Me.picdeleteAckR.Size = New System.Drawing.Size(27, 27)
        Me.picdeleteAckR.TabIndex = 340
        Me.picdeleteAckR.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picdeleteAckR, "Click here to delete saved acknowledgement file.")
        '
        'btnSaveITRUAck
        '
        Me.btnSaveITRUAck.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSaveITRUAck.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveITRUAck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveITRUAck.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveITRUAck.Location = New System.Drawing.Point(577, 77)
        Me.btnSaveITRUAck.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSaveITRUAck.Name = "btnSaveITRUAck"
        Me.btnSaveITRUAck.Size = New System.Drawing.Size(165, 27)
        Me.btnSaveITRUAck.TabIndex = 339
        Me.btnSaveITRUAck.Text = "Save ITR-U Ack"
        Me.ToolTip1.SetToolTip(Me.btnSaveITRUAck, "Click here to Save ITR U Ack from DIT for selected Assessee and A.Y.")
        Me.btnSaveITRUAck.UseVisualStyleBackColor = True
        '
        'picdelITRUack
        '
        Me.picdelITRUack.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.picdelITRUack.BackgroundImage = My.Resources.Resources.Delete
        Me.picdelITRUack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picdelITRUack.Location = New System.Drawing.Point(747, 77)
        Me.picdelITRUack.Margin = New System.Windows.Forms.Padding(4)
        Me.picdelITRUack.Name = "picdelITRUack"
        Me.picdelITRUack.Size = New System.Drawing.Size(27, 27)
        Me.picdelITRUack.TabIndex = 338
        Me.picdelITRUack.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picdelITRUack, "Click here to delete saved acknowledgement file.")
        '
        'picSaveITRUack
        '
        Me.picSaveITRUack.BackgroundImage = My.Resources.Resources.ITRV
        Me.picSaveITRUack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picSaveITRUack.Location = New System.Drawing.Point(782, 77)
        Me.picSaveITRUack.Margin = New System.Windows.Forms.Padding(4)
        Me.picSaveITRUack.Name = "picSaveITRUack"
        Me.picSaveITRUack.Size = New System.Drawing.Size(27, 27)
        Me.picSaveITRUack.TabIndex = 337
        Me.picSaveITRUack.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picSaveITRUack, "Save / Open Acknowledgement File for Updated Return of Selected AY manually")
        '
        'btnSaveAuditAck
        '
        Me.btnSaveAuditAck.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSaveAuditAck.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveAuditAck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveAuditAck.Location = New System.Drawing.Point(214, 77)
        Me.btnSaveAuditAck.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSaveAuditAck.Name = "btnSaveAuditAck"
        Me.btnSaveAuditAck.Size = New System.Drawing.Size(213, 27)
        Me.btnSaveAuditAck.TabIndex = 336
        Me.btnSaveAuditAck.Text = "Save Audit Form Ack"
        Me.ToolTip1.SetToolTip(Me.btnSaveAuditAck, "Click here to Save Intimation u/s 154 for selected Assessee and A.Y.")
        Me.btnSaveAuditAck.UseVisualStyleBackColor = True
        '
        'picdeleteAudit
        '
        Me.picdeleteAudit.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.picdeleteAudit.BackgroundImage = My.Resources.Resources.Delete
        Me.picdeleteAudit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picdeleteAudit.Location = New System.Drawing.Point(430, 77)
        Me.picdeleteAudit.Margin = New System.Windows.Forms.Padding(4)
        Me.picdeleteAudit.Name = "picdeleteAudit"
        Me.picdeleteAudit.Size = New System.Drawing.Size(27, 27)
        Me.picdeleteAudit.TabIndex = 335
        Me.picdeleteAudit.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picdeleteAudit, "Click here to delete saved acknowledgement file.")
        '
        'picsaveauditack
        '
        Me.picsaveauditack.BackgroundImage = My.Resources.Resources.ITRV
        Me.picsaveauditack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picsaveauditack.Location = New System.Drawing.Point(465, 77)
        Me.picsaveauditack.Margin = New System.Windows.Forms.Padding(4)
        Me.picsaveauditack.Name = "picsaveauditack"
        Me.picsaveauditack.Size = New System.Drawing.Size(27, 27)
        Me.picsaveauditack.TabIndex = 334
        Me.picsaveauditack.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picsaveauditack, "Save / Open Acknowledgement File for Original Return of Selected AY manually")
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(624, 49)
        Me.Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(107, 18)
        Me.Label57.TabIndex = 331
        Me.Label57.Text = "Other Details"
        '
        'picSave143Multiple
        '
        Me.picSave143Multiple.BackgroundImage = My.Resources.Resources.ITRV
        Me.picSave143Multiple.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picSave143Multiple.Location = New System.Drawing.Point(1304, 15)
        Me.picSave143Multiple.Margin = New System.Windows.Forms.Padding(4)
        Me.picSave143Multiple.Name = "picSave143Multiple"
        Me.picSave143Multiple.Size = New System.Drawing.Size(33, 27)
        Me.picSave143Multiple.TabIndex = 327
        Me.picSave143Multiple.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picSave143Multiple, "Click here to save any Intimations  for selected AY.")
        '
        'picDeleteAck
        '
        Me.picDeleteAck.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.picDeleteAck.BackgroundImage = My.Resources.Resources.Delete
        Me.picDeleteAck.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picDeleteAck.Location = New System.Drawing.Point(744, 15)
        Me.picDeleteAck.Margin = New System.Windows.Forms.Padding(4)
        Me.picDeleteAck.Name = "picDeleteAck"
        Me.picDeleteAck.Size = New System.Drawing.Size(27, 27)
        Me.picDeleteAck.TabIndex = 326
        Me.picDeleteAck.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picDeleteAck, "Click here to delete saved acknowledgement file.")
        '
        'picSave154Multiple
        '
        Me.picSave154Multiple.BackgroundImage = My.Resources.Resources.ITRV
        Me.picSave154Multiple.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picSave154Multiple.Location = New System.Drawing.Point(175, 78)
        Me.picSave154Multiple.Margin = New System.Windows.Forms.Padding(4)
        Me.picSave154Multiple.Name = "picSave154Multiple"
        Me.picSave154Multiple.Size = New System.Drawing.Size(27, 27)
        Me.picSave154Multiple.TabIndex = 325
        Me.picSave154Multiple.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picSave154Multiple, "Click here to save any Intimations  for selected AY.")
        '
        'btnSave154
        '
        Me.btnSave154.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave154.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave154.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave154.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave154.Location = New System.Drawing.Point(9, 78)
        Me.btnSave154.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave154.Name = "btnSave154"
        Me.btnSave154.Size = New System.Drawing.Size(127, 27)
        Me.btnSave154.TabIndex = 324
        Me.btnSave154.Text = "Save 154 File"
        Me.ToolTip1.SetToolTip(Me.btnSave154, "Click here to Save Intimation u/s 154 for selected Assessee and A.Y.")
        Me.btnSave154.UseVisualStyleBackColor = True
        '
        'picSaveAckR
        '
        Me.picSaveAckR.BackgroundImage = My.Resources.Resources.ITRV
        Me.picSaveAckR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picSaveAckR.Location = New System.Drawing.Point(1036, 16)
        Me.picSaveAckR.Margin = New System.Windows.Forms.Padding(4)
        Me.picSaveAckR.Name = "picSaveAckR"
        Me.picSaveAckR.Size = New System.Drawing.Size(27, 27)
        Me.picSaveAckR.TabIndex = 322
        Me.picSaveAckR.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picSaveAckR, "Save / Open Acknowledgement File for Revised Return of Selected AY manually")
        '
        'picSaveAckO
        '
        Me.picSaveAckO.BackgroundImage = My.Resources.Resources.ITRV
        Me.picSaveAckO.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
    End Sub
End Class
