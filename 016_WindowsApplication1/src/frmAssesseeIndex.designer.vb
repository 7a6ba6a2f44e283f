Partial Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAssesseeIndex))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType1 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.picSigner.BackgroundImage = CType(resources.GetObject("picSigner.BackgroundImage"), System.Drawing.Image)
        Me.picSigner.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSigner.Location = New System.Drawing.Point(335, 7)
        Me.picSigner.Margin = New System.Windows.Forms.Padding(4)
        Me.picSigner.Name = "picSigner"
        Me.picSigner.Size = New System.Drawing.Size(45, 32)
        Me.picSigner.TabIndex = 55
        Me.picSigner.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picSigner, "Click here for detail" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Signer Digital : Bulk PDF Signing Software with Signing from pfx, DSC Token.")
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(389, 9)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(108, 38)
        Me.Label51.TabIndex = 312
        Me.Label51.Text = "Signer.digital      (PDF)"
        '
        'pnlHighlight
        '
        Me.pnlHighlight.AutoScroll = True
        Me.pnlHighlight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlHighlight.Controls.Add(Me.LinkLabel1)
        Me.pnlHighlight.Controls.Add(Me.picNewIT)
        Me.pnlHighlight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlHighlight.Location = New System.Drawing.Point(1299, 509)
        Me.pnlHighlight.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlHighlight.Name = "pnlHighlight"
        Me.pnlHighlight.Size = New System.Drawing.Size(432, 283)
        Me.pnlHighlight.TabIndex = 98
        Me.pnlHighlight.Visible = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(8, -19)
        Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(105, 18)
        Me.LinkLabel1.TabIndex = 119
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "UDIN Details"
        Me.ToolTip1.SetToolTip(Me.LinkLabel1, "Click here for UDIN Details")
        '
        'picNewIT
        '
        Me.picNewIT.BackgroundImage = CType(resources.GetObject("picNewIT.BackgroundImage"), System.Drawing.Image)
        Me.picNewIT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picNewIT.Location = New System.Drawing.Point(403, -1)
        Me.picNewIT.Margin = New System.Windows.Forms.Padding(4)
        Me.picNewIT.Name = "picNewIT"
        Me.picNewIT.Size = New System.Drawing.Size(27, 25)
        Me.picNewIT.TabIndex = 1
        Me.picNewIT.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picNewIT, "Close Message")
        '
        'picSOI
        '
        Me.picSOI.BackgroundImage = My.Resources.Resources.Preview
        Me.picSOI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSOI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSOI.Location = New System.Drawing.Point(540, 540)
        Me.picSOI.Margin = New System.Windows.Forms.Padding(4)
        Me.picSOI.Name = "picSOI"
        Me.picSOI.Size = New System.Drawing.Size(42, 34)
        Me.picSOI.TabIndex = 97
        Me.picSOI.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picSOI, "Statement of Income")
        '
        'grpSearch
        '
        Me.grpSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.grpSearch.Controls.Add(Me.lblPlus)
        Me.grpSearch.Controls.Add(Me.chkWealthTax)
        Me.grpSearch.Controls.Add(Me.chkAuditReport)
        Me.grpSearch.Controls.Add(Me.chkFinancial)
        Me.grpSearch.Controls.Add(Me.chkAgriculture)
        Me.grpSearch.Controls.Add(Me.chkSalary)
        Me.grpSearch.Controls.Add(Me.chkHP)
        Me.grpSearch.Controls.Add(Me.chkBP)
        Me.grpSearch.Controls.Add(Me.chkCG)
        Me.grpSearch.Controls.Add(Me.chkOS)
        Me.grpSearch.Controls.Add(Me.btnSearch)
        Me.grpSearch.Location = New System.Drawing.Point(528, 39)
        Me.grpSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.grpSearch.Name = "grpSearch"
        Me.grpSearch.Padding = New System.Windows.Forms.Padding(4)
        Me.grpSearch.Size = New System.Drawing.Size(63, 20)
        Me.grpSearch.TabIndex = 66
        Me.grpSearch.TabStop = False
        Me.grpSearch.Visible = False
        '
        'lblPlus
        '
        Me.lblPlus.AutoSize = True
        Me.lblPlus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlus.Location = New System.Drawing.Point(9, 16)
        Me.lblPlus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPlus.Name = "lblPlus"
        Me.lblPlus.Size = New System.Drawing.Size(20, 20)
        Me.lblPlus.TabIndex = 16
        Me.lblPlus.Text = "+"
        Me.ToolTip1.SetToolTip(Me.lblPlus, "Click here to show only selected Income head data")
        '
        'chkWealthTax
        '
        Me.chkWealthTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkWealthTax.Location = New System.Drawing.Point(16, 428)
        Me.chkWealthTax.Margin = New System.Windows.Forms.Padding(4)
        Me.chkWealthTax.Name = "chkWealthTax"
        Me.chkWealthTax.Size = New System.Drawing.Size(24, 30)
        Me.chkWealthTax.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.chkWealthTax, "Search Assessees having Wealth Tax Return")
        Me.chkWealthTax.UseVisualStyleBackColor = True
        '
        'chkAuditReport
        '
        Me.chkAuditReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAuditReport.Location = New System.Drawing.Point(16, 379)
        Me.chkAuditReport.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAuditReport.Name = "chkAuditReport"
        Me.chkAuditReport.Size = New System.Drawing.Size(24, 30)
        Me.chkAuditReport.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.chkAuditReport, "Search Assessees having Audit Report")
        Me.chkAuditReport.UseVisualStyleBackColor = True
        '
        'chkFinancial
        '
        Me.chkFinancial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFinancial.Location = New System.Drawing.Point(16, 332)
        Me.chkFinancial.Margin = New System.Windows.Forms.Padding(4)
        Me.chkFinancial.Name = "chkFinancial"
        Me.chkFinancial.Size = New System.Drawing.Size(24, 30)
        Me.chkFinancial.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.chkFinancial, "Search Assessees having Balance Sheet and P&L")
        Me.chkFinancial.UseVisualStyleBackColor = True
        '
        'chkAgriculture
        '
        Me.chkAgriculture.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAgriculture.Location = New System.Drawing.Point(16, 284)
        Me.chkAgriculture.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAgriculture.Name = "chkAgriculture"
        Me.chkAgriculture.Size = New System.Drawing.Size(24, 30)
        Me.chkAgriculture.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.chkAgriculture, "Search Assessees having Income from Agriculture ")
        Me.chkAgriculture.UseVisualStyleBackColor = True
        '
        'chkSalary
        '
        Me.chkSalary.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSalary.Location = New System.Drawing.Point(12, 39)
        Me.chkSalary.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSalary.Name = "chkSalary"
        Me.chkSalary.Size = New System.Drawing.Size(24, 30)
        Me.chkSalary.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.chkSalary, "Search Assessees having Income from Salaries")
        Me.chkSalary.UseVisualStyleBackColor = True
        '
        'chkHP
        '
        Me.chkHP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHP.Location = New System.Drawing.Point(12, 86)
        Me.chkHP.Margin = New System.Windows.Forms.Padding(4)
        Me.chkHP.Name = "chkHP"
        Me.chkHP.Size = New System.Drawing.Size(24, 30)
        Me.chkHP.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.chkHP, "Search Assessees having Income from House Property")
        Me.chkHP.UseVisualStyleBackColor = True
        '
        'chkBP
        '
        Me.chkBP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBP.Location = New System.Drawing.Point(12, 134)
        Me.chkBP.Margin = New System.Windows.Forms.Padding(4)
        Me.chkBP.Name = "chkBP"
        Me.chkBP.Size = New System.Drawing.Size(24, 30)
        Me.chkBP.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.chkBP, "Search Assessees having Income from Business or Profession")
        Me.chkBP.UseVisualStyleBackColor = True
        '
        'chkCG
        '
        Me.chkCG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCG.Location = New System.Drawing.Point(12, 187)
        Me.chkCG.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCG.Name = "chkCG"
        Me.chkCG.Size = New System.Drawing.Size(24, 30)
        Me.chkCG.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.chkCG, "Search Assessees having Income from Capital Gain")
        Me.chkCG.UseVisualStyleBackColor = True
        '
        'chkOS
        '
        Me.chkOS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOS.Location = New System.Drawing.Point(16, 236)
        Me.chkOS.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOS.Name = "chkOS"
        Me.chkOS.Size = New System.Drawing.Size(24, 30)
        Me.chkOS.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.chkOS, "Search Assessees having Income from Other Sources")
        Me.chkOS.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSearch.Location = New System.Drawing.Point(8, 463)
        Me.btnSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(28, 31)
        Me.btnSearch.TabIndex = 9
        Me.btnSearch.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnSearch, "Click here to search Assessee as per selected criteria")
        Me.btnSearch.UseVisualStyleBackColor = False
        '
        'picEmail
        '
        Me.picEmail.BackgroundImage = My.Resources.Resources.Mail
        Me.picEmail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picEmail.Location = New System.Drawing.Point(537, 588)
        Me.picEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.picEmail.Name = "picEmail"
        Me.picEmail.Size = New System.Drawing.Size(42, 34)
        Me.picEmail.TabIndex = 96
        Me.picEmail.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picEmail, "e-Mail Setting")
        '
        'pnlITR
        '
        Me.pnlITR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlITR.Controls.Add(Me.picITR)
        Me.pnlITR.Location = New System.Drawing.Point(537, 487)
        Me.pnlITR.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlITR.Name = "pnlITR"
        Me.pnlITR.Size = New System.Drawing.Size(53, 44)
        Me.pnlITR.TabIndex = 67
        '
        'picITR
        '
        Me.picITR.BackColor = System.Drawing.Color.Transparent
        Me.picITR.BackgroundImage = My.Resources.Resources._Return
        Me.picITR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picITR.Location = New System.Drawing.Point(7, 5)
        Me.picITR.Margin = New System.Windows.Forms.Padding(4)
        Me.picITR.Name = "picITR"
        Me.picITR.Size = New System.Drawing.Size(40, 34)
        Me.picITR.TabIndex = 55
        Me.picITR.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picITR, "Open ITR (ITR-1,2,3 etc.)")
        '
        'picNew
        '
        Me.picNew.BackColor = System.Drawing.Color.Transparent
        Me.picNew.BackgroundImage = My.Resources.Resources.new2
        Me.picNew.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picNew.Location = New System.Drawing.Point(544, 679)
        Me.picNew.Margin = New System.Windows.Forms.Padding(4)
        Me.picNew.Name = "picNew"
        Me.picNew.Size = New System.Drawing.Size(36, 23)
        Me.picNew.TabIndex = 55
        Me.picNew.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picNew, "New features in TaxPro IT.")
        '
        'lblUpdateMsg
        '
        Me.lblUpdateMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpdateMsg.ForeColor = System.Drawing.Color.Maroon
        Me.lblUpdateMsg.Location = New System.Drawing.Point(1417, 740)
        Me.lblUpdateMsg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUpdateMsg.Name = "lblUpdateMsg"
        Me.lblUpdateMsg.Size = New System.Drawing.Size(124, 33)
        Me.lblUpdateMsg.TabIndex = 0
        Me.lblUpdateMsg.Visible = False
        '
        'pnlPartII
        '
        Me.pnlPartII.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPartII.Controls.Add(Me.txtRemark)
        Me.pnlPartII.Controls.Add(Me.grbTax)
        Me.pnlPartII.Controls.Add(Me.grbReturnDetails)
        Me.pnlPartII.Controls.Add(Me.grbBank)
        Me.pnlPartII.Controls.Add(Me.grbAuditReport)
        Me.pnlPartII.Controls.Add(Me.txtStickyNote)
        Me.pnlPartII.Controls.Add(Me.btn26AS)
        Me.pnlPartII.Controls.Add(Me.Label43)
        Me.pnlPartII.Controls.Add(Me.chkMMR)
        Me.pnlPartII.Controls.Add(Me.chk30)
        Me.pnlPartII.Controls.Add(Me.chkSlabRate)
        Me.pnlPartII.Controls.Add(Me.pnlDetails)
        Me.pnlPartII.Controls.Add(Me.btnCustom)
        Me.pnlPartII.Controls.Add(Me.grbIncome)
        Me.pnlPartII.Controls.Add(Me.btnView)
        Me.pnlPartII.Controls.Add(Me.grbMaster)
        Me.pnlPartII.Controls.Add(Me.btnViolet)
        Me.pnlPartII.Controls.Add(Me.btnUpdate)
        Me.pnlPartII.Controls.Add(Me.btnGreen)
        Me.pnlPartII.Controls.Add(Me.Label5)
        Me.pnlPartII.Controls.Add(Me.btnAddAssessee)
        Me.pnlPartII.Location = New System.Drawing.Point(597, 34)
        Me.pnlPartII.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlPartII.Name = "pnlPartII"
        Me.pnlPartII.Size = New System.Drawing.Size(693, 721)
        Me.pnlPartII.TabIndex = 50
        '
        'txtRemark
        '
        Me.txtRemark.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRemark.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemark.Location = New System.Drawing.Point(8, 640)
        Me.txtRemark.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRemark.Multiline = True
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemark.Size = New System.Drawing.Size(672, 62)
        Me.txtRemark.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtRemark, "Remark if any, for selected Assessment Year.")
        '
        'grbTax
        '
        Me.grbTax.BackColor = System.Drawing.Color.Transparent
        Me.grbTax.Controls.Add(Me.sprTax)
        Me.grbTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbTax.Location = New System.Drawing.Point(365, 644)
        Me.grbTax.Margin = New System.Windows.Forms.Padding(4)
        Me.grbTax.Name = "grbTax"
        Me.grbTax.Padding = New System.Windows.Forms.Padding(4)
        Me.grbTax.Size = New System.Drawing.Size(80, 25)
        Me.grbTax.TabIndex = 52
        Me.grbTax.TabStop = False
        Me.grbTax.Visible = False
        '
        'sprTax
        '
        Me.sprTax.About = "3.0.2004.2005"
        Me.sprTax.AccessibleDescription = "sprTax, Sheet1, Row 0, Column 0, Tax on Total Income"
        Me.sprTax.BackColor = System.Drawing.Color.Transparent
        Me.sprTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprTax.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprTax.EditModeReplace = True
        Me.sprTax.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprTax.Location = New System.Drawing.Point(4, 20)
        Me.sprTax.Margin = New System.Windows.Forms.Padding(4)
        Me.sprTax.Name = "sprTax"
        Me.sprTax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTax.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTax_Sheet1})
        Me.sprTax.Size = New System.Drawing.Size(651, 200)
        Me.sprTax.TabIndex = 44
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTax.TextTipAppearance = TipAppearance1
        Me.sprTax.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'sprTax_Sheet1
        '
        Me.sprTax_Sheet1.Reset()
        Me.sprTax_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprTax_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprTax_Sheet1.ColumnCount = 4
        Me.sprTax_Sheet1.RowCount = 7
        Me.sprTax_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.Cells.Get(0, 0).Value = "Tax on Total Income"
        Me.sprTax_Sheet1.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.Cells.Get(0, 2).Value = "Less :TDS/TCS"
        Me.sprTax_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.Cells.Get(1, 0).Value = "Tax on LTCG"
        Me.sprTax_Sheet1.Cells.Get(1, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.Cells.Get(1, 2).Value = "Tax after TDS/TCS"
        Me.sprTax_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.Cells.Get(2, 0).Value = "Tax on Returned Income"
        Me.sprTax_Sheet1.Cells.Get(2, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.Cells.Get(2, 2).Value = "Less:Advance Tax"
        Me.sprTax_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.Cells.Get(3, 0).Value = "Tax after Rebate"
        Me.sprTax_Sheet1.Cells.Get(3, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.Cells.Get(3, 2).Value = "Net Tax Payable"
        Me.sprTax_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.Cells.Get(4, 0).Value = "Surcharge"
        Me.sprTax_Sheet1.Cells.Get(4, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.Cells.Get(4, 2).Value = "Add:Interest"
        Me.sprTax_Sheet1.Cells.Get(5, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.Cells.Get(5, 0).Value = "Education Cess"
        Me.sprTax_Sheet1.Cells.Get(5, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.Cells.Get(5, 2).Value = "SA Payable"
        Me.sprTax_Sheet1.Cells.Get(6, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.Cells.Get(6, 0).Value = "Total Tax"
        Me.sprTax_Sheet1.Cells.Get(6, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.Cells.Get(6, 2).Value = "Tax/Refund(-)"
        Me.sprTax_Sheet1.ColumnHeader.Cells.Get(0, 0).BackColor = System.Drawing.Color.Transparent
        Me.sprTax_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Income Head"
        Me.sprTax_Sheet1.ColumnHeader.Cells.Get(0, 1).BackColor = System.Drawing.Color.Transparent
        Me.sprTax_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount"
        Me.sprTax_Sheet1.ColumnHeader.Cells.Get(0, 2).BackColor = System.Drawing.Color.Transparent
        Me.sprTax_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Income Head"
        Me.sprTax_Sheet1.ColumnHeader.Cells.Get(0, 3).BackColor = System.Drawing.Color.Transparent
        Me.sprTax_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Amount"
        Me.sprTax_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTax_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprTax_Sheet1.ColumnHeader.Visible = False
        Me.sprTax_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprTax_Sheet1.Columns.Get(0).Label = "Income Head"
        Me.sprTax_Sheet1.Columns.Get(0).Locked = False
        Me.sprTax_Sheet1.Columns.Get(0).Width = 153.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -99999999999999.0R
        Me.sprTax_Sheet1.Columns.Get(1).CellType = NumberCellType1
        Me.sprTax_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.Columns.Get(1).Label = "Amount"
        Me.sprTax_Sheet1.Columns.Get(1).Locked = True
        Me.sprTax_Sheet1.Columns.Get(1).Width = 96.0!
        Me.sprTax_Sheet1.Columns.Get(2).Label = "Income Head"
        Me.sprTax_Sheet1.Columns.Get(2).Width = 120.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        Me.sprTax_Sheet1.Columns.Get(3).CellType = NumberCellType2
        Me.sprTax_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.Columns.Get(3).Label = "Amount"
        Me.sprTax_Sheet1.Columns.Get(3).Locked = True
        Me.sprTax_Sheet1.Columns.Get(3).Width = 104.0!
        Me.sprTax_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprTax_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprTax_Sheet1.RowHeader.Visible = False
        Me.sprTax_Sheet1.Rows.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprTax_Sheet1.Rows.Get(1).BackColor = System.Drawing.Color.Transparent
        Me.sprTax_Sheet1.Rows.Get(2).BackColor = System.Drawing.Color.Transparent
        Me.sprTax_Sheet1.Rows.Get(3).BackColor = System.Drawing.Color.Transparent
        Me.sprTax_Sheet1.Rows.Get(4).BackColor = System.Drawing.Color.Transparent
        Me.sprTax_Sheet1.Rows.Get(5).BackColor = System.Drawing.Color.Transparent
        Me.sprTax_Sheet1.Rows.Get(6).BackColor = System.Drawing.Color.Transparent
        Me.sprTax_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grbReturnDetails
        '
        Me.grbReturnDetails.BackColor = System.Drawing.Color.Transparent
        Me.grbReturnDetails.Controls.Add(Me.PicWealthTax)
        Me.grbReturnDetails.Controls.Add(Me.lblReturnInfo)
        Me.grbReturnDetails.Controls.Add(Me.lblIDS)
        Me.grbReturnDetails.Controls.Add(Me.lblIncomeTaxRules)
        Me.grbReturnDetails.Controls.Add(Me.lblIncomeTaxAct)
        Me.grbReturnDetails.Controls.Add(Me.PicAuditor)
        Me.grbReturnDetails.Controls.Add(Me.picReturnFileDetails)
        Me.grbReturnDetails.Controls.Add(Me.sprReturnDetails)
        Me.grbReturnDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbReturnDetails.Location = New System.Drawing.Point(213, 644)
        Me.grbReturnDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.grbReturnDetails.Name = "grbReturnDetails"
        Me.grbReturnDetails.Padding = New System.Windows.Forms.Padding(4)
        Me.grbReturnDetails.Size = New System.Drawing.Size(70, 32)
        Me.grbReturnDetails.TabIndex = 50
        Me.grbReturnDetails.TabStop = False
        Me.grbReturnDetails.Visible = False
        '
        'PicWealthTax
        '
        Me.PicWealthTax.BackgroundImage = My.Resources.Resources.Wealth_Tax
        Me.PicWealthTax.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PicWealthTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicWealthTax.Location = New System.Drawing.Point(73, 208)
        Me.PicWealthTax.Margin = New System.Windows.Forms.Padding(4)
        Me.PicWealthTax.Name = "PicWealthTax"
        Me.PicWealthTax.Size = New System.Drawing.Size(31, 23)
        Me.PicWealthTax.TabIndex = 7
        Me.PicWealthTax.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicWealthTax, "Computation of Wealth Tax Liability")
        '
        'lblReturnInfo
        '
        Me.lblReturnInfo.AutoSize = True
        Me.lblReturnInfo.ForeColor = System.Drawing.Color.Maroon
        Me.lblReturnInfo.Location = New System.Drawing.Point(207, 84)
        Me.lblReturnInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblReturnInfo.Name = "lblReturnInfo"
        Me.lblReturnInfo.Size = New System.Drawing.Size(207, 17)
        Me.lblReturnInfo.TabIndex = 67
        Me.lblReturnInfo.Text = "Please wait Data Loading..."
        Me.lblReturnInfo.Visible = False
        '
        'lblIDS
        '
        Me.lblIDS.AutoSize = True
        Me.lblIDS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIDS.LinkColor = System.Drawing.Color.Blue
        Me.lblIDS.Location = New System.Drawing.Point(456, 208)
        Me.lblIDS.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblIDS.Name = "lblIDS"
        Me.lblIDS.Size = New System.Drawing.Size(101, 18)
        Me.lblIDS.TabIndex = 66
        Me.lblIDS.TabStop = True
        Me.lblIDS.Text = "Form1 (IDS)"
        Me.ToolTip1.SetToolTip(Me.lblIDS, "Declare your undisclosed income under Income Declaration Scheme, 2016")
        '
        'lblIncomeTaxRules
        '
        Me.lblIncomeTaxRules.AutoSize = True
        Me.lblIncomeTaxRules.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncomeTaxRules.LinkColor = System.Drawing.Color.Blue
        Me.lblIncomeTaxRules.Location = New System.Drawing.Point(127, 208)
        Me.lblIncomeTaxRules.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblIncomeTaxRules.Name = "lblIncomeTaxRules"
        Me.lblIncomeTaxRules.Size = New System.Drawing.Size(107, 18)
        Me.lblIncomeTaxRules.TabIndex = 65
        Me.lblIncomeTaxRules.TabStop = True
        Me.lblIncomeTaxRules.Text = "Tax Calendar"
        Me.ToolTip1.SetToolTip(Me.lblIncomeTaxRules, "click here for Tax Calander")
        '
        'lblIncomeTaxAct
        '
        Me.lblIncomeTaxAct.AutoSize = True
        Me.lblIncomeTaxAct.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncomeTaxAct.Location = New System.Drawing.Point(277, 208)
        Me.lblIncomeTaxAct.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblIncomeTaxAct.Name = "lblIncomeTaxAct"
        Me.lblIncomeTaxAct.Size = New System.Drawing.Size(133, 18)
        Me.lblIncomeTaxAct.TabIndex = 64
        Me.lblIncomeTaxAct.TabStop = True
        Me.lblIncomeTaxAct.Text = "Income Tax Acts"
        '
        'PicAuditor
        '
        Me.PicAuditor.BackgroundImage = My.Resources.Resources.CA
        Me.PicAuditor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PicAuditor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicAuditor.Location = New System.Drawing.Point(39, 208)
        Me.PicAuditor.Margin = New System.Windows.Forms.Padding(4)
        Me.PicAuditor.Name = "PicAuditor"
        Me.PicAuditor.Size = New System.Drawing.Size(31, 23)
        Me.PicAuditor.TabIndex = 56
        Me.PicAuditor.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicAuditor, "Open Auditor Detail")
        '
        'picReturnFileDetails
        '
        Me.picReturnFileDetails.BackgroundImage = My.Resources.Resources.Fill
        Me.picReturnFileDetails.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picReturnFileDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picReturnFileDetails.Location = New System.Drawing.Point(5, 208)
        Me.picReturnFileDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.picReturnFileDetails.Name = "picReturnFileDetails"
        Me.picReturnFileDetails.Size = New System.Drawing.Size(31, 23)
        Me.picReturnFileDetails.TabIndex = 54
        Me.picReturnFileDetails.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picReturnFileDetails, "Fill above sheet ( Return and Audit Report details)  from DIT")
        '
        'sprReturnDetails
        '
        Me.sprReturnDetails.About = "3.0.2004.2005"
        Me.sprReturnDetails.AccessibleDescription = "sprReturnDetails, Sheet1, Row 0, Column 0, "
        Me.sprReturnDetails.BackColor = System.Drawing.Color.Transparent
        Me.sprReturnDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprReturnDetails.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.sprReturnDetails.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprReturnDetails.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprReturnDetails.EditModeReplace = True
        Me.sprReturnDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprReturnDetails.Location = New System.Drawing.Point(4, 20)
        Me.sprReturnDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.sprReturnDetails.Name = "sprReturnDetails"
        Me.sprReturnDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprReturnDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprReturnDetails_Sheet1})
        Me.sprReturnDetails.Size = New System.Drawing.Size(653, 184)
        Me.sprReturnDetails.TabIndex = 44
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprReturnDetails.TextTipAppearance = TipAppearance2
        Me.sprReturnDetails.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprReturnDetails.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.WhatsAppSelectedRowToolStripMenuItem, Me.mnuReturnStatusSelectedAssessee, Me.mnuAuditReportStatus})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(403, 124)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(402, 24)
        Me.ToolStripMenuItem1.Text = "Add Row"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(402, 24)
        Me.ToolStripMenuItem2.Text = "Delete Row"
        '
        'WhatsAppSelectedRowToolStripMenuItem
        '
        Me.WhatsAppSelectedRowToolStripMenuItem.Name = "WhatsAppSelectedRowToolStripMenuItem"
        Me.WhatsAppSelectedRowToolStripMenuItem.Size = New System.Drawing.Size(402, 24)
        Me.WhatsAppSelectedRowToolStripMenuItem.Text = "WhatsApp Selected Row"
        '
        'mnuReturnStatusSelectedAssessee
        '
        Me.mnuReturnStatusSelectedAssessee.Name = "mnuReturnStatusSelectedAssessee"
        Me.mnuReturnStatusSelectedAssessee.Size = New System.Drawing.Size(402, 24)
        Me.mnuReturnStatusSelectedAssessee.Text = "Update Return Status"
        '
        'mnuAuditReportStatus
        '
        Me.mnuAuditReportStatus.Name = "mnuAuditReportStatus"
        Me.mnuAuditReportStatus.Size = New System.Drawing.Size(402, 24)
        Me.mnuAuditReportStatus.Text = "Import AuditReport Status Report Excel from DIT"
        Me.mnuAuditReportStatus.Visible = False
        '
        'sprReturnDetails_Sheet1
        '
        Me.sprReturnDetails_Sheet1.Reset()
        Me.sprReturnDetails_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprReturnDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprReturnDetails_Sheet1.ColumnCount = 12
        Me.sprReturnDetails_Sheet1.RowCount = 8
        Me.sprReturnDetails_Sheet1.Cells.Get(0, 2).Value = ""
        Me.sprReturnDetails_Sheet1.Cells.Get(0, 3).Value = ""
        Me.sprReturnDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "A.Y."
        Me.sprReturnDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Filed On"
        Me.sprReturnDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "ITR"
        Me.sprReturnDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Type"
        Me.sprReturnDetails_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Ack.No"
        Me.sprReturnDetails_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Status"
        Me.sprReturnDetails_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Return Filed u/s"
        Me.sprReturnDetails_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Receipt No"
        Me.sprReturnDetails_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Receipt Date"
        Me.sprReturnDetails_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Other Status"
        Me.sprReturnDetails_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Audited"
        Me.sprReturnDetails_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "LockAssessee"
        Me.sprReturnDetails_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprReturnDetails_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprReturnDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 25.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprReturnDetails_Sheet1.Columns.Get(0).CellType = ComboBoxCellType1
        Me.sprReturnDetails_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprReturnDetails_Sheet1.Columns.Get(0).Label = "A.Y."
        Me.sprReturnDetails_Sheet1.Columns.Get(0).Width = 67.0!
        MaskCellType1.CustomMaskCharacters = New String(9) {"Å", "Ä", "Ö", "Ü", "Å", "Ä", "Ö", "Ü", "Å", "Ä"}
        MaskCellType1.Mask = "##/##/####"
        Me.sprReturnDetails_Sheet1.Columns.Get(1).CellType = MaskCellType1
        Me.sprReturnDetails_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprReturnDetails_Sheet1.Columns.Get(1).Label = "Filed On"
        Me.sprReturnDetails_Sheet1.Columns.Get(1).Width = 92.0!
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Editable = True
        ComboBoxCellType2.Items = New String() {"ITR- 1", "ITR- 2", "ITR- 2A", "ITR- 3", "ITR- 4", "ITR- 4s", "ITR- 5", "ITR- 6", "ITR- 7"}
        ComboBoxCellType2.ListWidth = 0
        Me.sprReturnDetails_Sheet1.Columns.Get(2).CellType = ComboBoxCellType2
        Me.sprReturnDetails_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprReturnDetails_Sheet1.Columns.Get(2).Label = "ITR"
        Me.sprReturnDetails_Sheet1.Columns.Get(2).Width = 49.0!
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.Editable = True
        ComboBoxCellType3.Items = New String() {"Original", "Revised", "Rectification", "Defective", "Updated Return"}
        ComboBoxCellType3.ListWidth = 0
        Me.sprReturnDetails_Sheet1.Columns.Get(3).CellType = ComboBoxCellType3
        Me.sprReturnDetails_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprReturnDetails_Sheet1.Columns.Get(3).Label = "Type"
        Me.sprReturnDetails_Sheet1.Columns.Get(3).Width = 70.0!
        Me.sprReturnDetails_Sheet1.Columns.Get(4).CellType = TextCellType1
        Me.sprReturnDetails_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprReturnDetails_Sheet1.Columns.Get(4).Label = "Ack.No"
        Me.sprReturnDetails_Sheet1.Columns.Get(4).Width = 106.0!
        Me.sprReturnDetails_Sheet1.Columns.Get(5).CellType = TextCellType2
        Me.sprReturnDetails_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprReturnDetails_Sheet1.Columns.Get(5).Label = "Status"
        Me.sprReturnDetails_Sheet1.Columns.Get(5).Width = 117.0!
        Me.sprReturnDetails_Sheet1.Columns.Get(6).CellType = TextCellType3
        Me.sprReturnDetails_Sheet1.Columns.Get(6).Label = "Return Filed u/s"
        Me.sprReturnDetails_Sheet1.Columns.Get(6).Width = 133.0!
        Me.sprReturnDetails_Sheet1.Columns.Get(7).CellType = TextCellType4
        Me.sprReturnDetails_Sheet1.Columns.Get(7).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprReturnDetails_Sheet1.Columns.Get(7).Label = "Receipt No"
        Me.sprReturnDetails_Sheet1.Columns.Get(7).Width = 105.0!
        DateTimeCellType1.Calendar = CType(resources.GetObject("DateTimeCellType1.Calendar"), System.Globalization.Calendar)
        DateTimeCellType1.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType1.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType1.DateDefault = New Date(2014, 5, 13, 10, 45, 16, 0)
        DateTimeCellType1.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.UserDefined
        DateTimeCellType1.TimeDefault = New Date(2014, 5, 13, 10, 45, 16, 0)
        DateTimeCellType1.UserDefinedFormat = "dd/MM/yyyy"
        Me.sprReturnDetails_Sheet1.Columns.Get(8).CellType = DateTimeCellType1
        Me.sprReturnDetails_Sheet1.Columns.Get(8).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprReturnDetails_Sheet1.Columns.Get(8).Label = "Receipt Date"
        Me.sprReturnDetails_Sheet1.Columns.Get(8).Width = 116.0!
        Me.sprReturnDetails_Sheet1.Columns.Get(9).CellType = TextCellType5
        Me.sprReturnDetails_Sheet1.Columns.Get(9).Label = "Other Status"
        Me.sprReturnDetails_Sheet1.Columns.Get(9).Width = 109.0!
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType4.Items = New String() {"Yes", "No"}
        Me.sprReturnDetails_Sheet1.Columns.Get(10).CellType = ComboBoxCellType4
        Me.sprReturnDetails_Sheet1.Columns.Get(10).Label = "Audited"
        Me.sprReturnDetails_Sheet1.Columns.Get(10).Width = 72.0!
        Me.sprReturnDetails_Sheet1.Columns.Get(11).CellType = TextCellType6
        Me.sprReturnDetails_Sheet1.Columns.Get(11).Label = "LockAssessee"
        Me.sprReturnDetails_Sheet1.Columns.Get(11).Visible = False
        Me.sprReturnDetails_Sheet1.DataAutoCellTypes = False
        Me.sprReturnDetails_Sheet1.DataAutoHeadings = False
        Me.sprReturnDetails_Sheet1.DataAutoSizeColumns = False
        Me.sprReturnDetails_Sheet1.FrozenColumnCount = 1
        Me.sprReturnDetails_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprReturnDetails_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprReturnDetails_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprReturnDetails_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprReturnDetails_Sheet1.RowHeader.Visible = False
        Me.sprReturnDetails_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprReturnDetails_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprReturnDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprReturnDetails.SetViewportLeftColumn(0, 0, 1)
        Me.sprReturnDetails.SetActiveViewport(0, 0, -1)
        '
        'grbBank
        '
        Me.grbBank.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbBank.Controls.Add(Me.lblPreValBank)
        Me.grbBank.Controls.Add(Me.lblBankName)
        Me.grbBank.Controls.Add(Me.lblBSR)
        Me.grbBank.Controls.Add(Me.btnBankSave)
        Me.grbBank.Controls.Add(Me.sprSchBA)
        Me.grbBank.Controls.Add(Me.Label66)
        Me.grbBank.Controls.Add(Me.lblIFSC)
        Me.grbBank.Controls.Add(Me.sprBank)
        Me.grbBank.Location = New System.Drawing.Point(144, 655)
        Me.grbBank.Margin = New System.Windows.Forms.Padding(4)
        Me.grbBank.Name = "grbBank"
        Me.grbBank.Padding = New System.Windows.Forms.Padding(4)
        Me.grbBank.Size = New System.Drawing.Size(56, 28)
        Me.grbBank.TabIndex = 314
        Me.grbBank.TabStop = False
        Me.grbBank.Text = "Bank Details:-   (Select "" Y"" on which a/c want to Refund)"
        '
        'lblPreValBank
        '
        Me.lblPreValBank.AutoSize = True
        Me.lblPreValBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblPreValBank.ForeColor = System.Drawing.Color.Blue
        Me.lblPreValBank.Location = New System.Drawing.Point(425, 338)
        Me.lblPreValBank.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPreValBank.Name = "lblPreValBank"
        Me.lblPreValBank.Size = New System.Drawing.Size(191, 18)
        Me.lblPreValBank.TabIndex = 315
        Me.lblPreValBank.Text = "Prevalidate Bank Details"
        Me.ToolTip1.SetToolTip(Me.lblPreValBank, "Click here to  Login Department website and Prevalidate Bank A/c. ")
        '
        'lblBankName
        '
        Me.lblBankName.AutoSize = True
        Me.lblBankName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblBankName.ForeColor = System.Drawing.Color.Blue
        Me.lblBankName.Location = New System.Drawing.Point(15, 338)
        Me.lblBankName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBankName.Name = "lblBankName"
        Me.lblBankName.Size = New System.Drawing.Size(109, 18)
        Me.lblBankName.TabIndex = 314
        Me.lblBankName.Text = "Validate IFSC"
        Me.ToolTip1.SetToolTip(Me.lblBankName, "Select IFSC from above sheet after that click here.")
        '
        'lblBSR
        '
        Me.lblBSR.AutoSize = True
        Me.lblBSR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblBSR.ForeColor = System.Drawing.Color.Blue
        Me.lblBSR.Location = New System.Drawing.Point(476, 172)
        Me.lblBSR.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBSR.Name = "lblBSR"
        Me.lblBSR.Size = New System.Drawing.Size(145, 18)
        Me.lblBSR.TabIndex = 313
        Me.lblBSR.Text = "Search BSR Code"
        Me.ToolTip1.SetToolTip(Me.lblBSR, "Search online BSR Code")
        '
        'btnBankSave
        '
        Me.btnBankSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBankSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBankSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBankSave.Location = New System.Drawing.Point(291, 332)
        Me.btnBankSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBankSave.Name = "btnBankSave"
        Me.btnBankSave.Size = New System.Drawing.Size(112, 31)
        Me.btnBankSave.TabIndex = 312
        Me.btnBankSave.Text = "Save"
        Me.btnBankSave.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btnBankSave, "Save Bank Details")
        Me.btnBankSave.UseVisualStyleBackColor = True
        '
        'sprSchBA
        '
        Me.sprSchBA.About = "3.0.2004.2005"
        Me.sprSchBA.AccessibleDescription = "sprSchBA, Sheet1, Row 0, Column 0, "
        Me.sprSchBA.BackColor = System.Drawing.Color.Transparent
        Me.sprSchBA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchBA.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.sprSchBA.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSchBA.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprSchBA.EditModeReplace = True
        Me.sprSchBA.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSchBA.Location = New System.Drawing.Point(9, 219)
        Me.sprSchBA.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchBA.Name = "sprSchBA"
        Me.sprSchBA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchBA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchBA_Sheet1})
        Me.sprSchBA.Size = New System.Drawing.Size(653, 110)
        Me.sprSchBA.TabIndex = 118
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchBA.TextTipAppearance = TipAppearance3
        Me.sprSchBA.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSchBA.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprSchBA_Sheet1
        '
        Me.sprSchBA_Sheet1.Reset()
        Me.sprSchBA_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprSchBA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSchBA_Sheet1.ColumnCount = 7
        Me.sprSchBA_Sheet1.RowCount = 4
        Me.sprSchBA_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Bank Name"
        Me.sprSchBA_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Account No."
        Me.sprSchBA_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "A/c Type"
        Me.sprSchBA_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "IFSC Code"
        Me.sprSchBA_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Cash deposited during 09.11.2016 to 30.12.2016 (if aggregate cash deposits during" &
    " the period ≥ Rs.2 lakh)"
        Me.sprSchBA_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "IBAN/SWIFT Code"
        Me.sprSchBA_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Country Name"
        Me.sprSchBA_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchBA_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSchBA_Sheet1.ColumnHeader.Rows.Get(0).Height = 44.0!
        TextCellType7.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        TextCellType7.MaxLength = 12
        Me.sprSchBA_Sheet1.Columns.Get(0).CellType = TextCellType7
        Me.sprSchBA_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSchBA_Sheet1.Columns.Get(0).Label = "Bank Name"
        Me.sprSchBA_Sheet1.Columns.Get(0).Width = 173.0!
        Me.sprSchBA_Sheet1.Columns.Get(1).CellType = TextCellType8
        Me.sprSchBA_Sheet1.Columns.Get(1).Label = "Account No."
        Me.sprSchBA_Sheet1.Columns.Get(1).Width = 142.0!
        ComboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType5.Items = New String() {"Savings", "Current", "Cash Credit"}
        Me.sprSchBA_Sheet1.Columns.Get(2).CellType = ComboBoxCellType5
        Me.sprSchBA_Sheet1.Columns.Get(2).Label = "A/c Type"
        Me.sprSchBA_Sheet1.Columns.Get(2).Width = 89.0!
        TextCellType9.MaxLength = 11
        Me.sprSchBA_Sheet1.Columns.Get(3).CellType = TextCellType9
        Me.sprSchBA_Sheet1.Columns.Get(3).Label = "IFSC Code"
        Me.sprSchBA_Sheet1.Columns.Get(3).Width = 120.0!
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        Me.sprSchBA_Sheet1.Columns.Get(4).CellType = NumberCellType3
        Me.sprSchBA_Sheet1.Columns.Get(4).Label = "Cash deposited during 09.11.2016 to 30.12.2016 (if aggregate cash deposits during t" &
    "he period ≥ Rs.2 lakh)"
        Me.sprSchBA_Sheet1.Columns.Get(4).Width = 246.0!
        TextCellType10.MaxLength = 50
        Me.sprSchBA_Sheet1.Columns.Get(5).CellType = TextCellType10
        Me.sprSchBA_Sheet1.Columns.Get(5).Label = "IBAN/SWIFT Code"
        Me.sprSchBA_Sheet1.Columns.Get(5).Width = 103.0!
        Me.sprSchBA_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprSchBA_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprSchBA_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchBA_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSchBA_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchBA_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSchBA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.Maroon
        Me.Label66.Location = New System.Drawing.Point(8, 177)
        Me.Label66.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(387, 34)
        Me.Label66.TabIndex = 117
        Me.Label66.Text = "2. Details of Bank Accounts held in India at any time" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "during th" &
    "e previous year (Other than above sheet)"
        '
        'lblIFSC
        '
        Me.lblIFSC.AutoSize = True
        Me.lblIFSC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblIFSC.ForeColor = System.Drawing.Color.Blue
        Me.lblIFSC.Location = New System.Drawing.Point(476, 197)
        Me.lblIFSC.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblIFSC.Name = "lblIFSC"
        Me.lblIFSC.Size = New System.Drawing.Size(148, 18)
        Me.lblIFSC.TabIndex = 2
        Me.lblIFSC.Text = "Search IFSC Code"
        Me.ToolTip1.SetToolTip(Me.lblIFSC, "Search online IFSC Code")
        '
        'sprBank
        '
        Me.sprBank.About = "3.0.2004.2005"
        Me.sprBank.AccessibleDescription = "sprBank, Sheet1, Row 0, Column 0, "
    End Sub
End Class
