Partial Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAssesseeIndex))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.rdoIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoIncome.Location = New System.Drawing.Point(16, 4)
        Me.rdoIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoIncome.Name = "rdoIncome"
        Me.rdoIncome.Size = New System.Drawing.Size(84, 24)
        Me.rdoIncome.TabIndex = 0
        Me.rdoIncome.TabStop = True
        Me.rdoIncome.Text = "&Income"
        Me.ToolTip1.SetToolTip(Me.rdoIncome, "Income Summary for selected AY")
        Me.rdoIncome.UseVisualStyleBackColor = False
        '
        'rdbTax
        '
        Me.rdbTax.AutoSize = True
        Me.rdbTax.BackColor = System.Drawing.Color.Transparent
        Me.rdbTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbTax.Location = New System.Drawing.Point(167, 4)
        Me.rdbTax.Margin = New System.Windows.Forms.Padding(4)
        Me.rdbTax.Name = "rdbTax"
        Me.rdbTax.Size = New System.Drawing.Size(57, 24)
        Me.rdbTax.TabIndex = 1
        Me.rdbTax.TabStop = True
        Me.rdbTax.Text = "&Tax"
        Me.ToolTip1.SetToolTip(Me.rdbTax, "Tax Summary for selected AY")
        Me.rdbTax.UseVisualStyleBackColor = False
        '
        'rdoReturn
        '
        Me.rdoReturn.AutoSize = True
        Me.rdoReturn.BackColor = System.Drawing.Color.Transparent
        Me.rdoReturn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoReturn.Location = New System.Drawing.Point(293, 4)
        Me.rdoReturn.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoReturn.Name = "rdoReturn"
        Me.rdoReturn.Size = New System.Drawing.Size(80, 24)
        Me.rdoReturn.TabIndex = 2
        Me.rdoReturn.TabStop = True
        Me.rdoReturn.Text = "&Return"
        Me.ToolTip1.SetToolTip(Me.rdoReturn, "IT Return Filed Details")
        Me.rdoReturn.UseVisualStyleBackColor = False
        '
        'rdoAuditReport
        '
        Me.rdoAuditReport.AutoSize = True
        Me.rdoAuditReport.BackColor = System.Drawing.Color.Transparent
        Me.rdoAuditReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoAuditReport.Location = New System.Drawing.Point(442, 4)
        Me.rdoAuditReport.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoAuditReport.Name = "rdoAuditReport"
        Me.rdoAuditReport.Size = New System.Drawing.Size(123, 24)
        Me.rdoAuditReport.TabIndex = 3
        Me.rdoAuditReport.TabStop = True
        Me.rdoAuditReport.Text = "Au&dit Report"
        Me.ToolTip1.SetToolTip(Me.rdoAuditReport, "Audit Report Filed Details")
        Me.rdoAuditReport.UseVisualStyleBackColor = False
        '
        'btnCustom
        '
        Me.btnCustom.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCustom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCustom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCustom.Location = New System.Drawing.Point(85, 622)
        Me.btnCustom.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCustom.Name = "btnCustom"
        Me.btnCustom.Size = New System.Drawing.Size(115, 26)
        Me.btnCustom.TabIndex = 313
        Me.btnCustom.Text = "Work Status"
        Me.btnCustom.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btnCustom, "Assign Work Status to employee.")
        Me.btnCustom.UseVisualStyleBackColor = True
        '
        'grbIncome
        '
        Me.grbIncome.BackColor = System.Drawing.Color.Transparent
        Me.grbIncome.Controls.Add(Me.sprIncomeDetails)
        Me.grbIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbIncome.Location = New System.Drawing.Point(42, 324)
        Me.grbIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.grbIncome.Name = "grbIncome"
        Me.grbIncome.Padding = New System.Windows.Forms.Padding(4)
        Me.grbIncome.Size = New System.Drawing.Size(742, 279)
        Me.grbIncome.TabIndex = 49
        Me.grbIncome.TabStop = False
        Me.grbIncome.Visible = False
        '
        'sprIncomeDetails
        '
        Me.sprIncomeDetails.About = "3.0.2004.2005"
        Me.sprIncomeDetails.AccessibleDescription = "sprIncomeDetails, Sheet1, Row 0, Column 0, Salary"
        Me.sprIncomeDetails.BackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprIncomeDetails.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprIncomeDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprIncomeDetails.EditModeReplace = True
        Me.sprIncomeDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprIncomeDetails.Location = New System.Drawing.Point(4, 20)
        Me.sprIncomeDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.sprIncomeDetails.Name = "sprIncomeDetails"
        Me.sprIncomeDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprIncomeDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprIncomeDetails_Sheet1})
        Me.sprIncomeDetails.Size = New System.Drawing.Size(734, 255)
        Me.sprIncomeDetails.TabIndex = 44
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprIncomeDetails.TextTipAppearance = TipAppearance1
        Me.sprIncomeDetails.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprIncomeDetails.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprIncomeDetails_Sheet1
        '
        Me.sprIncomeDetails_Sheet1.Reset()
        Me.sprIncomeDetails_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprIncomeDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprIncomeDetails_Sheet1.ColumnCount = 4
        Me.sprIncomeDetails_Sheet1.RowCount = 9
        Me.sprIncomeDetails_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprIncomeDetails_Sheet1.Cells.Get(0, 0).Value = "Salary"
        Me.sprIncomeDetails_Sheet1.Cells.Get(0, 1).Locked = True
        Me.sprIncomeDetails_Sheet1.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprIncomeDetails_Sheet1.Cells.Get(0, 2).Value = "Other Sources"
        Me.sprIncomeDetails_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprIncomeDetails_Sheet1.Cells.Get(1, 0).Value = "House Property"
        Me.sprIncomeDetails_Sheet1.Cells.Get(1, 1).Locked = True
        Me.sprIncomeDetails_Sheet1.Cells.Get(1, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprIncomeDetails_Sheet1.Cells.Get(1, 2).Value = "Speculation Business"
        Me.sprIncomeDetails_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprIncomeDetails_Sheet1.Cells.Get(2, 0).Value = "Business & Profession"
        Me.sprIncomeDetails_Sheet1.Cells.Get(2, 1).Locked = True
        Me.sprIncomeDetails_Sheet1.Cells.Get(2, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprIncomeDetails_Sheet1.Cells.Get(2, 2).Value = "Casual Income"
        Me.sprIncomeDetails_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprIncomeDetails_Sheet1.Cells.Get(3, 0).Value = "STCG @ 15%/ 20%"
        Me.sprIncomeDetails_Sheet1.Cells.Get(3, 1).Locked = True
        Me.sprIncomeDetails_Sheet1.Cells.Get(3, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprIncomeDetails_Sheet1.Cells.Get(3, 2).Value = "Owning Race Horses"
        Me.sprIncomeDetails_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprIncomeDetails_Sheet1.Cells.Get(4, 0).Value = "STCG@ 30%"
        Me.sprIncomeDetails_Sheet1.Cells.Get(4, 1).Locked = True
        Me.sprIncomeDetails_Sheet1.Cells.Get(4, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprIncomeDetails_Sheet1.Cells.Get(4, 2).Value = "Clubbing Income"
        Me.sprIncomeDetails_Sheet1.Cells.Get(5, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprIncomeDetails_Sheet1.Cells.Get(5, 0).Value = "STCG@ Normal Rates"
        Me.sprIncomeDetails_Sheet1.Cells.Get(5, 1).Locked = True
        Me.sprIncomeDetails_Sheet1.Cells.Get(5, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprIncomeDetails_Sheet1.Cells.Get(5, 2).Value = "Deductions"
        Me.sprIncomeDetails_Sheet1.Cells.Get(6, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprIncomeDetails_Sheet1.Cells.Get(6, 0).Value = "LTCG@ 10%/12.5%"
        Me.sprIncomeDetails_Sheet1.Cells.Get(6, 1).Locked = True
        Me.sprIncomeDetails_Sheet1.Cells.Get(6, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprIncomeDetails_Sheet1.Cells.Get(6, 2).Value = "Total Income"
        Me.sprIncomeDetails_Sheet1.Cells.Get(7, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprIncomeDetails_Sheet1.Cells.Get(7, 0).Value = "LTCG@ 20 %/12.5%"
        Me.sprIncomeDetails_Sheet1.Cells.Get(7, 1).Locked = True
        Me.sprIncomeDetails_Sheet1.Cells.Get(7, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprIncomeDetails_Sheet1.Cells.Get(7, 2).Value = "Agriculture Income"
        Me.sprIncomeDetails_Sheet1.Cells.Get(8, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprIncomeDetails_Sheet1.Cells.Get(8, 0).Value = "Specified Business"
        Me.sprIncomeDetails_Sheet1.Cells.Get(8, 1).Locked = True
        Me.sprIncomeDetails_Sheet1.Cells.Get(8, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprIncomeDetails_Sheet1.Cells.Get(8, 2).Value = "Total Tax"
        Me.sprIncomeDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).BackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprIncomeDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Income Head"
        Me.sprIncomeDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).BackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprIncomeDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount"
        Me.sprIncomeDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).BackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprIncomeDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Income Head"
        Me.sprIncomeDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).BackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprIncomeDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Amount"
        Me.sprIncomeDetails_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprIncomeDetails_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprIncomeDetails_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprIncomeDetails_Sheet1.Columns.Get(0).Label = "Income Head"
        Me.sprIncomeDetails_Sheet1.Columns.Get(0).Locked = False
        Me.sprIncomeDetails_Sheet1.Columns.Get(0).Width = 182.0!
        Me.sprIncomeDetails_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.Transparent
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        Me.sprIncomeDetails_Sheet1.Columns.Get(1).CellType = NumberCellType3
        Me.sprIncomeDetails_Sheet1.Columns.Get(1).Label = "Amount"
        Me.sprIncomeDetails_Sheet1.Columns.Get(1).Width = 104.0!
        Me.sprIncomeDetails_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails_Sheet1.Columns.Get(2).Label = "Income Head"
        Me.sprIncomeDetails_Sheet1.Columns.Get(2).Width = 173.0!
        Me.sprIncomeDetails_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.Transparent
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999999.0R
        Me.sprIncomeDetails_Sheet1.Columns.Get(3).CellType = NumberCellType4
        Me.sprIncomeDetails_Sheet1.Columns.Get(3).Label = "Amount"
        Me.sprIncomeDetails_Sheet1.Columns.Get(3).Locked = True
        Me.sprIncomeDetails_Sheet1.Columns.Get(3).Width = 94.0!
        Me.sprIncomeDetails_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprIncomeDetails_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprIncomeDetails_Sheet1.RowHeader.Visible = False
        Me.sprIncomeDetails_Sheet1.Rows.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails_Sheet1.Rows.Get(1).BackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails_Sheet1.Rows.Get(2).BackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails_Sheet1.Rows.Get(3).BackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails_Sheet1.Rows.Get(4).BackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails_Sheet1.Rows.Get(5).BackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails_Sheet1.Rows.Get(5).Height = 21.0!
        Me.sprIncomeDetails_Sheet1.Rows.Get(6).BackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails_Sheet1.Rows.Get(8).BackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnView
        '
        Me.btnView.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnView.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnView.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnView.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnView.Location = New System.Drawing.Point(517, 12)
        Me.btnView.Margin = New System.Windows.Forms.Padding(4)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(235, 31)
        Me.btnView.TabIndex = 47
        Me.btnView.Text = "&View Assessee"
        Me.ToolTip1.SetToolTip(Me.btnView, "View Assessee Details")
        Me.btnView.UseVisualStyleBackColor = True
        '
        'grbMaster
        '
        Me.grbMaster.BackColor = System.Drawing.Color.Transparent
        Me.grbMaster.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.grbMaster.Controls.Add(Me.picPANDOB2)
        Me.grbMaster.Controls.Add(Me.Label21)
        Me.grbMaster.Controls.Add(Me.grbOther)
        Me.grbMaster.Controls.Add(Me.btnRes)
        Me.grbMaster.Controls.Add(Me.picPANDOB)
        Me.grbMaster.Controls.Add(Me.btnOther)
        Me.grbMaster.Controls.Add(Me.txtFatherName)
        Me.grbMaster.Controls.Add(Me.txtCity)
        Me.grbMaster.Controls.Add(Me.Label47)
        Me.grbMaster.Controls.Add(Me.lblDOB)
        Me.grbMaster.Controls.Add(Me.Label41)
        Me.grbMaster.Controls.Add(Me.lblFatherName)
        Me.grbMaster.Controls.Add(Me.txtEmail)
        Me.grbMaster.Controls.Add(Me.txtEfiligpwd)
        Me.grbMaster.Controls.Add(Me.Label10)
        Me.grbMaster.Controls.Add(Me.Label45)
        Me.grbMaster.Controls.Add(Me.txtOfficeName)
        Me.grbMaster.Controls.Add(Me.txtMobileNo)
        Me.grbMaster.Controls.Add(Me.Label42)
        Me.grbMaster.Controls.Add(Me.txtAssesseeGroup)
        Me.grbMaster.Controls.Add(Me.PicPanSearch)
        Me.grbMaster.Controls.Add(Me.txtLastName)
        Me.grbMaster.Controls.Add(Me.txtPANDOB)
        Me.grbMaster.Controls.Add(Me.Label36)
        Me.grbMaster.Controls.Add(Me.txtPrefix)
        Me.grbMaster.Controls.Add(Me.lblSenior)
        Me.grbMaster.Controls.Add(Me.txtResStatus)
        Me.grbMaster.Controls.Add(Me.txtGender)
        Me.grbMaster.Controls.Add(Me.txtPin)
        Me.grbMaster.Controls.Add(Me.txtPANStatus)
        Me.grbMaster.Controls.Add(Me.Label29)
        Me.grbMaster.Controls.Add(Me.txtFileNo)
        Me.grbMaster.Controls.Add(Me.Label13)
        Me.grbMaster.Controls.Add(Me.Label12)
        Me.grbMaster.Controls.Add(Me.Label9)
        Me.grbMaster.Controls.Add(Me.txtDOB)
        Me.grbMaster.Controls.Add(Me.txtMiddleName)
        Me.grbMaster.Controls.Add(Me.txtFirstName)
        Me.grbMaster.Controls.Add(Me.Label8)
        Me.grbMaster.Controls.Add(Me.Label7)
        Me.grbMaster.Controls.Add(Me.txtPAN)
        Me.grbMaster.Controls.Add(Me.Label1)
        Me.grbMaster.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbMaster.Location = New System.Drawing.Point(21, 51)
        Me.grbMaster.Margin = New System.Windows.Forms.Padding(4)
        Me.grbMaster.Name = "grbMaster"
        Me.grbMaster.Padding = New System.Windows.Forms.Padding(4)
        Me.grbMaster.Size = New System.Drawing.Size(774, 506)
        Me.grbMaster.TabIndex = 23
        Me.grbMaster.TabStop = False
        '
        'picPANDOB2
        '
        Me.picPANDOB2.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.copy
        Me.picPANDOB2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picPANDOB2.Image = Global.WindowsApplication1.My.Resources.Resources.Bill_to_GalreRen_Admin
        Me.picPANDOB2.Location = New System.Drawing.Point(521, 198)
        Me.picPANDOB2.Margin = New System.Windows.Forms.Padding(4)
        Me.picPANDOB2.Name = "picPANDOB2"
        Me.picPANDOB2.Size = New System.Drawing.Size(19, 21)
        Me.picPANDOB2.TabIndex = 316
        Me.picPANDOB2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picPANDOB2, "Click here to copy text for AIS Report.(PAN in capital letters)")
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(336, -11)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(171, 23)
        Me.Label21.TabIndex = 31
        Me.Label21.Text = "Assessee &Index"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label21.Visible = False
        '
        'grbOther
        '
        Me.grbOther.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.grbOther.Controls.Add(Me.lnkAadrStatus)
        Me.grbOther.Controls.Add(Me.txtMobAadharLink)
        Me.grbOther.Controls.Add(Me.Label56)
        Me.grbOther.Controls.Add(Me.chkAAdharlink)
        Me.grbOther.Controls.Add(Me.lblLinkAadhar)
        Me.grbOther.Controls.Add(Me.txtAadharNo)
        Me.grbOther.Controls.Add(Me.Label44)
        Me.grbOther.Controls.Add(Me.txtDSCValid)
        Me.grbOther.Controls.Add(Me.Label46)
        Me.grbOther.Controls.Add(Me.txtPhone)
        Me.grbOther.Controls.Add(Me.Label15)
        Me.grbOther.Controls.Add(Me.txtDistrict)
        Me.grbOther.Controls.Add(Me.Label11)
        Me.grbOther.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbOther.Location = New System.Drawing.Point(753, 69)
        Me.grbOther.Margin = New System.Windows.Forms.Padding(4)
        Me.grbOther.Name = "grbOther"
        Me.grbOther.Padding = New System.Windows.Forms.Padding(4)
        Me.grbOther.Size = New System.Drawing.Size(137, 117)
        Me.grbOther.TabIndex = 67
        Me.grbOther.TabStop = False
        Me.grbOther.Visible = False
        '
        'lnkAadrStatus
        '
        Me.lnkAadrStatus.AutoSize = True
        Me.lnkAadrStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkAadrStatus.Location = New System.Drawing.Point(453, 79)
        Me.lnkAadrStatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnkAadrStatus.Name = "lnkAadrStatus"
        Me.lnkAadrStatus.Size = New System.Drawing.Size(109, 18)
        Me.lnkAadrStatus.TabIndex = 64
        Me.lnkAadrStatus.TabStop = True
        Me.lnkAadrStatus.Text = "Check Status"
        Me.ToolTip1.SetToolTip(Me.lnkAadrStatus, "Click here to check Aadhar Link Status DIT website")
        '
        'txtMobAadharLink
        '
        Me.txtMobAadharLink.BackColor = System.Drawing.SystemColors.Window
        Me.txtMobAadharLink.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMobAadharLink.Location = New System.Drawing.Point(125, 45)
        Me.txtMobAadharLink.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMobAadharLink.Name = "txtMobAadharLink"
        Me.txtMobAadharLink.ReadOnly = True
        Me.txtMobAadharLink.Size = New System.Drawing.Size(214, 26)
        Me.txtMobAadharLink.TabIndex = 63
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(11, 47)
        Me.Label56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(84, 20)
        Me.Label56.TabIndex = 62
        Me.Label56.Text = "Mobile No"
        '
        'chkAAdharlink
        '
        Me.chkAAdharlink.AutoSize = True
        Me.chkAAdharlink.Location = New System.Drawing.Point(344, 80)
        Me.chkAAdharlink.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAAdharlink.Name = "chkAAdharlink"
        Me.chkAAdharlink.Size = New System.Drawing.Size(18, 17)
        Me.chkAAdharlink.TabIndex = 61
        Me.ToolTip1.SetToolTip(Me.chkAAdharlink, "Tick, If Aadhar linked in DIT")
        Me.chkAAdharlink.UseVisualStyleBackColor = True
        '
        'lblLinkAadhar
        '
        Me.lblLinkAadhar.AutoSize = True
        Me.lblLinkAadhar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLinkAadhar.Location = New System.Drawing.Point(389, 79)
        Me.lblLinkAadhar.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLinkAadhar.Name = "lblLinkAadhar"
        Me.lblLinkAadhar.Size = New System.Drawing.Size(39, 18)
        Me.lblLinkAadhar.TabIndex = 60
        Me.lblLinkAadhar.TabStop = True
        Me.lblLinkAadhar.Text = "Link"
        Me.ToolTip1.SetToolTip(Me.lblLinkAadhar, "Click here to link Aadhar in DIT website")
        '
        'txtAadharNo
        '
        Me.txtAadharNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtAadharNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAadharNo.Location = New System.Drawing.Point(125, 77)
        Me.txtAadharNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAadharNo.Name = "txtAadharNo"
        Me.txtAadharNo.ReadOnly = True
        Me.txtAadharNo.Size = New System.Drawing.Size(214, 26)
        Me.txtAadharNo.TabIndex = 57
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(11, 81)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(88, 20)
        Me.Label44.TabIndex = 56
        Me.Label44.Text = "Aadhar No"
        '
        'txtDSCValid
        '
        Me.txtDSCValid.BackColor = System.Drawing.SystemColors.Window
        Me.txtDSCValid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDSCValid.Location = New System.Drawing.Point(500, 43)
        Me.txtDSCValid.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDSCValid.Mask = "##/##/####"
        Me.txtDSCValid.Name = "txtDSCValid"
        Me.txtDSCValid.ReadOnly = True
        Me.txtDSCValid.Size = New System.Drawing.Size(147, 26)
        Me.txtDSCValid.TabIndex = 53
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(348, 47)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(127, 20)
        Me.Label46.TabIndex = 52
        Me.Label46.Text = "DSC Valid Upto"
        '
        'txtPhone
        '
        Me.txtPhone.BackColor = System.Drawing.SystemColors.Window
        Me.txtPhone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPhone.Location = New System.Drawing.Point(461, 12)
        Me.txtPhone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.ReadOnly = True
        Me.txtPhone.Size = New System.Drawing.Size(186, 26)
        Me.txtPhone.TabIndex = 14
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(348, 17)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(106, 20)
        Me.Label15.TabIndex = 44
        Me.Label15.Text = "STD - Phone"
        '
        'txtDistrict
        '
        Me.txtDistrict.BackColor = System.Drawing.SystemColors.Window
        Me.txtDistrict.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDistrict.Location = New System.Drawing.Point(125, 12)
        Me.txtDistrict.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDistrict.Name = "txtDistrict"
        Me.txtDistrict.ReadOnly = True
        Me.txtDistrict.Size = New System.Drawing.Size(214, 26)
        Me.txtDistrict.TabIndex = 9
        '
        'btnRes
        '
        Me.btnRes.BackColor = System.Drawing.Color.Transparent
        Me.btnRes.ForeColor = System.Drawing.Color.Black
        Me.btnRes.Image = Global.WindowsApplication1.My.Resources.Resources.Left_Arrow
        Me.btnRes.Location = New System.Drawing.Point(377, 111)
        Me.btnRes.Margin = New System.Windows.Forms.Padding(4)
        Me.btnRes.Name = "btnRes"
        Me.btnRes.Size = New System.Drawing.Size(29, 23)
        Me.btnRes.TabIndex = 315
        Me.ToolTip1.SetToolTip(Me.btnRes, "Update Resident status from AY 2019-20")
        Me.btnRes.UseVisualStyleBackColor = False
        '
        'picPANDOB
        '
        Me.picPANDOB.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.copy
        Me.picPANDOB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picPANDOB.Location = New System.Drawing.Point(733, 199)
        Me.picPANDOB.Margin = New System.Windows.Forms.Padding(4)
        Me.picPANDOB.Name = "picPANDOB"
        Me.picPANDOB.Size = New System.Drawing.Size(27, 21)
        Me.picPANDOB.TabIndex = 314
        Me.picPANDOB.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picPANDOB, "Click here to copy text")
        '
        'btnOther
        '
        Me.btnOther.BackColor = System.Drawing.Color.Transparent
        Me.btnOther.ForeColor = System.Drawing.Color.Black
        Me.btnOther.Image = Global.WindowsApplication1.My.Resources.Resources.Left_Arrow
        Me.btnOther.Location = New System.Drawing.Point(377, 198)
        Me.btnOther.Margin = New System.Windows.Forms.Padding(4)
        Me.btnOther.Name = "btnOther"
        Me.btnOther.Size = New System.Drawing.Size(29, 23)
        Me.btnOther.TabIndex = 313
        Me.ToolTip1.SetToolTip(Me.btnOther, "Click here to view Assessee Other Info")
        Me.btnOther.UseVisualStyleBackColor = False
        '
        'txtFatherName
        '
        Me.txtFatherName.BackColor = System.Drawing.SystemColors.Window
        Me.txtFatherName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFatherName.Location = New System.Drawing.Point(550, 47)
        Me.txtFatherName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFatherName.Name = "txtFatherName"
        Me.txtFatherName.ReadOnly = True
        Me.txtFatherName.Size = New System.Drawing.Size(210, 26)
        Me.txtFatherName.TabIndex = 5
        '
        'txtCity
        '
        Me.txtCity.BackColor = System.Drawing.SystemColors.Window
        Me.txtCity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCity.Location = New System.Drawing.Point(110, 197)
        Me.txtCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.ReadOnly = True
        Me.txtCity.Size = New System.Drawing.Size(264, 26)
        Me.txtCity.TabIndex = 55
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(12, 200)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(38, 20)
        Me.Label47.TabIndex = 54
        Me.Label47.Text = "City"
        '
        'lblDOB
        '
        Me.lblDOB.AutoSize = True
        Me.lblDOB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDOB.Location = New System.Drawing.Point(378, 80)
        Me.lblDOB.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDOB.Name = "lblDOB"
        Me.lblDOB.Size = New System.Drawing.Size(20, 20)
        Me.lblDOB.TabIndex = 48
        Me.lblDOB.Text = "S"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(12, 170)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(69, 20)
        Me.Label41.TabIndex = 47
        Me.Label41.Text = "Email Id"
        '
        'lblFatherName
        '
        Me.lblFatherName.AutoSize = True
        Me.lblFatherName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFatherName.Location = New System.Drawing.Point(433, 51)
        Me.lblFatherName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFatherName.Name = "lblFatherName"
        Me.lblFatherName.Size = New System.Drawing.Size(106, 20)
        Me.lblFatherName.TabIndex = 49
        Me.lblFatherName.Text = "Father Name"
        '
        'txtEmail
        '
        Me.txtEmail.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmail.Location = New System.Drawing.Point(110, 166)
        Me.txtEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.ReadOnly = True
        Me.txtEmail.Size = New System.Drawing.Size(264, 26)
        Me.txtEmail.TabIndex = 17
        '
        'txtEfiligpwd
        '
        Me.txtEfiligpwd.BackColor = System.Drawing.SystemColors.Window
        Me.txtEfiligpwd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEfiligpwd.Location = New System.Drawing.Point(235, 107)
        Me.txtEfiligpwd.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEfiligpwd.Name = "txtEfiligpwd"
        Me.txtEfiligpwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtEfiligpwd.ReadOnly = True
        Me.txtEfiligpwd.Size = New System.Drawing.Size(139, 26)
        Me.txtEfiligpwd.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.txtEfiligpwd, "e-Filing Password")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(433, 170)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 20)
        Me.Label10.TabIndex = 42
        Me.Label10.Text = "Mobile No."
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(431, 140)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(103, 20)
        Me.Label45.TabIndex = 50
        Me.Label45.Text = "Office Name"
        '
        'txtOfficeName
        '
        Me.txtOfficeName.BackColor = System.Drawing.SystemColors.Window
        Me.txtOfficeName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOfficeName.Location = New System.Drawing.Point(550, 136)
        Me.txtOfficeName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOfficeName.Name = "txtOfficeName"
        Me.txtOfficeName.ReadOnly = True
        Me.txtOfficeName.Size = New System.Drawing.Size(210, 26)
        Me.txtOfficeName.TabIndex = 51
        '
        'txtMobileNo
        '
        Me.txtMobileNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtMobileNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMobileNo.Location = New System.Drawing.Point(550, 166)
        Me.txtMobileNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMobileNo.Name = "txtMobileNo"
        Me.txtMobileNo.ReadOnly = True
        Me.txtMobileNo.Size = New System.Drawing.Size(210, 26)
        Me.txtMobileNo.TabIndex = 16
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(12, 141)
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
        Me.txtAssesseeGroup.Location = New System.Drawing.Point(110, 136)
        Me.txtAssesseeGroup.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAssesseeGroup.Name = "txtAssesseeGroup"
        Me.txtAssesseeGroup.ReadOnly = True
        Me.txtAssesseeGroup.Size = New System.Drawing.Size(264, 26)
        Me.txtAssesseeGroup.TabIndex = 15
        '
        'PicPanSearch
        '
        Me.PicPanSearch.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.Search
        Me.PicPanSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PicPanSearch.Location = New System.Drawing.Point(315, 47)
        Me.PicPanSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.PicPanSearch.Name = "PicPanSearch"
        Me.PicPanSearch.Size = New System.Drawing.Size(56, 26)
        Me.PicPanSearch.TabIndex = 38
        Me.PicPanSearch.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicPanSearch, "Add Assessee from Prefill.")
        '
        'txtLastName
        '
        Me.txtLastName.BackColor = System.Drawing.SystemColors.Window
        Me.txtLastName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLastName.Location = New System.Drawing.Point(496, 16)
        Me.txtLastName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.ReadOnly = True
        Me.txtLastName.Size = New System.Drawing.Size(264, 26)
        Me.txtLastName.TabIndex = 3
        '
        'txtPANDOB
        '
        Me.txtPANDOB.BackColor = System.Drawing.SystemColors.Window
        Me.txtPANDOB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPANDOB.Location = New System.Drawing.Point(550, 195)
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
        Me.Label36.Location = New System.Drawing.Point(433, 199)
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
        Me.txtPrefix.Location = New System.Drawing.Point(110, 16)
        Me.txtPrefix.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPrefix.Name = "txtPrefix"
        Me.txtPrefix.ReadOnly = True
        Me.txtPrefix.Size = New System.Drawing.Size(63, 26)
        Me.txtPrefix.TabIndex = 0
        '
        'lblSenior
        '
        Me.lblSenior.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSenior.ForeColor = System.Drawing.Color.Maroon
        Me.lblSenior.Location = New System.Drawing.Point(66, 83)
        Me.lblSenior.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSenior.Name = "lblSenior"
        Me.lblSenior.Size = New System.Drawing.Size(39, 21)
        Me.lblSenior.TabIndex = 24
        Me.lblSenior.Text = "Senior\Minor"
        '
        'txtResStatus
        '
        Me.txtResStatus.BackColor = System.Drawing.SystemColors.Window
        Me.txtResStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtResStatus.Location = New System.Drawing.Point(550, 107)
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
        Me.txtGender.Location = New System.Drawing.Point(235, 76)
        Me.txtGender.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGender.Name = "txtGender"
        Me.txtGender.ReadOnly = True
        Me.txtGender.Size = New System.Drawing.Size(139, 26)
        Me.txtGender.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.txtGender, "Sex")
        '
        'txtPin
        '
        Me.txtPin.BackColor = System.Drawing.SystemColors.Window
        Me.txtPin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPin.Location = New System.Drawing.Point(684, 107)
        Me.txtPin.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPin.Name = "txtPin"
        Me.txtPin.ReadOnly = True
        Me.txtPin.Size = New System.Drawing.Size(75, 26)
        Me.txtPin.TabIndex = 11
        '
        'txtPANStatus
        '
        Me.txtPANStatus.BackColor = System.Drawing.SystemColors.Window
        Me.txtPANStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPANStatus.Location = New System.Drawing.Point(550, 76)
        Me.txtPANStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPANStatus.Name = "txtPANStatus"
        Me.txtPANStatus.ReadOnly = True
        Me.txtPANStatus.Size = New System.Drawing.Size(210, 26)
        Me.txtPANStatus.TabIndex = 8
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(433, 81)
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
        Me.txtFileNo.Location = New System.Drawing.Point(110, 107)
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
        Me.Label13.Location = New System.Drawing.Point(12, 113)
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
        Me.Label12.Location = New System.Drawing.Point(641, 109)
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
        Me.Label9.Location = New System.Drawing.Point(12, 81)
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
        Me.txtDOB.Location = New System.Drawing.Point(110, 76)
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
        Me.txtMiddleName.Location = New System.Drawing.Point(332, 16)
        Me.txtMiddleName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMiddleName.Name = "txtMiddleName"
        Me.txtMiddleName.ReadOnly = True
        Me.txtMiddleName.Size = New System.Drawing.Size(161, 26)
        Me.txtMiddleName.TabIndex = 2
        '
        'txtFirstName
        '
        Me.txtFirstName.BackColor = System.Drawing.SystemColors.Window
        Me.txtFirstName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFirstName.Location = New System.Drawing.Point(175, 16)
        Me.txtFirstName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.ReadOnly = True
        Me.txtFirstName.Size = New System.Drawing.Size(155, 26)
        Me.txtFirstName.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(11, 22)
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
        Me.Label7.Location = New System.Drawing.Point(433, 112)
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
        Me.txtPAN.Location = New System.Drawing.Point(110, 47)
        Me.txtPAN.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPAN.Name = "txtPAN"
        Me.txtPAN.ReadOnly = True
        Me.txtPAN.Size = New System.Drawing.Size(200, 26)
        Me.txtPAN.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 51)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "PAN"
        '
        'btnViolet
        '
        Me.btnViolet.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.VioletBackGround
        Me.btnViolet.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnViolet.Location = New System.Drawing.Point(642, 658)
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
        Me.btnUpdate.Location = New System.Drawing.Point(267, 12)
        Me.btnUpdate.Margin = New System.Windows.Forms.Padding(4)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(254, 31)
        Me.btnUpdate.TabIndex = 9
        Me.btnUpdate.Text = "&Update Assessee"
        Me.btnUpdate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btnUpdate, "Update Assessee Details")
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'btnGreen
        '
        Me.btnGreen.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.BackGround12
        Me.btnGreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGreen.Location = New System.Drawing.Point(585, 658)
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
        Me.Label5.Location = New System.Drawing.Point(13, 625)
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
        Me.btnAddAssessee.Location = New System.Drawing.Point(35, 12)
        Me.btnAddAssessee.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAddAssessee.Name = "btnAddAssessee"
        Me.btnAddAssessee.Size = New System.Drawing.Size(236, 31)
        Me.btnAddAssessee.TabIndex = 8
        Me.btnAddAssessee.Text = "&Add Assessee"
        Me.ToolTip1.SetToolTip(Me.btnAddAssessee, "Add New Assessee")
        Me.btnAddAssessee.UseVisualStyleBackColor = False
        '
        'picNext
        '
        Me.picNext.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources._Next
        Me.picNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picNext.Location = New System.Drawing.Point(12, 812)
        Me.picNext.Margin = New System.Windows.Forms.Padding(4)
        Me.picNext.Name = "picNext"
        Me.picNext.Size = New System.Drawing.Size(36, 37)
        Me.picNext.TabIndex = 63
        Me.picNext.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picNext, "Press Ctrl key to switch to Menu bar")
        '
        'pnlAssesseeMaster
        '
        Me.pnlAssesseeMaster.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlAssesseeMaster.Location = New System.Drawing.Point(536, 88)
        Me.pnlAssesseeMaster.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlAssesseeMaster.Name = "pnlAssesseeMaster"
        Me.pnlAssesseeMaster.Size = New System.Drawing.Size(53, 36)
        Me.pnlAssesseeMaster.TabIndex = 44
        Me.pnlAssesseeMaster.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel3, Me.ToolStripSeparator2, Me.ToolStripLabel4, Me.ToolStripLabel5, Me.ToolStripLabel6})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1924, 25)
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
        Me.ToolStripLabel5.Text = "GalreRen IT 2025"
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
        Me.pnlGreen.Location = New System.Drawing.Point(1482, 826)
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
        Me.pnlViolet.Location = New System.Drawing.Point(1480, 825)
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
        Me.pnl9.Location = New System.Drawing.Point(536, 533)
        Me.pnl9.Margin = New System.Windows.Forms.Padding(4)
        Me.pnl9.Name = "pnl9"
        Me.pnl9.Size = New System.Drawing.Size(53, 44)
        Me.pnl9.TabIndex = 59
        Me.ToolTip1.SetToolTip(Me.pnl9, "Audit Report Forms (Other Than ITR)")
        '
        'PicAuditReport
        '
        Me.PicAuditReport.BackColor = System.Drawing.Color.Transparent
        Me.PicAuditReport.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.Audit
        Me.PicAuditReport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicAuditReport.Location = New System.Drawing.Point(5, 6)
        Me.PicAuditReport.Margin = New System.Windows.Forms.Padding(4)
        Me.PicAuditReport.Name = "PicAuditReport"
        Me.PicAuditReport.Size = New System.Drawing.Size(43, 37)
        Me.PicAuditReport.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    End Sub

End Class
