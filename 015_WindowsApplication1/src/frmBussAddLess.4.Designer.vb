Partial Class frmBussAddLess
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim TipAppearance13 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBussAddLess))
        Me.grpInterestAndSalary.Text = "Income from AOP / BOI"
		Me.FormChangedComponent1.SetValueNameToMonitor(Me.grpInterestAndSalary, "")
		Me.grpInterestAndSalary.Visible = False
		Me.txtProfitPer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtProfitPer, "TextChanged")
		Me.txtProfitPer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtProfitPer.Location = New System.Drawing.Point(605, 94)
		Me.txtProfitPer.Margin = New System.Windows.Forms.Padding(4)
		Me.FormChangedComponent1.SetMonitorForChanges(Me.txtProfitPer, True)
		Me.txtProfitPer.Name = "txtProfitPer"
		Me.txtProfitPer.Size = New System.Drawing.Size(61, 26)
		Me.txtProfitPer.TabIndex = 22
		Me.txtProfitPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtProfitPer, "Text")
		Me.Label43.AutoSize = True
		Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label43, "")
		Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label43.Location = New System.Drawing.Point(351, 98)
		Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.FormChangedComponent1.SetMonitorForChanges(Me.Label43, True)
		Me.Label43.Name = "Label43"
		Me.Label43.Size = New System.Drawing.Size(250, 20)
		Me.Label43.TabIndex = 21
		Me.Label43.Text = "% shares in the profit of the firm"
		Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label43, "")
		Me.Label42.AutoSize = True
		Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label42, "")
		Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label42.Location = New System.Drawing.Point(303, 128)
		Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.FormChangedComponent1.SetMonitorForChanges(Me.Label42, True)
		Me.Label42.Name = "Label42"
		Me.Label42.Size = New System.Drawing.Size(291, 20)
		Me.Label42.TabIndex = 20
		Me.Label42.Text = "Capital Balance on 31st March in firm"
		Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label42, "")
		Me.txtCapitalBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtCapitalBalance, "TextChanged")
		Me.txtCapitalBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCapitalBalance.Location = New System.Drawing.Point(605, 123)
		Me.txtCapitalBalance.Margin = New System.Windows.Forms.Padding(4)
		Me.FormChangedComponent1.SetMonitorForChanges(Me.txtCapitalBalance, True)
		Me.txtCapitalBalance.Name = "txtCapitalBalance"
		Me.txtCapitalBalance.Size = New System.Drawing.Size(135, 26)
		Me.txtCapitalBalance.TabIndex = 19
		Me.txtCapitalBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtCapitalBalance, "Text")
		Me.FormChangedComponent1.SetChangeEventToMonitor(Me.cbo92E, "SelectedValueChanged")
		Me.cbo92E.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo92E.FormattingEnabled = True
		Me.cbo92E.Items.AddRange(New Object() {"Yes", "No"})
		Me.cbo92E.Location = New System.Drawing.Point(161, 92)
		Me.cbo92E.Margin = New System.Windows.Forms.Padding(4)
		Me.FormChangedComponent1.SetMonitorForChanges(Me.cbo92E, True)
		Me.cbo92E.Name = "cbo92E"
		Me.cbo92E.Size = New System.Drawing.Size(101, 28)
		Me.cbo92E.TabIndex = 18
		Me.FormChangedComponent1.SetValueNameToMonitor(Me.cbo92E, "SelectedValue")
		Me.Label41.AutoSize = True
		Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label41, "")
		Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label41.Location = New System.Drawing.Point(20, 96)
		Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.FormChangedComponent1.SetMonitorForChanges(Me.Label41, True)
		Me.Label41.Name = "Label41"
		Me.Label41.Size = New System.Drawing.Size(120, 20)
		Me.Label41.TabIndex = 17
		Me.Label41.Text = "92E Applicable"
		Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label41, "")
		Me.txtFiirmPAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtFiirmPAN, "TextChanged")
		Me.txtFiirmPAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtFiirmPAN.Location = New System.Drawing.Point(605, 64)
		Me.txtFiirmPAN.Margin = New System.Windows.Forms.Padding(4)
		Me.txtFiirmPAN.MaxLength = 10
		Me.FormChangedComponent1.SetMonitorForChanges(Me.txtFiirmPAN, True)
		Me.txtFiirmPAN.Name = "txtFiirmPAN"
		Me.txtFiirmPAN.Size = New System.Drawing.Size(167, 26)
		Me.txtFiirmPAN.TabIndex = 16
		Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtFiirmPAN, "Text")
		Me.txtFirmName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtFirmName, "TextChanged")
		Me.txtFirmName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtFirmName.Location = New System.Drawing.Point(161, 63)
		Me.txtFirmName.Margin = New System.Windows.Forms.Padding(4)
		Me.txtFirmName.MaxLength = 150
		Me.FormChangedComponent1.SetMonitorForChanges(Me.txtFirmName, True)
		Me.txtFirmName.Name = "txtFirmName"
		Me.txtFirmName.Size = New System.Drawing.Size(305, 26)
		Me.txtFirmName.TabIndex = 15
		Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtFirmName, "Text")
		Me.Label40.AutoSize = True
		Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label40, "")
		Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label40.Location = New System.Drawing.Point(497, 65)
		Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.FormChangedComponent1.SetMonitorForChanges(Me.Label40, True)
		Me.Label40.Name = "Label40"
		Me.Label40.Size = New System.Drawing.Size(101, 20)
		Me.Label40.TabIndex = 14
		Me.Label40.Text = "PAN of Firm"
		Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label40, "")
		Me.Label39.AutoSize = True
		Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label39, "")
		Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label39.Location = New System.Drawing.Point(21, 64)
		Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.FormChangedComponent1.SetMonitorForChanges(Me.Label39, True)
		Me.Label39.Name = "Label39"
		Me.Label39.Size = New System.Drawing.Size(111, 20)
		Me.Label39.TabIndex = 13
		Me.Label39.Text = "Name of Firm"
		Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label39, "")
		Me.Label19.AutoSize = True
		Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label19, "")
		Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label19.Location = New System.Drawing.Point(549, 187)
		Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.FormChangedComponent1.SetMonitorForChanges(Me.Label19, True)
		Me.Label19.Name = "Label19"
		Me.Label19.Size = New System.Drawing.Size(46, 20)
		Me.Label19.TabIndex = 12
		Me.Label19.Text = "Total"
		Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label19, "")
		Me.txtTotalAOPIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtTotalAOPIncome, "TextChanged")
		Me.txtTotalAOPIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTotalAOPIncome.Location = New System.Drawing.Point(605, 182)
		Me.txtTotalAOPIncome.Margin = New System.Windows.Forms.Padding(4)
		Me.FormChangedComponent1.SetMonitorForChanges(Me.txtTotalAOPIncome, True)
		Me.txtTotalAOPIncome.Name = "txtTotalAOPIncome"
		Me.txtTotalAOPIncome.ReadOnly = True
		Me.txtTotalAOPIncome.Size = New System.Drawing.Size(135, 26)
		Me.txtTotalAOPIncome.TabIndex = 11
		Me.txtTotalAOPIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtTotalAOPIncome, "Text")
		Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkProfitShare, "CheckedChanged")
		Me.chkProfitShare.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkProfitShare.Location = New System.Drawing.Point(25, 26)
		Me.chkProfitShare.Margin = New System.Windows.Forms.Padding(4)
		Me.FormChangedComponent1.SetMonitorForChanges(Me.chkProfitShare, True)
		Me.chkProfitShare.Name = "chkProfitShare"
		Me.chkProfitShare.Size = New System.Drawing.Size(940, 31)
		Me.chkProfitShare.TabIndex = 8
		Me.chkProfitShare.Text = "S&hare of Members determined and none of the member's Income exceeds maximum amou" &
    "nt not chargeable to tax"
		Me.chkProfitShare.UseVisualStyleBackColor = True
		Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkProfitShare, "Checked")
		Me.txtProfitShare.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtProfitShare, "TextChanged")
		Me.txtProfitShare.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtProfitShare.Location = New System.Drawing.Point(161, 182)
		Me.txtProfitShare.Margin = New System.Windows.Forms.Padding(4)
		Me.FormChangedComponent1.SetMonitorForChanges(Me.txtProfitShare, True)
		Me.txtProfitShare.Name = "txtProfitShare"
		Me.txtProfitShare.Size = New System.Drawing.Size(135, 26)
		Me.txtProfitShare.TabIndex = 7
		Me.txtProfitShare.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.ToolTip1.SetToolTip(Me.txtProfitShare, "(If above option checked then taxable otherwise exempt)")
		Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtProfitShare, "Text")
		Me.Label24.AutoSize = True
		Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label24, "")
		Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label24.Location = New System.Drawing.Point(19, 183)
		Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.FormChangedComponent1.SetMonitorForChanges(Me.Label24, True)
		Me.Label24.Name = "Label24"
		Me.Label24.Size = New System.Drawing.Size(109, 20)
		Me.Label24.TabIndex = 6
		Me.Label24.Text = "&Profit Share *"
		Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label24, "")
		Me.txtCommission.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtCommission, "TextChanged")
		Me.txtCommission.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCommission.Location = New System.Drawing.Point(605, 153)
		Me.txtCommission.Margin = New System.Windows.Forms.Padding(4)
		Me.FormChangedComponent1.SetMonitorForChanges(Me.txtCommission, True)
		Me.txtCommission.Name = "txtCommission"
		Me.txtCommission.Size = New System.Drawing.Size(135, 26)
		Me.txtCommission.TabIndex = 5
		Me.txtCommission.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtCommission, "Text")
		Me.txtInterest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtInterest, "TextChanged")
		Me.txtInterest.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtInterest.Location = New System.Drawing.Point(161, 154)
		Me.txtInterest.Margin = New System.Windows.Forms.Padding(4)
		Me.FormChangedComponent1.SetMonitorForChanges(Me.txtInterest, True)
		Me.txtInterest.Name = "txtInterest"
		Me.txtInterest.Size = New System.Drawing.Size(135, 26)
		Me.txtInterest.TabIndex = 4
		Me.txtInterest.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtInterest, "Text")
		Me.txtSalary.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtSalary, "TextChanged")
		Me.txtSalary.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSalary.Location = New System.Drawing.Point(161, 124)
		Me.txtSalary.Margin = New System.Windows.Forms.Padding(4)
		Me.FormChangedComponent1.SetMonitorForChanges(Me.txtSalary, True)
		Me.txtSalary.Name = "txtSalary"
		Me.txtSalary.Size = New System.Drawing.Size(135, 26)
		Me.txtSalary.TabIndex = 3
		Me.txtSalary.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtSalary, "Text")
		Me.Label25.AutoSize = True
		Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label25, "")
		Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label25.Location = New System.Drawing.Point(492, 158)
		Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.FormChangedComponent1.SetMonitorForChanges(Me.Label25, True)
		Me.Label25.Name = "Label25"
		Me.Label25.Size = New System.Drawing.Size(102, 20)
		Me.Label25.TabIndex = 2
		Me.Label25.Text = "Co&mmission"
		Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label25, "")
		Me.Label26.AutoSize = True
		Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label26, "")
		Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label26.Location = New System.Drawing.Point(19, 159)
		Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.FormChangedComponent1.SetMonitorForChanges(Me.Label26, True)
		Me.Label26.Name = "Label26"
		Me.Label26.Size = New System.Drawing.Size(70, 20)
		Me.Label26.TabIndex = 1
		Me.Label26.Text = "&Interest "
		Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label26, "")
		Me.Label27.AutoSize = True
		Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label27, "")
		Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label27.Location = New System.Drawing.Point(19, 129)
		Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.FormChangedComponent1.SetMonitorForChanges(Me.Label27, True)
		Me.Label27.Name = "Label27"
		Me.Label27.Size = New System.Drawing.Size(119, 20)
		Me.Label27.TabIndex = 0
		Me.Label27.Text = "&Salary / Bonus"
		Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label27, "")
		Me.FormChangedComponent1.SetChangeEventToMonitor(Me.pnlBottom, "")
		Me.pnlBottom.Controls.Add(Me.Label54)
		Me.pnlBottom.Controls.Add(Me.btnvalidate)
		Me.pnlBottom.Controls.Add(Me.btnBookNotMaintained)
		Me.pnlBottom.Controls.Add(Me.btnSave)
		Me.pnlBottom.Controls.Add(Me.btnClose)
		Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.pnlBottom.Location = New System.Drawing.Point(0, 635)
		Me.pnlBottom.Margin = New System.Windows.Forms.Padding(4)
		Me.FormChangedComponent1.SetMonitorForChanges(Me.pnlBottom, True)
		Me.pnlBottom.Name = "pnlBottom"
		Me.pnlBottom.Size = New System.Drawing.Size(1817, 69)
		Me.pnlBottom.TabIndex = 63
		Me.FormChangedComponent1.SetValueNameToMonitor(Me.pnlBottom, "")
		Me.Label54.AutoSize = True
		Me.Label54.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.Label54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label54, "")
		Me.Label54.Font = New System.Drawing.Font("Microsoft YaHei UI", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label54.ForeColor = System.Drawing.Color.Red
		Me.Label54.Location = New System.Drawing.Point(1147, 4)
		Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.FormChangedComponent1.SetMonitorForChanges(Me.Label54, True)
		Me.Label54.Name = "Label54"
		Me.Label54.Size = New System.Drawing.Size(37, 17)
		Me.Label54.TabIndex = 315
		Me.Label54.Text = "NEW!"
		Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label54, "")
		Me.btnvalidate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnvalidate, "")
		Me.btnvalidate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.btnvalidate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
		Me.btnvalidate.Location = New System.Drawing.Point(709, 11)
		Me.btnvalidate.Margin = New System.Windows.Forms.Padding(4)
		Me.FormChangedComponent1.SetMonitorForChanges(Me.btnvalidate, True)
		Me.btnvalidate.Name = "btnvalidate"
		Me.btnvalidate.Size = New System.Drawing.Size(446, 31)
		Me.btnvalidate.TabIndex = 31
		Me.btnvalidate.Text = "&Compare Business Add/Less Data with Form 3CD Data"
		Me.btnvalidate.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.ToolTip1.SetToolTip(Me.btnvalidate, "Compare Business Add/Less Data with Form 3CD Data")
		Me.btnvalidate.UseVisualStyleBackColor = True
		Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnvalidate, "")
		Me.btnBookNotMaintained.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnBookNotMaintained, "")
		Me.btnBookNotMaintained.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.btnBookNotMaintained.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
		Me.btnBookNotMaintained.Location = New System.Drawing.Point(211, 11)
		Me.btnBookNotMaintained.Margin = New System.Windows.Forms.Padding(4)
		Me.FormChangedComponent1.SetMonitorForChanges(Me.btnBookNotMaintained, True)
		Me.btnBookNotMaintained.Name = "btnBookNotMaintained"
		Me.btnBookNotMaintained.Size = New System.Drawing.Size(205, 31)
		Me.btnBookNotMaintained.TabIndex = 30
		Me.btnBookNotMaintained.Text = "&Books Not Maintained"
		Me.btnBookNotMaintained.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.btnBookNotMaintained.UseVisualStyleBackColor = True
		Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnBookNotMaintained, "")
		Me.btnBookNotMaintained.Visible = False
		Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnSave, "")
		Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
		Me.btnSave.Location = New System.Drawing.Point(419, 11)
		Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
		Me.FormChangedComponent1.SetMonitorForChanges(Me.btnSave, True)
		Me.btnSave.Name = "btnSave"
		Me.btnSave.Size = New System.Drawing.Size(121, 31)
		Me.btnSave.TabIndex = 29
		Me.btnSave.Text = "&Save"
		Me.btnSave.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.btnSave.UseVisualStyleBackColor = True
		Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnSave, "")
		Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnClose, "")
		Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
		Me.btnClose.Location = New System.Drawing.Point(545, 11)
		Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
		Me.FormChangedComponent1.SetMonitorForChanges(Me.btnClose, True)
		Me.btnClose.Name = "btnClose"
		Me.btnClose.Size = New System.Drawing.Size(121, 31)
		Me.btnClose.TabIndex = 28
		Me.btnClose.Text = "&Close"
		Me.btnClose.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.btnClose.UseVisualStyleBackColor = True
		Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnClose, "")
		Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grpAddLess, "")
		Me.grpAddLess.Controls.Add(Me.Label58)
		Me.grpAddLess.Controls.Add(Me.btnfillAudit)
		Me.grpAddLess.Controls.Add(Me.btnFillPL)
		Me.grpAddLess.Controls.Add(Me.Label31)
		Me.grpAddLess.Controls.Add(Me.txtTotalAdditionAmt)
		Me.grpAddLess.Controls.Add(Me.Label29)
		Me.grpAddLess.Controls.Add(Me.sprAddLess)
		Me.grpAddLess.Controls.Add(Me.txtTotalDeductionAmt)
		Me.grpAddLess.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grpAddLess.Location = New System.Drawing.Point(17, 290)
		Me.grpAddLess.Margin = New System.Windows.Forms.Padding(4)
		Me.FormChangedComponent1.SetMonitorForChanges(Me.grpAddLess, True)
		Me.grpAddLess.Name = "grpAddLess"
		Me.grpAddLess.Padding = New System.Windows.Forms.Padding(4)
		Me.grpAddLess.Size = New System.Drawing.Size(1259, 337)
		Me.grpAddLess.TabIndex = 13
		Me.grpAddLess.TabStop = False
		Me.grpAddLess.Text = "Adjustments - Add / Less"
		Me.ToolTip1.SetToolTip(Me.grpAddLess, "Click here to Fill Annual Turnover as per GST Return from Schedule GST")
		Me.FormChangedComponent1.SetValueNameToMonitor(Me.grpAddLess, "")
		Me.grpAddLess.Visible = False
		Me.Label58.AutoSize = True
		Me.Label58.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label58, "")
		Me.Label58.Font = New System.Drawing.Font("Microsoft YaHei UI", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label58.ForeColor = System.Drawing.Color.Red
		Me.Label58.Location = New System.Drawing.Point(249, 215)
		Me.Label58.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.FormChangedComponent1.SetMonitorForChanges(Me.Label58, True)
		Me.Label58.Name = "Label58"
		Me.Label58.Size = New System.Drawing.Size(37, 17)
		Me.Label58.TabIndex = 315
		Me.Label58.Text = "NEW!"
		Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label58, "")
		Me.btnfillAudit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnfillAudit, "")
		Me.btnfillAudit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.btnfillAudit.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnfillAudit.ForeColor = System.Drawing.Color.Black
		Me.btnfillAudit.Location = New System.Drawing.Point(139, 215)
		Me.btnfillAudit.Margin = New System.Windows.Forms.Padding(4)
		Me.FormChangedComponent1.SetMonitorForChanges(Me.btnfillAudit, True)
		Me.btnfillAudit.Name = "btnfillAudit"
		Me.btnfillAudit.Size = New System.Drawing.Size(117, 30)
		Me.btnfillAudit.TabIndex = 38
		Me.btnfillAudit.Text = "&Fill From 3CD"
		Me.btnfillAudit.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ToolTip1.SetToolTip(Me.btnfillAudit, "Fill details from Audit form 3CD")
		Me.btnfillAudit.UseVisualStyleBackColor = False
		Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnfillAudit, "")
		Me.btnFillPL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnFillPL, "")
		Me.btnFillPL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.btnFillPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnFillPL.Location = New System.Drawing.Point(14, 215)
		Me.btnFillPL.Margin = New System.Windows.Forms.Padding(4)
		Me.FormChangedComponent1.SetMonitorForChanges(Me.btnFillPL, True)
		Me.btnFillPL.Name = "btnFillPL"
		Me.btnFillPL.Size = New System.Drawing.Size(117, 30)
		Me.btnFillPL.TabIndex = 37
		Me.btnFillPL.Text = "&Fill From P&&L"
		Me.ToolTip1.SetToolTip(Me.btnFillPL, "Fill Depreciation from P&L")
		Me.btnFillPL.UseVisualStyleBackColor = True
		Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnFillPL, "")
		Me.Label31.AutoSize = True
		Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label31, "")
		Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label31.Location = New System.Drawing.Point(744, 220)
		Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.FormChangedComponent1.SetMonitorForChanges(Me.Label31, True)
		Me.Label31.Name = "Label31"
		Me.Label31.Size = New System.Drawing.Size(127, 20)
		Me.Label31.TabIndex = 8
		Me.Label31.Text = "Total Deduction"
		Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label31, "")
		Me.txtTotalAdditionAmt.BackColor = System.Drawing.SystemColors.Window
		Me.txtTotalAdditionAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtTotalAdditionAmt, "TextChanged")
		Me.txtTotalAdditionAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTotalAdditionAmt.Location = New System.Drawing.Point(448, 217)
		Me.txtTotalAdditionAmt.Margin = New System.Windows.Forms.Padding(4)
		Me.FormChangedComponent1.SetMonitorForChanges(Me.txtTotalAdditionAmt, True)
		Me.txtTotalAdditionAmt.Name = "txtTotalAdditionAmt"
		Me.txtTotalAdditionAmt.ReadOnly = True
		Me.txtTotalAdditionAmt.Size = New System.Drawing.Size(118, 26)
		Me.txtTotalAdditionAmt.TabIndex = 7
		Me.txtTotalAdditionAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtTotalAdditionAmt, "Text")
		Me.Label29.AutoSize = True
		Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label29, "")
		Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label29.Location = New System.Drawing.Point(321, 220)
		Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.FormChangedComponent1.SetMonitorForChanges(Me.Label29, True)
		Me.Label29.Name = "Label29"
		Me.Label29.Size = New System.Drawing.Size(111, 20)
		Me.Label29.TabIndex = 6
		Me.Label29.Text = "Total Addition"
		Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label29, "")
		Me.sprAddLess.About = "3.0.2004.2005"
		Me.sprAddLess.AccessibleDescription = "sprAddLess, Sheet1, Row 0, Column 0, "
		Me.sprAddLess.BackColor = System.Drawing.Color.Transparent
		Me.sprAddLess.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprAddLess, "")
		Me.sprAddLess.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
		Me.sprAddLess.ContextMenuStrip = Me.ContextMenuStrip1
		Me.sprAddLess.EditModeReplace = True
		Me.sprAddLess.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.sprAddLess.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
		Me.sprAddLess.Location = New System.Drawing.Point(19, 28)
		Me.sprAddLess.Margin = New System.Windows.Forms.Padding(4)
		Me.FormChangedComponent1.SetMonitorForChanges(Me.sprAddLess, True)
		Me.sprAddLess.Name = "sprAddLess"
		Me.sprAddLess.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.sprAddLess.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAddLess_Sheet1})
		Me.sprAddLess.Size = New System.Drawing.Size(1102, 171)
		Me.sprAddLess.TabIndex = 0
		TipAppearance13.BackColor = System.Drawing.SystemColors.Info
		TipAppearance13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		TipAppearance13.ForeColor = System.Drawing.SystemColors.InfoText
		Me.sprAddLess.TextTipAppearance = TipAppearance13
		Me.sprAddLess.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
		Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprAddLess, "")
		Me.sprAddLess.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
		Me.sprAddLess_Sheet1.Reset()
		Me.sprAddLess_Sheet1.SheetName = "Sheet1"
		Me.sprAddLess_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
		Me.sprAddLess_Sheet1.ColumnCount = 6
		Me.sprAddLess_Sheet1.ColumnHeader.RowCount = 2
		Me.sprAddLess_Sheet1.RowCount = 5
		Me.sprAddLess_Sheet1.Cells.Get(0, 0).Value = ""
		Me.sprAddLess_Sheet1.Cells.Get(0, 3).Value = ""
		Me.sprAddLess_Sheet1.ColumnHeader.Cells.Get(0, 0).ColumnSpan = 3
		Me.sprAddLess_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Items of Addition"
		Me.sprAddLess_Sheet1.ColumnHeader.Cells.Get(0, 3).ColumnSpan = 3
		Me.sprAddLess_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Items of Deduction"
		Me.sprAddLess_Sheet1.ColumnHeader.Cells.Get(1, 0).Value = "Description"
		Me.sprAddLess_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "Amount"
		Me.sprAddLess_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "Details"
		Me.sprAddLess_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "Description"
		Me.sprAddLess_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "Amount"
		Me.sprAddLess_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "Details"
		Me.sprAddLess_Sheet1.ColumnHeader.Columns.Default.Resizable = True
		Me.sprAddLess_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
		Me.sprAddLess_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
		Me.sprAddLess_Sheet1.Columns.Default.Resizable = True
		Me.sprAddLess_Sheet1.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
		ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
		ComboBoxCellType4.Editable = True
		ComboBoxCellType4.ListWidth = 0
		ComboBoxCellType4.MaxDrop = 15
		Me.sprAddLess_Sheet1.Columns.Get(0).CellType = ComboBoxCellType4
		Me.sprAddLess_Sheet1.Columns.Get(0).Label = "Description"
		Me.sprAddLess_Sheet1.Columns.Get(0).Width = 245.0!
		NumberCellType4.DecimalPlaces = 0
		NumberCellType4.FixedPoint = False
		NumberCellType4.MaximumValue = 99999999999999.0R
		NumberCellType4.MinimumValue = -99999999999999.0R
		NumberCellType4.ShowSeparator = True
		Me.sprAddLess_Sheet1.Columns.Get(1).CellType = NumberCellType4
		Me.sprAddLess_Sheet1.Columns.Get(1).Label = "Amount"
		Me.sprAddLess_Sheet1.Columns.Get(1).Width = 86.0!
		Me.sprAddLess_Sheet1.Columns.Get(2).CellType = TextCellType4
		Me.sprAddLess_Sheet1.Columns.Get(2).Label = "Details"
		Me.sprAddLess_Sheet1.Columns.Get(2).Locked = True
		Me.sprAddLess_Sheet1.Columns.Get(2).Width = 57.0!
		ComboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Right
		ComboBoxCellType5.Editable = True
		ComboBoxCellType5.ListWidth = 0
		ComboBoxCellType5.MaxDrop = 15
		Me.sprAddLess_Sheet1.Columns.Get(3).CellType = ComboBoxCellType5
		Me.sprAddLess_Sheet1.Columns.Get(3).Label = "Description"
		Me.sprAddLess_Sheet1.Columns.Get(3).Width = 245.0!
		NumberCellType5.DecimalPlaces = 0
		NumberCellType5.FixedPoint = False
		NumberCellType5.MaximumValue = 99999999999999.0R
		NumberCellType5.MinimumValue = -99999999999999.0R
		NumberCellType5.ShowSeparator = True
		Me.sprAddLess_Sheet1.Columns.Get(4).CellType = NumberCellType5
		Me.sprAddLess_Sheet1.Columns.Get(4).Label = "Amount"
		Me.sprAddLess_Sheet1.Columns.Get(4).Width = 86.0!
		Me.sprAddLess_Sheet1.Columns.Get(5).CellType = TextCellType5
		Me.sprAddLess_Sheet1.Columns.Get(5).Label = "Details"
		Me.sprAddLess_Sheet1.Columns.Get(5).Locked = True
		Me.sprAddLess_Sheet1.Columns.Get(5).Width = 57.0!
		Me.sprAddLess_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
		Me.sprAddLess_Sheet1.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
		Me.sprAddLess_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
		Me.sprAddLess_Sheet1.RowHeader.Columns.Default.Resizable = True
		Me.sprAddLess_Sheet1.RowHeader.Columns.Get(0).Width = 31.0!
		Me.sprAddLess_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
		Me.sprAddLess_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
		Me.sprAddLess_Sheet1.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
		Me.sprAddLess_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
		Me.sprAddLess_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
		Me.sprAddLess_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
		Me.sprAddLess_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
		Me.txtTotalDeductionAmt.BackColor = System.Drawing.SystemColors.Window
		Me.txtTotalDeductionAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtTotalDeductionAmt, "TextChanged")
		Me.txtTotalDeductionAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTotalDeductionAmt.Location = New System.Drawing.Point(887, 217)
		Me.txtTotalDeductionAmt.Margin = New System.Windows.Forms.Padding(4)
		Me.FormChangedComponent1.SetMonitorForChanges(Me.txtTotalDeductionAmt, True)
		Me.txtTotalDeductionAmt.Name = "txtTotalDeductionAmt"
		Me.txtTotalDeductionAmt.ReadOnly = True
		Me.txtTotalDeductionAmt.Size = New System.Drawing.Size(118, 26)
		Me.txtTotalDeductionAmt.TabIndex = 9
		Me.txtTotalDeductionAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtTotalDeductionAmt, "Text")
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(1819, 706)
		Me.Controls.Add(Me.Panel1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Margin = New System.Windows.Forms.Padding(4)
		Me.MinimizeBox = False
		Me.Name = "frmBussAddLess"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "  `"
		Me.Panel1.ResumeLayout(False)
		CType(Me.picnew, System.ComponentModel.ISupportInitialize).EndInit()
		Me.grpBooksNotMaintained.ResumeLayout(False)
		Me.grpBooksNotMaintained.PerformLayout()
		CType(Me.picPreviousData, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.sprBooksNotMaintained, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ContextMenuStrip1.ResumeLayout(False)
		CType(Me.sprBooksNotMaintained_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.grp44AD.ResumeLayout(False)
		Me.grp44AD.PerformLayout()
		CType(Me.picGST, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.picTDS44AD, System.ComponentModel.ISupportInitialize).EndInit()
		Me.grp44ADA.ResumeLayout(False)
		Me.grp44ADA.PerformLayout()
		CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.picTDS44ADA, System.ComponentModel.ISupportInitialize).EndInit()
		Me.grpICDS.ResumeLayout(False)
		Me.grpICDS.PerformLayout()
		CType(Me.sprSchICDS, System.ComponentModel.ISupportInitialize).EndInit()
		Me.mnuDelete.ResumeLayout(False)
		CType(Me.sprSchICDS_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.grbGoodsCarriage.ResumeLayout(False)
		Me.grbGoodsCarriage.PerformLayout()
		CType(Me.sprGoodsCarriage, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.sprGoodsCarriage_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.grpIncomeFromFirm.ResumeLayout(False)
		Me.grpIncomeFromFirm.PerformLayout()
		CType(Me.sprBussIncomeFromFirm, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.sprBussIncomeFromFirm_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.grpLIC.ResumeLayout(False)
		CType(Me.sprLICAgent, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.sprLICAgent_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.grpGovtAgent.ResumeLayout(False)
		Me.grpGovtAgent.PerformLayout()
		Me.grbCivilConstruction.ResumeLayout(False)
		Me.grbCivilConstruction.PerformLayout()
		Me.grpInterestAndSalary.ResumeLayout(False)
		Me.grpInterestAndSalary.PerformLayout()
		Me.pnlBottom.ResumeLayout(False)
		Me.pnlBottom.PerformLayout()
		Me.grpAddLess.ResumeLayout(False)
		Me.grpAddLess.PerformLayout()
		CType(Me.sprAddLess, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.sprAddLess_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub

End Class
