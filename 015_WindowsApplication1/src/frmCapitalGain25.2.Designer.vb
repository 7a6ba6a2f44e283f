Partial Class frmCapitalGain25
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCapitalGain25))
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType6 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TipAppearance6 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType7 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color490", "DataAreaDefault")
        Dim NamedStyle2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text572", "DataAreaDefault")
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle3 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ComboEx790")
        Dim ComboBoxCellType8 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NamedStyle4 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number889")
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType3 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.grbInvestment.Controls.Add(Me.Label97)
        Me.grbInvestment.Controls.Add(Me.Label98)
        Me.grbInvestment.Controls.Add(Me.lblInvestCost)
        Me.grbInvestment.Controls.Add(Me.Label13)
        Me.grbInvestment.Controls.Add(Me.btnInvestmentCancel)
        Me.grbInvestment.Controls.Add(Me.txtTotalCGExempt)
        Me.grbInvestment.Controls.Add(Me.chkMultipalExemption)
        Me.grbInvestment.Controls.Add(Me.btnInvestment)
        Me.grbInvestment.Controls.Add(Me.sprInvestment)
        Me.grbInvestment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbInvestment.Location = New System.Drawing.Point(1753, 85)
        Me.grbInvestment.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbInvestment, True)
        Me.grbInvestment.Name = "grbInvestment"
        Me.grbInvestment.Padding = New System.Windows.Forms.Padding(4)
        Me.grbInvestment.Size = New System.Drawing.Size(79, 302)
        Me.grbInvestment.TabIndex = 31
        Me.grbInvestment.TabStop = False
        Me.grbInvestment.Text = "Investment Details"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbInvestment, "")
        Me.grbInvestment.Visible = False
        '
        'LinkLabel5
        '
        Me.LinkLabel5.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.LinkLabel5, "")
        Me.LinkLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel5.Location = New System.Drawing.Point(281, 235)
        Me.LinkLabel5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.LinkLabel5, True)
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.Size = New System.Drawing.Size(150, 17)
        Me.LinkLabel5.TabIndex = 300
        Me.LinkLabel5.TabStop = True
        Me.LinkLabel5.Text = "Exemption From CG"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.LinkLabel5, "")
        '
        'chkLTCG20
        '
        Me.chkLTCG20.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkLTCG20, "CheckedChanged")
        Me.chkLTCG20.Location = New System.Drawing.Point(1393, 21)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkLTCG20, True)
        Me.chkLTCG20.Name = "chkLTCG20"
        Me.chkLTCG20.Size = New System.Drawing.Size(64, 24)
        Me.chkLTCG20.TabIndex = 299
        Me.chkLTCG20.Text = "20%"
        Me.chkLTCG20.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkLTCG20, "Checked")
        '
        'chkLTCG10
        '
        Me.chkLTCG10.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkLTCG10, "CheckedChanged")
        Me.chkLTCG10.Location = New System.Drawing.Point(1449, 21)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkLTCG10, True)
        Me.chkLTCG10.Name = "chkLTCG10"
        Me.chkLTCG10.Size = New System.Drawing.Size(64, 24)
        Me.chkLTCG10.TabIndex = 298
        Me.chkLTCG10.Text = "10%"
        Me.chkLTCG10.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkLTCG10, "Checked")
        Me.chkLTCG10.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label21, "")
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(764, 23)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label21, True)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(559, 18)
        Me.Label21.TabIndex = 297
        Me.Label21.Text = "Set exemption against multipal Assets (LTCG Only Shares STT not Paid )"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label21, "")
        '
        'lblexempcalc
        '
        Me.lblexempcalc.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lblexempcalc, "")
        Me.lblexempcalc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblexempcalc.Location = New System.Drawing.Point(105, 235)
        Me.lblexempcalc.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lblexempcalc, True)
        Me.lblexempcalc.Name = "lblexempcalc"
        Me.lblexempcalc.Size = New System.Drawing.Size(160, 17)
        Me.lblexempcalc.TabIndex = 293
        Me.lblexempcalc.TabStop = True
        Me.lblexempcalc.Text = "Exemption Calculator"
        Me.ToolTip1.SetToolTip(Me.lblexempcalc, "Click here to open exemption calculator")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lblexempcalc, "")
        '
        'Label97
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label97, "")
        Me.Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.Location = New System.Drawing.Point(1067, 235)
        Me.Label97.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label97, True)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(431, 63)
        Me.Label97.TabIndex = 66
        Me.Label97.Text = "From AY 2024-25 Fill if Amount deposited in Capital Gains Accounts Scheme before" & _
    " due date [For Sec 54,54B ,54F]"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label97, "")
        '
        'Label98
        '
        Me.Label98.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label98.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label98, "")
        Me.Label98.Location = New System.Drawing.Point(1041, 237)
        Me.Label98.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label98, True)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(18, 13)
        Me.Label98.TabIndex = 65
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label98, "")
        '
        'lblInvestCost
        '
        Me.lblInvestCost.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lblInvestCost, "")
        Me.lblInvestCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvestCost.ForeColor = System.Drawing.Color.Maroon
        Me.lblInvestCost.Location = New System.Drawing.Point(20, 318)
        Me.lblInvestCost.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lblInvestCost, True)
        Me.lblInvestCost.Name = "lblInvestCost"
        Me.lblInvestCost.Size = New System.Drawing.Size(77, 17)
        Me.lblInvestCost.TabIndex = 39
        Me.lblInvestCost.Text = "TotalCost"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lblInvestCost, "")
        '
        'Label13
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label13, "")
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Maroon
        Me.Label13.Location = New System.Drawing.Point(12, 266)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label13, True)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(795, 47)
        Me.Label13.TabIndex = 38
        Me.Label13.Text = "54F  Exemption = [ Capital Gain Shares  /  (( Sale Price - Expenses ) *  Shares %" & _
    ") ]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                              after that multiply by Investm" & _
    "entAmount"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label13, "")
        '
        'btnInvestmentCancel
        '
        Me.btnInvestmentCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnInvestmentCancel, "")
        Me.btnInvestmentCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInvestmentCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInvestmentCancel.Location = New System.Drawing.Point(628, 228)
        Me.btnInvestmentCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnInvestmentCancel, True)
        Me.btnInvestmentCancel.Name = "btnInvestmentCancel"
        Me.btnInvestmentCancel.Size = New System.Drawing.Size(100, 32)
        Me.btnInvestmentCancel.TabIndex = 31
        Me.btnInvestmentCancel.Text = "&Cancel"
        Me.btnInvestmentCancel.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnInvestmentCancel, "")
        '
        'txtTotalCGExempt
        '
        Me.txtTotalCGExempt.BackColor = System.Drawing.Color.White
        Me.txtTotalCGExempt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtTotalCGExempt, "TextChanged")
        Me.txtTotalCGExempt.Location = New System.Drawing.Point(883, 228)
        Me.txtTotalCGExempt.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtTotalCGExempt, True)
        Me.txtTotalCGExempt.Name = "txtTotalCGExempt"
        Me.txtTotalCGExempt.ReadOnly = True
        Me.txtTotalCGExempt.Size = New System.Drawing.Size(143, 26)
        Me.txtTotalCGExempt.TabIndex = 30
        Me.txtTotalCGExempt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtTotalCGExempt, "Text")
        '
        'chkMultipalExemption
        '
        Me.chkMultipalExemption.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkMultipalExemption, "CheckedChanged")
        Me.chkMultipalExemption.Location = New System.Drawing.Point(23, 21)
        Me.chkMultipalExemption.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkMultipalExemption, True)
        Me.chkMultipalExemption.Name = "chkMultipalExemption"
        Me.chkMultipalExemption.Size = New System.Drawing.Size(661, 24)
        Me.chkMultipalExemption.TabIndex = 3
        Me.chkMultipalExemption.Text = "Calculate exemption u/s 54F against multipal Assets (LTCG-Only Shares STT Paid )"
        Me.chkMultipalExemption.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkMultipalExemption, "Checked")
        '
        'btnInvestment
        '
        Me.btnInvestment.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnInvestment, "")
        Me.btnInvestment.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInvestment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInvestment.Location = New System.Drawing.Point(495, 228)
        Me.btnInvestment.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnInvestment, True)
        Me.btnInvestment.Name = "btnInvestment"
        Me.btnInvestment.Size = New System.Drawing.Size(100, 32)
        Me.btnInvestment.TabIndex = 1
        Me.btnInvestment.Text = "&OK"
        Me.btnInvestment.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnInvestment, "")
        '
        'sprInvestment
        '
        Me.sprInvestment.About = "3.0.2004.2005"
        Me.sprInvestment.AccessibleDescription = "sprInvestment, Sheet1, Row 0, Column 0, "
        Me.sprInvestment.BackColor = System.Drawing.Color.Transparent
        Me.sprInvestment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprInvestment.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprInvestment, "")
        Me.sprInvestment.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprInvestment.ContextMenuStrip = Me.cmsAddDel
        Me.sprInvestment.EditModeReplace = True
        Me.sprInvestment.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprInvestment.Location = New System.Drawing.Point(8, 48)
        Me.sprInvestment.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprInvestment, True)
        Me.sprInvestment.Name = "sprInvestment"
        Me.sprInvestment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprInvestment.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprInvestment_Sheet1})
        Me.sprInvestment.Size = New System.Drawing.Size(1639, 176)
        Me.sprInvestment.TabIndex = 0
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprInvestment.TextTipAppearance = TipAppearance5
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprInvestment, "")
        Me.sprInvestment.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprInvestment.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprInvestment_Sheet1
        '
        Me.sprInvestment_Sheet1.Reset()
        Me.sprInvestment_Sheet1.SheetName = "Sheet1"
        Me.sprInvestment_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprInvestment_Sheet1.ColumnCount = 12
        Me.sprInvestment_Sheet1.RowCount = 5
        Me.sprInvestment_Sheet1.Cells.Get(0, 1).Value = ""
        Me.sprInvestment_Sheet1.Cells.Get(0, 8).Note = "From AY 24-25 only for CG Account scheme"
        Me.sprInvestment_Sheet1.Cells.Get(0, 9).Note = "From AY 24-25 only for CG Account scheme"
        Me.sprInvestment_Sheet1.Cells.Get(0, 10).Note = "From AY 24-25 only for CG Account scheme"
        Me.sprInvestment_Sheet1.Cells.Get(0, 11).Value = ""
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Capital Gain Invested in"
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Exemption u/s"
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Date of Investment "
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Invested within a period of"
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Investment Amount"
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Exempt Amount"
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Details"
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 8).Note = "From AY 24-25 only for CG Account scheme"
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Deposit Date"
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 9).Note = "From AY 24-25 only for CG Account scheme"
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Account No"
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 10).Note = "From AY 24-25 only for CG Account scheme"
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "IFS Code"
        Me.sprInvestment_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Deduction under sections 54F where transfer was(Only for 112A)"
        Me.sprInvestment_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprInvestment_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprInvestment_Sheet1.ColumnHeader.Rows.Get(0).Height = 41.0!
        Me.sprInvestment_Sheet1.Columns.Get(0).CellType = TextCellType13
        Me.sprInvestment_Sheet1.Columns.Get(0).Label = "Capital Gain Invested in"
        Me.sprInvestment_Sheet1.Columns.Get(0).Width = 188.0!
        Me.sprInvestment_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.Transparent
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType4.Items = New String() {"54", "54B", "54D", "54EC", "54EE", "54F", "54G", "54GA", "54GB"}
        Me.sprInvestment_Sheet1.Columns.Get(1).CellType = ComboBoxCellType4
        Me.sprInvestment_Sheet1.Columns.Get(1).Label = "Exemption u/s"
        Me.sprInvestment_Sheet1.Columns.Get(1).Width = 74.0!
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "##/##/####"
        Me.sprInvestment_Sheet1.Columns.Get(2).CellType = MaskCellType1
        Me.sprInvestment_Sheet1.Columns.Get(2).Label = "Date of Investment "
        Me.sprInvestment_Sheet1.Columns.Get(2).Width = 81.0!
        ComboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType5.Editable = True
        ComboBoxCellType5.ListWidth = 0
        Me.sprInvestment_Sheet1.Columns.Get(3).CellType = ComboBoxCellType5
        Me.sprInvestment_Sheet1.Columns.Get(3).Label = "Invested within a period of"
        Me.sprInvestment_Sheet1.Columns.Get(3).Width = 145.0!
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        NumberCellType3.ShowSeparator = True
        Me.sprInvestment_Sheet1.Columns.Get(4).CellType = NumberCellType3
        Me.sprInvestment_Sheet1.Columns.Get(4).Label = "Investment Amount"
        Me.sprInvestment_Sheet1.Columns.Get(4).Width = 106.0!
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999999.0R
        NumberCellType4.ShowSeparator = True
        Me.sprInvestment_Sheet1.Columns.Get(5).CellType = NumberCellType4
        Me.sprInvestment_Sheet1.Columns.Get(5).Label = "Exempt Amount"
        Me.sprInvestment_Sheet1.Columns.Get(5).Width = 111.0!
        Me.sprInvestment_Sheet1.Columns.Get(6).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = -99999999999999.0R
        Me.sprInvestment_Sheet1.Columns.Get(6).CellType = NumberCellType5
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.Text = "...."
        Me.sprInvestment_Sheet1.Columns.Get(7).CellType = ButtonCellType1
        Me.sprInvestment_Sheet1.Columns.Get(7).Label = "Details"
        Me.sprInvestment_Sheet1.Columns.Get(7).Visible = False
        Me.sprInvestment_Sheet1.Columns.Get(7).Width = 55.0!
        Me.sprInvestment_Sheet1.Columns.Get(8).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        MaskCellType2.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType2.Mask = "##/##/####"
        Me.sprInvestment_Sheet1.Columns.Get(8).CellType = MaskCellType2
        Me.sprInvestment_Sheet1.Columns.Get(8).ForeColor = System.Drawing.Color.Black
        Me.sprInvestment_Sheet1.Columns.Get(8).Label = "Deposit Date"
        Me.sprInvestment_Sheet1.Columns.Get(8).Width = 105.0!
        Me.sprInvestment_Sheet1.Columns.Get(9).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.sprInvestment_Sheet1.Columns.Get(9).CellType = TextCellType14
        Me.sprInvestment_Sheet1.Columns.Get(9).ForeColor = System.Drawing.Color.Black
        Me.sprInvestment_Sheet1.Columns.Get(9).Label = "Account No"
        Me.sprInvestment_Sheet1.Columns.Get(9).Width = 87.0!
        Me.sprInvestment_Sheet1.Columns.Get(10).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        TextCellType15.MaxLength = 11
        Me.sprInvestment_Sheet1.Columns.Get(10).CellType = TextCellType15
        Me.sprInvestment_Sheet1.Columns.Get(10).ForeColor = System.Drawing.Color.Black
        Me.sprInvestment_Sheet1.Columns.Get(10).Label = "IFS Code"
        Me.sprInvestment_Sheet1.Columns.Get(10).Width = 110.0!
        ComboBoxCellType6.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType6.Editable = True
        ComboBoxCellType6.Items = New String() {"Before 23rd July 2024" & Global.Microsoft.VisualBasic.ChrW(9), "On or after 23rd July 2024", "Adjust 54F on Both Date"}
        ComboBoxCellType6.ListWidth = 0
        Me.sprInvestment_Sheet1.Columns.Get(11).CellType = ComboBoxCellType6
        Me.sprInvestment_Sheet1.Columns.Get(11).Label = "Deduction under sections 54F where transfer was(Only for 112A)"
        Me.sprInvestment_Sheet1.Columns.Get(11).Width = 128.0!
        Me.sprInvestment_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprInvestment_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprInvestment_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprInvestment_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprInvestment_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprInvestment_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprInvestment_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grbInvestmentDetails
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbInvestmentDetails, "")
        Me.grbInvestmentDetails.Controls.Add(Me.txtTotalExemption)
        Me.grbInvestmentDetails.Controls.Add(Me.txtTotalInvestment)
        Me.grbInvestmentDetails.Controls.Add(Me.btnInvestmentOk)
        Me.grbInvestmentDetails.Controls.Add(Me.sprInvestmentDetails)
        Me.grbInvestmentDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbInvestmentDetails.Location = New System.Drawing.Point(1611, 81)
        Me.grbInvestmentDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbInvestmentDetails, True)
        Me.grbInvestmentDetails.Name = "grbInvestmentDetails"
        Me.grbInvestmentDetails.Padding = New System.Windows.Forms.Padding(4)
        Me.grbInvestmentDetails.Size = New System.Drawing.Size(42, 49)
        Me.grbInvestmentDetails.TabIndex = 4
        Me.grbInvestmentDetails.TabStop = False
        Me.grbInvestmentDetails.Text = "Exemption Details"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbInvestmentDetails, "")
        Me.grbInvestmentDetails.Visible = False
        '
        'txtTotalExemption
        '
        Me.txtTotalExemption.BackColor = System.Drawing.Color.White
        Me.txtTotalExemption.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtTotalExemption, "TextChanged")
        Me.txtTotalExemption.Location = New System.Drawing.Point(463, 208)
        Me.txtTotalExemption.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtTotalExemption, True)
        Me.txtTotalExemption.Name = "txtTotalExemption"
        Me.txtTotalExemption.Size = New System.Drawing.Size(127, 26)
        Me.txtTotalExemption.TabIndex = 31
        Me.txtTotalExemption.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtTotalExemption, "Text")
        '
        'txtTotalInvestment
        '
        Me.txtTotalInvestment.BackColor = System.Drawing.Color.White
        Me.txtTotalInvestment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtTotalInvestment, "TextChanged")
        Me.txtTotalInvestment.Location = New System.Drawing.Point(327, 208)
        Me.txtTotalInvestment.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtTotalInvestment, True)
        Me.txtTotalInvestment.Name = "txtTotalInvestment"
        Me.txtTotalInvestment.Size = New System.Drawing.Size(127, 26)
        Me.txtTotalInvestment.TabIndex = 30
        Me.txtTotalInvestment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtTotalInvestment, "Text")
        '
        'btnInvestmentOk
        '
        Me.btnInvestmentOk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnInvestmentOk, "")
        Me.btnInvestmentOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInvestmentOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInvestmentOk.Location = New System.Drawing.Point(219, 206)
        Me.btnInvestmentOk.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnInvestmentOk, True)
        Me.btnInvestmentOk.Name = "btnInvestmentOk"
        Me.btnInvestmentOk.Size = New System.Drawing.Size(100, 31)
        Me.btnInvestmentOk.TabIndex = 3
        Me.btnInvestmentOk.Text = "&Ok"
        Me.btnInvestmentOk.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnInvestmentOk, "")
        '
        'sprInvestmentDetails
        '
        Me.sprInvestmentDetails.About = "3.0.2004.2005"
        Me.sprInvestmentDetails.AccessibleDescription = "sprInvestmentDetails, Sheet1, Row 0, Column 0, "
        Me.sprInvestmentDetails.BackColor = System.Drawing.Color.Transparent
        Me.sprInvestmentDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprInvestmentDetails, "")
        Me.sprInvestmentDetails.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprInvestmentDetails.ContextMenuStrip = Me.cmsAddDel
        Me.sprInvestmentDetails.EditModeReplace = True
        Me.sprInvestmentDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprInvestmentDetails.Location = New System.Drawing.Point(8, 25)
        Me.sprInvestmentDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprInvestmentDetails, True)
        Me.sprInvestmentDetails.Name = "sprInvestmentDetails"
        Me.sprInvestmentDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprInvestmentDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprInvestmentDetails_Sheet1})
        Me.sprInvestmentDetails.Size = New System.Drawing.Size(638, 176)
        Me.sprInvestmentDetails.TabIndex = 2
        TipAppearance6.BackColor = System.Drawing.SystemColors.Info
        TipAppearance6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance6.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprInvestmentDetails.TextTipAppearance = TipAppearance6
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprInvestmentDetails, "")
        Me.sprInvestmentDetails.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprInvestmentDetails.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprInvestmentDetails_Sheet1
        '
        Me.sprInvestmentDetails_Sheet1.Reset()
        Me.sprInvestmentDetails_Sheet1.SheetName = "Sheet1"
        Me.sprInvestmentDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprInvestmentDetails_Sheet1.ColumnCount = 4
        Me.sprInvestmentDetails_Sheet1.RowCount = 3
        Me.sprInvestmentDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Asset No"
        Me.sprInvestmentDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Capital gain"
        Me.sprInvestmentDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Investment (Rs.)"
        Me.sprInvestmentDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Exemption (Rs.)"
        Me.sprInvestmentDetails_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprInvestmentDetails_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprInvestmentDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 29.0!
        ComboBoxCellType7.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType7.ListWidth = 0
        Me.sprInvestmentDetails_Sheet1.Columns.Get(0).CellType = ComboBoxCellType7
        Me.sprInvestmentDetails_Sheet1.Columns.Get(0).Label = "Asset No"
        Me.sprInvestmentDetails_Sheet1.Columns.Get(0).Width = 87.0!
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = -99999999999999.0R
        Me.sprInvestmentDetails_Sheet1.Columns.Get(1).CellType = NumberCellType6
        Me.sprInvestmentDetails_Sheet1.Columns.Get(1).Label = "Capital gain"
        Me.sprInvestmentDetails_Sheet1.Columns.Get(1).Width = 98.0!
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 99999999999999.0R
        NumberCellType7.MinimumValue = -99999999999999.0R
        NumberCellType7.ShowSeparator = True
        Me.sprInvestmentDetails_Sheet1.Columns.Get(2).CellType = NumberCellType7
        Me.sprInvestmentDetails_Sheet1.Columns.Get(2).Label = "Investment (Rs.)"
        Me.sprInvestmentDetails_Sheet1.Columns.Get(2).Width = 115.0!
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.MaximumValue = 99999999999999.0R
        NumberCellType8.MinimumValue = -99999999999999.0R
        NumberCellType8.ShowSeparator = True
        Me.sprInvestmentDetails_Sheet1.Columns.Get(3).CellType = NumberCellType8
        Me.sprInvestmentDetails_Sheet1.Columns.Get(3).Label = "Exemption (Rs.)"
        Me.sprInvestmentDetails_Sheet1.Columns.Get(3).Width = 112.0!
        Me.sprInvestmentDetails_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprInvestmentDetails_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprInvestmentDetails_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprInvestmentDetails_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprInvestmentDetails_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprInvestmentDetails_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprInvestmentDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grbCGBuyer
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbCGBuyer, "")
        Me.grbCGBuyer.Controls.Add(Me.btnBuyer)
        Me.grbCGBuyer.Controls.Add(Me.sprBuyer)
        Me.grbCGBuyer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbCGBuyer.Location = New System.Drawing.Point(1452, 81)
        Me.grbCGBuyer.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbCGBuyer, True)
        Me.grbCGBuyer.Name = "grbCGBuyer"
        Me.grbCGBuyer.Padding = New System.Windows.Forms.Padding(4)
        Me.grbCGBuyer.Size = New System.Drawing.Size(38, 49)
        Me.grbCGBuyer.TabIndex = 301
        Me.grbCGBuyer.TabStop = False
        Me.grbCGBuyer.Text = "Buyer(s) Detail"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbCGBuyer, "")
        Me.grbCGBuyer.Visible = False
        '
        'btnBuyer
        '
        Me.btnBuyer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnBuyer, "")
        Me.btnBuyer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBuyer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuyer.Location = New System.Drawing.Point(486, 281)
        Me.btnBuyer.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnBuyer, True)
        Me.btnBuyer.Name = "btnBuyer"
        Me.btnBuyer.Size = New System.Drawing.Size(120, 32)
        Me.btnBuyer.TabIndex = 141
        Me.btnBuyer.Text = "&OK"
        Me.btnBuyer.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnBuyer, "")
        '
        'sprBuyer
        '
        Me.sprBuyer.About = "3.0.2004.2005"
        Me.sprBuyer.AccessibleDescription = "sprBuyer, Sheet1, Row 0, Column 0, "
        Me.sprBuyer.BackColor = System.Drawing.Color.Transparent
        Me.sprBuyer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprBuyer, "")
        Me.sprBuyer.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprBuyer.EditModeReplace = True
        Me.sprBuyer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBuyer.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprBuyer.Location = New System.Drawing.Point(8, 23)
        Me.sprBuyer.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprBuyer, True)
        Me.sprBuyer.Name = "sprBuyer"
        NamedStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle1.Parent = "DataAreaDefault"
        TextCellType16.MaxLength = 60
        NamedStyle2.CellType = TextCellType16
        NamedStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle2.Parent = "DataAreaDefault"
        ComboBoxCellType8.AutoSearch = FarPoint.Win.AutoSearch.None
        ComboBoxCellType8.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType8.Items = New String() {"80C", "80CCC", "80CCD(1)", "80CCD(2)", "80CCG", "80D", "80DD", "80DDB", "80E", "80G", "80GG", "80GGA", "80GGC", "80QQB", "80RRB", "80TTA", "80U"}
        ComboBoxCellType8.MaxDrop = 6
        ComboBoxCellType8.MaxLength = 150
        NamedStyle3.CellType = ComboBoxCellType8
        NamedStyle3.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle3.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.DecimalSeparator = "."
        NumberCellType9.MaximumValue = 999999999999.0R
        NumberCellType9.MinimumValue = -99999999.0R
        NumberCellType9.Separator = ","
        NumberCellType9.ShowSeparator = True
        NamedStyle4.CellType = NumberCellType9
        NamedStyle4.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle4.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBuyer.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle1, NamedStyle2, NamedStyle3, NamedStyle4})
        Me.sprBuyer.RetainSelectionBlock = False
        Me.sprBuyer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprBuyer.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBuyer_Sheet1})
        Me.sprBuyer.Size = New System.Drawing.Size(1263, 250)
        Me.sprBuyer.TabIndex = 140
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprBuyer.TextTipAppearance = TipAppearance1
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprBuyer, "")
        Me.sprBuyer.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprBuyer.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprBuyer_Sheet1
        '
        Me.sprBuyer_Sheet1.Reset()
        Me.sprBuyer_Sheet1.SheetName = "Sheet1"
        Me.sprBuyer_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprBuyer_Sheet1.ColumnCount = 8
        Me.sprBuyer_Sheet1.RowCount = 2
        Me.sprBuyer_Sheet1.Cells.Get(0, 3).Value = ""
        Me.sprBuyer_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of Buyer(s)"
        Me.sprBuyer_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "PAN of Buyer(s)"
        Me.sprBuyer_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Aadhar of Buyer(s)"
        Me.sprBuyer_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "% share"
        Me.sprBuyer_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Amount"
        Me.sprBuyer_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Address of property"
        Me.sprBuyer_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Pin code"
        Me.sprBuyer_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "State Code"
        Me.sprBuyer_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprBuyer_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBuyer_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprBuyer_Sheet1.ColumnHeader.Rows.Get(0).Height = 38.0!
        Me.sprBuyer_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprBuyer_Sheet1.Columns.Get(0).CellType = TextCellType4
        Me.sprBuyer_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBuyer_Sheet1.Columns.Get(0).Label = "Name of Buyer(s)"
        Me.sprBuyer_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBuyer_Sheet1.Columns.Get(0).Width = 176.0!
        MaskCellType3.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType3.Mask = "UUUUU####U"
        Me.sprBuyer_Sheet1.Columns.Get(1).CellType = MaskCellType3
        Me.sprBuyer_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprBuyer_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBuyer_Sheet1.Columns.Get(1).Label = "PAN of Buyer(s)"
        Me.sprBuyer_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBuyer_Sheet1.Columns.Get(1).Width = 98.0!
        TextCellType5.MaxLength = 12
        Me.sprBuyer_Sheet1.Columns.Get(2).CellType = TextCellType5
        Me.sprBuyer_Sheet1.Columns.Get(2).Label = "Aadhar of Buyer(s)"
        Me.sprBuyer_Sheet1.Columns.Get(2).Width = 115.0!
        NumberCellType2.DecimalPlaces = 2
        NumberCellType2.MaximumValue = 100.0R
        NumberCellType2.MinimumValue = 0.0R
        Me.sprBuyer_Sheet1.Columns.Get(3).CellType = NumberCellType2
        Me.sprBuyer_Sheet1.Columns.Get(3).Label = "% share"
        Me.sprBuyer_Sheet1.Columns.Get(3).Width = 53.0!
        NumberCellType10.DecimalPlaces = 0
        NumberCellType10.MaximumValue = 99999999999999.0R
        NumberCellType10.MinimumValue = 0.0R
        Me.sprBuyer_Sheet1.Columns.Get(4).CellType = NumberCellType10
        Me.sprBuyer_Sheet1.Columns.Get(4).Label = "Amount"
        Me.sprBuyer_Sheet1.Columns.Get(4).Width = 102.0!
        CType(TextCellType6, FarPoint.Win.Spread.CellType.EditBaseCellType).WordWrap = True
        Me.sprBuyer_Sheet1.Columns.Get(5).CellType = TextCellType6
        Me.sprBuyer_Sheet1.Columns.Get(5).Label = "Address of property"
        Me.sprBuyer_Sheet1.Columns.Get(5).Width = 214.0!
        TextCellType7.MaxLength = 6
        CType(TextCellType7, FarPoint.Win.Spread.CellType.EditBaseCellType).WordWrap = True
        Me.sprBuyer_Sheet1.Columns.Get(6).CellType = TextCellType7
        Me.sprBuyer_Sheet1.Columns.Get(6).Label = "Pin code"
        Me.sprBuyer_Sheet1.Columns.Get(6).Width = 84.0!
        Me.sprBuyer_Sheet1.Columns.Get(7).Label = "State Code"
        Me.sprBuyer_Sheet1.Columns.Get(7).Width = 104.0!
        Me.sprBuyer_Sheet1.DefaultStyleName = "Text572"
        Me.sprBuyer_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprBuyer_Sheet1.PrintInfo.ColEnd = 0
        Me.sprBuyer_Sheet1.PrintInfo.ColStart = 0
        Me.sprBuyer_Sheet1.PrintInfo.PageEnd = 1
        Me.sprBuyer_Sheet1.PrintInfo.PageStart = 1
        Me.sprBuyer_Sheet1.PrintInfo.RowEnd = 0
        Me.sprBuyer_Sheet1.PrintInfo.RowStart = 0
        Me.sprBuyer_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprBuyer_Sheet1.RowHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBuyer_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprBuyer_Sheet1.Rows.Default.Height = 17.0!
        Me.sprBuyer_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'picExcel
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.picExcel, "")
        Me.picExcel.Image = Global.WindowsApplication1.My.Resources.Resources.Excel
        Me.picExcel.Location = New System.Drawing.Point(726, 5)
        Me.picExcel.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.picExcel, True)
        Me.picExcel.Name = "picExcel"
        Me.picExcel.Size = New System.Drawing.Size(29, 25)
        Me.picExcel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picExcel.TabIndex = 318
        Me.picExcel.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picExcel, "Click here to Import AIS CSV/Excel. Downloaded from Income Tax Portal.")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.picExcel, "")
        Me.picExcel.Visible = False
        '
        'PicImportJson
        '
        Me.PicImportJson.BackColor = System.Drawing.SystemColors.Highlight
        Me.PicImportJson.BackgroundImage = CType(resources.GetObject("PicImportJson.BackgroundImage"), System.Drawing.Image)
        Me.PicImportJson.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicImportJson.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.PicImportJson, "")
        Me.PicImportJson.Location = New System.Drawing.Point(689, 5)
        Me.PicImportJson.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.PicImportJson, True)
        Me.PicImportJson.Name = "PicImportJson"
        Me.PicImportJson.Size = New System.Drawing.Size(34, 24)
        Me.PicImportJson.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicImportJson.TabIndex = 317
        Me.PicImportJson.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicImportJson, "Click here to Import AIS Json file. Downloaded from Income Tax Portal.")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.PicImportJson, "")
        Me.PicImportJson.Visible = False
        '
        'btn111ANotapp
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btn111ANotapp, "")
        Me.btn111ANotapp.Location = New System.Drawing.Point(1840, 560)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btn111ANotapp, True)
        Me.btn111ANotapp.Name = "btn111ANotapp"
        Me.btn111ANotapp.Size = New System.Drawing.Size(43, 27)
        Me.btn111ANotapp.TabIndex = 314
        Me.btn111ANotapp.Text = "...."
        Me.ToolTip1.SetToolTip(Me.btn111ANotapp, "Click here to provide details of loss if any to be ignored u/s 94(7) or 94(8) in " & _
        "case 111A not applicable")
        Me.btn111ANotapp.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btn111ANotapp, "")
        Me.btn111ANotapp.Visible = False
        '
        'btn111Aapp
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btn111Aapp, "")
        Me.btn111Aapp.Location = New System.Drawing.Point(1840, 507)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btn111Aapp, True)
        Me.btn111Aapp.Name = "btn111Aapp"
        Me.btn111Aapp.Size = New System.Drawing.Size(43, 27)
        Me.btn111Aapp.TabIndex = 313
        Me.btn111Aapp.Text = "...."
        Me.ToolTip1.SetToolTip(Me.btn111Aapp, "Click here to provide details of loss if any to be ignored u/s 94(7) or 94(8) in " & _
        "case 111A applicable")
        Me.btn111Aapp.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btn111Aapp, "")
        Me.btn111Aapp.Visible = False
        '
        'grbDeemedCapital
        '
        Me.grbDeemedCapital.AutoScroll = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbDeemedCapital, "")
        Me.grbDeemedCapital.Controls.Add(Me.Label16)
        Me.grbDeemedCapital.Controls.Add(Me.Label4)
        Me.grbDeemedCapital.Controls.Add(Me.btnDeemedCancel)
        Me.grbDeemedCapital.Controls.Add(Me.btnDeemedOK)
        Me.grbDeemedCapital.Controls.Add(Me.Label6)
        Me.grbDeemedCapital.Controls.Add(Me.sprDeemedCapitalGain)
        Me.grbDeemedCapital.Controls.Add(Me.txtDeemedLTCG)
        Me.grbDeemedCapital.Controls.Add(Me.txtDeemedTotal)
        Me.grbDeemedCapital.Controls.Add(Me.txtDeemedSTCG)
        Me.grbDeemedCapital.Controls.Add(Me.Label5)
        Me.grbDeemedCapital.Location = New System.Drawing.Point(1601, 185)
        Me.grbDeemedCapital.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbDeemedCapital, True)
        Me.grbDeemedCapital.Name = "grbDeemedCapital"
        Me.grbDeemedCapital.Size = New System.Drawing.Size(144, 261)
        Me.grbDeemedCapital.TabIndex = 311
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbDeemedCapital, "")
        Me.grbDeemedCapital.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label16, "")
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(7, 6)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label16, True)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(224, 18)
        Me.Label16.TabIndex = 46
        Me.Label16.Text = "Deemed Capital Gain Details"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label16, "")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label4, "")
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(456, 254)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label4, True)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 18)
        Me.Label4.TabIndex = 39
        Me.Label4.Text = "STCG"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label4, "")
        '
        'btnDeemedCancel
        '
        Me.btnDeemedCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnDeemedCancel, "")
        Me.btnDeemedCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeemedCancel.Location = New System.Drawing.Point(711, 293)
        Me.btnDeemedCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnDeemedCancel, True)
        Me.btnDeemedCancel.Name = "btnDeemedCancel"
        Me.btnDeemedCancel.Size = New System.Drawing.Size(100, 31)
        Me.btnDeemedCancel.TabIndex = 45
        Me.btnDeemedCancel.Text = "&Cancel"
        Me.btnDeemedCancel.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnDeemedCancel, "")
        '
        'btnDeemedOK
        '
        Me.btnDeemedOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnDeemedOK, "")
        Me.btnDeemedOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeemedOK.Location = New System.Drawing.Point(608, 293)
        Me.btnDeemedOK.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnDeemedOK, True)
        Me.btnDeemedOK.Name = "btnDeemedOK"
        Me.btnDeemedOK.Size = New System.Drawing.Size(100, 31)
        Me.btnDeemedOK.TabIndex = 44
        Me.btnDeemedOK.Text = "&OK"
        Me.btnDeemedOK.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnDeemedOK, "")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label6, "")
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(849, 254)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label6, True)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 18)
        Me.Label6.TabIndex = 41
        Me.Label6.Text = "Total"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label6, "")
        '
        'sprDeemedCapitalGain
        '
        Me.sprDeemedCapitalGain.About = "3.0.2004.2005"
        Me.sprDeemedCapitalGain.AccessibleDescription = "sprDeemedCapitalGain, Sheet1, Row 0, Column 0, "
        Me.sprDeemedCapitalGain.BackColor = System.Drawing.Color.Transparent
        Me.sprDeemedCapitalGain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprDeemedCapitalGain, "")
        Me.sprDeemedCapitalGain.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDeemedCapitalGain.ContextMenuStrip = Me.cmsAddDel
        Me.sprDeemedCapitalGain.EditModeReplace = True
        Me.sprDeemedCapitalGain.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprDeemedCapitalGain.Location = New System.Drawing.Point(4, 28)
        Me.sprDeemedCapitalGain.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprDeemedCapitalGain, True)
        Me.sprDeemedCapitalGain.Name = "sprDeemedCapitalGain"
        Me.sprDeemedCapitalGain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDeemedCapitalGain.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeemedCapitalGain_Sheet1})
        Me.sprDeemedCapitalGain.Size = New System.Drawing.Size(1507, 196)
        Me.sprDeemedCapitalGain.TabIndex = 33
    End Sub

End Class
