Partial Class frmBussAddLess
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim CellType12 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim CellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType14 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim CellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType18 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim CellType19 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim CellType20 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim CellType21 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim CellType22 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim CellType23 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType24 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType25 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType26 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType27 As FarPoint.Win.Spread.CellType.PercentCellType = New FarPoint.Win.Spread.CellType.PercentCellType()
        Dim CellType28 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType29 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType30 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance6 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType31 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType32 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType33 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType34 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType35 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType36 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType37 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        '
        'sprGoodsCarriage_Sheet1
        '
        CellType12.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType12.Items = New String() {"Heavy Goods Vehicle", "Other Goods Vehicle"}
        Me.sprGoodsCarriage_Sheet1.Columns.Get(0).CellType = CellType12
        Me.sprGoodsCarriage_Sheet1.Columns.Get(0).Label = "Type of Vehical"
        Me.sprGoodsCarriage_Sheet1.Columns.Get(0).Width = 156.0!
        CellType13.DecimalPlaces = 0
        CellType13.FixedPoint = False
        CellType13.MaximumValue = 9999999.0R
        CellType13.MinimumValue = -99999999999.0R
        Me.sprGoodsCarriage_Sheet1.Columns.Get(1).CellType = CellType13
        Me.sprGoodsCarriage_Sheet1.Columns.Get(1).Label = "No. of Vehicle"
        Me.sprGoodsCarriage_Sheet1.Columns.Get(1).Width = 59.0!
        CellType14.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType14.Items = New String() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"}
        CellType14.MaxDrop = 13
        Me.sprGoodsCarriage_Sheet1.Columns.Get(2).CellType = CellType14
        Me.sprGoodsCarriage_Sheet1.Columns.Get(2).Label = "Owned for Months"
        Me.sprGoodsCarriage_Sheet1.Columns.Get(2).Width = 73.0!
        CellType15.DecimalPlaces = 0
        CellType15.MaximumValue = 10000000.0R
        CellType15.MinimumValue = -10000000.0R
        Me.sprGoodsCarriage_Sheet1.Columns.Get(3).CellType = CellType15
        Me.sprGoodsCarriage_Sheet1.Columns.Get(3).Label = "Tonnage capacity of goods carriage  (in MT)"
        Me.sprGoodsCarriage_Sheet1.Columns.Get(3).Visible = False
        Me.sprGoodsCarriage_Sheet1.Columns.Get(3).Width = 124.0!
        CellType16.DecimalPlaces = 0
        CellType16.MaximumValue = 99999999999999.0R
        CellType16.MinimumValue = -99999999999999.0R
        Me.sprGoodsCarriage_Sheet1.Columns.Get(4).CellType = CellType16
        Me.sprGoodsCarriage_Sheet1.Columns.Get(4).Label = "Deemed Profit u/s 44AE"
        Me.sprGoodsCarriage_Sheet1.Columns.Get(4).Locked = True
        Me.sprGoodsCarriage_Sheet1.Columns.Get(4).Width = 95.0!
        CellType17.DecimalPlaces = 0
        CellType17.MaximumValue = 99999999999999.0R
        CellType17.MinimumValue = -99999999999999.0R
        Me.sprGoodsCarriage_Sheet1.Columns.Get(5).CellType = CellType17
        Me.sprGoodsCarriage_Sheet1.Columns.Get(5).Label = "Amount To be Shown"
        Me.sprGoodsCarriage_Sheet1.Columns.Get(5).Width = 81.0!
        TextCellType14.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        TextCellType14.MaxLength = 10
        TextCellType14.WordWrap = True
        Me.sprGoodsCarriage_Sheet1.Columns.Get(6).CellType = TextCellType14
        Me.sprGoodsCarriage_Sheet1.Columns.Get(6).Label = "Registration No. of goods carriage"
        Me.sprGoodsCarriage_Sheet1.Columns.Get(6).Width = 115.0!
        CellType18.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType18.Items = New String() {"Owned", "Leased", "Hired"}
        Me.sprGoodsCarriage_Sheet1.Columns.Get(7).CellType = CellType18
        Me.sprGoodsCarriage_Sheet1.Columns.Get(7).Label = "Vehicle on"
        Me.sprGoodsCarriage_Sheet1.Columns.Get(7).Width = 69.0!
        Me.sprGoodsCarriage_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprGoodsCarriage_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprGoodsCarriage_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprGoodsCarriage_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprGoodsCarriage_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprGoodsCarriage_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprGoodsCarriage_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.sprGoodsCarriage_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grpIncomeFromFirm
        '
        FormChangedComponent1.SetChangeEventToMonitor(Me.grpIncomeFromFirm, "")
        Me.grpIncomeFromFirm.Controls.Add(Me.btnFillFromPartner)
        Me.grpIncomeFromFirm.Controls.Add(Me.txtTotalFirmIncome)
        Me.grpIncomeFromFirm.Controls.Add(Me.Label18)
        Me.grpIncomeFromFirm.Controls.Add(Me.sprBussIncomeFromFirm)
        Me.grpIncomeFromFirm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpIncomeFromFirm.Location = New System.Drawing.Point(675, 53)
        Me.grpIncomeFromFirm.Margin = New System.Windows.Forms.Padding(4)
        FormChangedComponent1.SetMonitorForChanges(Me.grpIncomeFromFirm, True)
        Me.grpIncomeFromFirm.Name = "grpIncomeFromFirm"
        Me.grpIncomeFromFirm.Padding = New System.Windows.Forms.Padding(4)
        Me.grpIncomeFromFirm.Size = New System.Drawing.Size(103, 223)
        Me.grpIncomeFromFirm.TabIndex = 68
        Me.grpIncomeFromFirm.TabStop = False
        Me.grpIncomeFromFirm.Text = "Income From Firm"
        FormChangedComponent1.SetValueNameToMonitor(Me.grpIncomeFromFirm, "")
        Me.grpIncomeFromFirm.Visible = False
        '
        'btnFillFromPartner
        '
        Me.btnFillFromPartner.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        FormChangedComponent1.SetChangeEventToMonitor(Me.btnFillFromPartner, "")
        Me.btnFillFromPartner.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFillFromPartner.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFillFromPartner.Location = New System.Drawing.Point(345, 10)
        Me.btnFillFromPartner.Margin = New System.Windows.Forms.Padding(4)
        FormChangedComponent1.SetMonitorForChanges(Me.btnFillFromPartner, True)
        Me.btnFillFromPartner.Name = "btnFillFromPartner"
        Me.btnFillFromPartner.Size = New System.Drawing.Size(236, 28)
        Me.btnFillFromPartner.TabIndex = 30
        Me.btnFillFromPartner.Text = "&Fill From Partner Details"
        Me.btnFillFromPartner.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnFillFromPartner.UseVisualStyleBackColor = True
        FormChangedComponent1.SetValueNameToMonitor(Me.btnFillFromPartner, "")
        '
        'txtTotalFirmIncome
        '
        Me.txtTotalFirmIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        FormChangedComponent1.SetChangeEventToMonitor(Me.txtTotalFirmIncome, "TextChanged")
        Me.txtTotalFirmIncome.Location = New System.Drawing.Point(983, 281)
        Me.txtTotalFirmIncome.Margin = New System.Windows.Forms.Padding(4)
        FormChangedComponent1.SetMonitorForChanges(Me.txtTotalFirmIncome, True)
        Me.txtTotalFirmIncome.Name = "txtTotalFirmIncome"
        Me.txtTotalFirmIncome.Size = New System.Drawing.Size(133, 26)
        Me.txtTotalFirmIncome.TabIndex = 12
        FormChangedComponent1.SetValueNameToMonitor(Me.txtTotalFirmIncome, "Text")
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        FormChangedComponent1.SetChangeEventToMonitor(Me.Label18, "")
        Me.Label18.Location = New System.Drawing.Point(923, 284)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        FormChangedComponent1.SetMonitorForChanges(Me.Label18, True)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(51, 20)
        Me.Label18.TabIndex = 11
        Me.Label18.Text = "Total"
        FormChangedComponent1.SetValueNameToMonitor(Me.Label18, "")
        '
        'sprBussIncomeFromFirm
        '
        Me.sprBussIncomeFromFirm.About = "3.0.2004.2005"
        Me.sprBussIncomeFromFirm.AccessibleDescription = "sprBussIncomeFromFirm, Sheet1, Row 0, Column 0, "
        Me.sprBussIncomeFromFirm.BackColor = System.Drawing.Color.Transparent
        Me.sprBussIncomeFromFirm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        FormChangedComponent1.SetChangeEventToMonitor(Me.sprBussIncomeFromFirm, "")
        Me.sprBussIncomeFromFirm.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprBussIncomeFromFirm.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprBussIncomeFromFirm.EditModeReplace = True
        Me.sprBussIncomeFromFirm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBussIncomeFromFirm.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprBussIncomeFromFirm.Location = New System.Drawing.Point(7, 37)
        Me.sprBussIncomeFromFirm.Margin = New System.Windows.Forms.Padding(4)
        FormChangedComponent1.SetMonitorForChanges(Me.sprBussIncomeFromFirm, True)
        Me.sprBussIncomeFromFirm.Name = "sprBussIncomeFromFirm"
        Me.sprBussIncomeFromFirm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprBussIncomeFromFirm.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBussIncomeFromFirm_Sheet1})
        Me.sprBussIncomeFromFirm.Size = New System.Drawing.Size(1107, 148)
        Me.sprBussIncomeFromFirm.TabIndex = 10
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprBussIncomeFromFirm.TextTipAppearance = TipAppearance5
        FormChangedComponent1.SetValueNameToMonitor(Me.sprBussIncomeFromFirm, "")
        Me.sprBussIncomeFromFirm.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprBussIncomeFromFirm.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprBussIncomeFromFirm_Sheet1
        '
        Me.sprBussIncomeFromFirm_Sheet1.Reset()
        Me.sprBussIncomeFromFirm_Sheet1.SheetName = "Sheet1"
        Me.sprBussIncomeFromFirm_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprBussIncomeFromFirm_Sheet1.ColumnCount = 13
        Me.sprBussIncomeFromFirm_Sheet1.RowCount = 5
        Me.sprBussIncomeFromFirm_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of the Firm"
        Me.sprBussIncomeFromFirm_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Firm PAN"
        Me.sprBussIncomeFromFirm_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Firm Audited"
        Me.sprBussIncomeFromFirm_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Sec92EFlag"
        Me.sprBussIncomeFromFirm_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Salary (allowable)"
        Me.sprBussIncomeFromFirm_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Interest (Allowable)"
        Me.sprBussIncomeFromFirm_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Total"
        Me.sprBussIncomeFromFirm_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Profit Share"
        Me.sprBussIncomeFromFirm_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Profit %"
        Me.sprBussIncomeFromFirm_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Capital Balance as on 31st March"
        Me.sprBussIncomeFromFirm_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Salary (Actual)"
        Me.sprBussIncomeFromFirm_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Interest (Actual)"
        Me.sprBussIncomeFromFirm_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "Type of the Entity"
        Me.sprBussIncomeFromFirm_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprBussIncomeFromFirm_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprBussIncomeFromFirm_Sheet1.ColumnHeader.Rows.Get(0).Height = 49.0!
        CellType19.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType19.Items = New String() {"Depreciation debited to P & L A/c", "Expenses debited to P&L A/c considered under other heads of income", "Expenses debited to P & L A/c related to exempt income", "Amount debited to P & L A/c to the extent disallowable u/s 36", "Amount debited to P & L A/c to the extent disallowable u/s 37", "Amount debited to P & L A/c to the extent disallowable u/s 40", "Amount debited to P & L A/c to the extent disallowable u/s 40A", "Amount debited to P & L A/c disallowable u/s 43B", "Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006", "Deemed income u/s 41", "Deemed income u/s 33AB/33ABA/33AC/35ABB/72A/80HHD/80-IA", "Any other item or items of addition u/s 28 to 44DA", "Deduction u/s 10A", "Profit Or Loss included in Net Profit, which is referred to in section 44AD", "Profit Or Loss included in Net Profit, which is referred to in section 44AE", "Profit Or Loss included in Net Profit, which is referred to in section 44AF", "Profit Or Loss included in Net Profit, which is referred to in section 44B", "Profit Or Loss included in Net Profit, which is referred to in section 44BB", "Profit Or Loss included in Net Profit, which is referred to in section 44BBB", "Profit Or Loss included in Net Profit, which is referred to in section 44D", "Profit Or Loss included in Net Profit, which is referred to in section 44DA", "Vat Payable is Not Paid till the Date Of Audit", "(- ) Less :  Other Income Credited in Profit and Loss A/c", "(-)  Less - Other Income Credited in Profit and Loss A/c", "Other(Specify)"}
        CellType19.ListWidth = 0
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(0).CellType = CellType19
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(0).Label = "Name of the Firm"
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(0).Width = 203.0!
        CellType20.Mask = "UUUUU####U"
        CellType20.MaskChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(1).CellType = CellType20
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(1).Label = "Firm PAN"
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(1).Width = 96.0!
        CellType21.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType21.Items = New String() {"Yes", "No"}
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(2).CellType = CellType21
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(2).Label = "Firm Audited"
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(2).Locked = False
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(2).Width = 63.0!
        CellType22.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType22.Items = New String() {"Yes", "No"}
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(3).CellType = CellType22
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(3).Label = "Sec92EFlag"
        CellType23.DecimalPlaces = 0
        CellType23.FixedPoint = False
        CellType23.MaximumValue = 99999999999999.0R
        CellType23.MinimumValue = -99999999999999.0R
        CellType23.Separator = ","
        CellType23.ShowSeparator = True
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(4).CellType = CellType23
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(4).Label = "Salary (allowable)"
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(4).Width = 115.0!
        CellType24.DecimalPlaces = 0
        CellType24.FixedPoint = False
        CellType24.MaximumValue = 99999999999999.0R
        CellType24.MinimumValue = -99999999999999.0R
        CellType24.ShowSeparator = True
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(5).CellType = CellType24
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(5).Label = "Interest (Allowable)"
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(5).Width = 115.0!
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(6).BackColor = System.Drawing.Color.Transparent
        CellType25.DecimalPlaces = 0
        CellType25.FixedPoint = False
        CellType25.MaximumValue = 99999999999999.0R
        CellType25.MinimumValue = -99999999999999.0R
        CellType25.ShowSeparator = True
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(6).CellType = CellType25
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(6).Label = "Total"
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(6).Locked = True
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(6).Width = 115.0!
        CellType26.DecimalPlaces = 0
        CellType26.FixedPoint = False
        CellType26.MaximumValue = 99999999999999.0R
        CellType26.MinimumValue = -99999999999999.0R
        CellType26.ShowSeparator = True
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(7).CellType = CellType26
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(7).Label = "Profit Share"
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(7).Width = 115.0!
        CellType27.DecimalPlaces = 2
        CellType27.MaximumValue = 1.0R
        CellType27.MinimumValue = 0.0R
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(8).CellType = CellType27
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(8).Label = "Profit %"
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(8).Width = 47.0!
        CellType28.DecimalPlaces = 0
        CellType28.FixedPoint = False
        CellType28.MaximumValue = 99999999999999.0R
        CellType28.MinimumValue = -99999999999999.0R
        CellType28.ShowSeparator = True
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(9).CellType = CellType28
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(9).Label = "Capital Balance as on 31st March"
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(9).Width = 115.0!
        CellType29.DecimalPlaces = 0
        CellType29.FixedPoint = False
        CellType29.MaximumValue = 99999999999999.0R
        CellType29.MinimumValue = -99999999999999.0R
        CellType29.ShowSeparator = True
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(10).CellType = CellType29
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(10).Label = "Salary (Actual)"
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(10).Width = 115.0!
        CellType30.DecimalPlaces = 0
        CellType30.FixedPoint = False
        CellType30.MaximumValue = 99999999999999.0R
        CellType30.MinimumValue = -99999999999999.0R
        CellType30.ShowSeparator = True
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(11).CellType = CellType30
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(11).Label = "Interest (Actual)"
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(11).Width = 115.0!
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(12).CellType = TextCellType15
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(12).Label = "Type of the Entity"
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(12).Visible = False
        Me.sprBussIncomeFromFirm_Sheet1.Columns.Get(12).Width = 112.0!
        Me.sprBussIncomeFromFirm_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprBussIncomeFromFirm_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprBussIncomeFromFirm_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprBussIncomeFromFirm_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprBussIncomeFromFirm_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprBussIncomeFromFirm_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprBussIncomeFromFirm_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.sprBussIncomeFromFirm_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grpLIC
        '
        FormChangedComponent1.SetChangeEventToMonitor(Me.grpLIC, "")
        Me.grpLIC.Controls.Add(Me.sprLICAgent)
        Me.grpLIC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpLIC.Location = New System.Drawing.Point(913, 55)
        Me.grpLIC.Margin = New System.Windows.Forms.Padding(4)
        FormChangedComponent1.SetMonitorForChanges(Me.grpLIC, True)
        Me.grpLIC.Name = "grpLIC"
        Me.grpLIC.Padding = New System.Windows.Forms.Padding(4)
        Me.grpLIC.Size = New System.Drawing.Size(80, 214)
        Me.grpLIC.TabIndex = 66
        Me.grpLIC.TabStop = False
        Me.grpLIC.Text = "LIC Agent Commission Details"
        FormChangedComponent1.SetValueNameToMonitor(Me.grpLIC, "")
        Me.grpLIC.Visible = False
        '
        'sprLICAgent
        '
        Me.sprLICAgent.About = "3.0.2004.2005"
        Me.sprLICAgent.AccessibleDescription = "sprLICAgent, Sheet1, Row 0, Column 0, "
        Me.sprLICAgent.BackColor = System.Drawing.Color.Transparent
        Me.sprLICAgent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        FormChangedComponent1.SetChangeEventToMonitor(Me.sprLICAgent, "")
        Me.sprLICAgent.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprLICAgent.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprLICAgent.EditModeReplace = True
        Me.sprLICAgent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprLICAgent.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprLICAgent.Location = New System.Drawing.Point(7, 23)
        Me.sprLICAgent.Margin = New System.Windows.Forms.Padding(4)
        FormChangedComponent1.SetMonitorForChanges(Me.sprLICAgent, True)
        Me.sprLICAgent.Name = "sprLICAgent"
        Me.sprLICAgent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprLICAgent.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprLICAgent_Sheet1})
        Me.sprLICAgent.Size = New System.Drawing.Size(1094, 121)
        Me.sprLICAgent.TabIndex = 0
        TipAppearance6.BackColor = System.Drawing.SystemColors.Info
        TipAppearance6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance6.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprLICAgent.TextTipAppearance = TipAppearance6
        Me.sprLICAgent.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
        FormChangedComponent1.SetValueNameToMonitor(Me.sprLICAgent, "")
        Me.sprLICAgent.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprLICAgent.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprLICAgent_Sheet1
        '
        Me.sprLICAgent_Sheet1.Reset()
        Me.sprLICAgent_Sheet1.SheetName = "Sheet1"
        Me.sprLICAgent_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprLICAgent_Sheet1.ColumnCount = 7
        Me.sprLICAgent_Sheet1.RowCount = 2
        Me.sprLICAgent_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Commision From"
        Me.sprLICAgent_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Total Commission Including Bonus"
        Me.sprLICAgent_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "1st YearCommission Received"
        Me.sprLICAgent_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Renewal Commission Received"
        Me.sprLICAgent_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Bonus Commission & Other Allowances"
        Me.sprLICAgent_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Deduction"
        Me.sprLICAgent_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Income"
        Me.sprLICAgent_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprLICAgent_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprLICAgent_Sheet1.ColumnHeader.Rows.Get(0).Height = 53.0!
        TextCellType16.WordWrap = True
        Me.sprLICAgent_Sheet1.Columns.Get(0).CellType = TextCellType16
        Me.sprLICAgent_Sheet1.Columns.Get(0).Label = "Commision From"
        Me.sprLICAgent_Sheet1.Columns.Get(0).Width = 153.0!
        CellType31.DecimalPlaces = 0
        CellType31.FixedPoint = False
        CellType31.MaximumValue = 99999999999999.0R
        CellType31.MinimumValue = -99999999999999.0R
        CellType31.ShowSeparator = True
        Me.sprLICAgent_Sheet1.Columns.Get(1).CellType = CellType31
        Me.sprLICAgent_Sheet1.Columns.Get(1).Label = "Total Commission Including Bonus"
        Me.sprLICAgent_Sheet1.Columns.Get(1).Width = 108.0!
        CellType32.DecimalPlaces = 0
        CellType32.FixedPoint = False
        CellType32.MaximumValue = 99999999999999.0R
        CellType32.MinimumValue = -99999999999999.0R
        CellType32.ShowSeparator = True
        Me.sprLICAgent_Sheet1.Columns.Get(2).CellType = CellType32
        Me.sprLICAgent_Sheet1.Columns.Get(2).Label = "1st YearCommission Received"
        Me.sprLICAgent_Sheet1.Columns.Get(2).Locked = False
        Me.sprLICAgent_Sheet1.Columns.Get(2).Width = 100.0!
        CellType33.DecimalPlaces = 0
        CellType33.FixedPoint = False
        CellType33.MaximumValue = 99999999999999.0R
        CellType33.MinimumValue = -99999999999999.0R
        CellType33.Separator = ","
        CellType33.ShowSeparator = True
        Me.sprLICAgent_Sheet1.Columns.Get(3).CellType = CellType33
        Me.sprLICAgent_Sheet1.Columns.Get(3).Label = "Renewal Commission Received"
        Me.sprLICAgent_Sheet1.Columns.Get(3).Width = 100.0!
        CellType34.DecimalPlaces = 0
        CellType34.FixedPoint = False
        CellType34.MaximumValue = 99999999999999.0R
        CellType34.MinimumValue = -99999999999999.0R
        CellType34.ShowSeparator = True
        Me.sprLICAgent_Sheet1.Columns.Get(4).CellType = CellType34
        Me.sprLICAgent_Sheet1.Columns.Get(4).Label = "Bonus Commission & Other Allowances"
        Me.sprLICAgent_Sheet1.Columns.Get(4).Width = 115.0!
        CellType35.DecimalPlaces = 0
        CellType35.FixedPoint = False
        CellType35.MaximumValue = 99999999999999.0R
        CellType35.MinimumValue = -99999999999999.0R
        CellType35.ShowSeparator = True
        Me.sprLICAgent_Sheet1.Columns.Get(5).CellType = CellType35
        Me.sprLICAgent_Sheet1.Columns.Get(5).Label = "Deduction"
        Me.sprLICAgent_Sheet1.Columns.Get(5).Locked = False
        Me.sprLICAgent_Sheet1.Columns.Get(5).Width = 90.0!
        CellType36.DecimalPlaces = 0
        CellType36.FixedPoint = False
        CellType36.MaximumValue = 99999999999999.0R
        CellType36.MinimumValue = -99999999999999.0R
        CellType36.ShowSeparator = True
        Me.sprLICAgent_Sheet1.Columns.Get(6).CellType = CellType36
        Me.sprLICAgent_Sheet1.Columns.Get(6).Label = "Income"
        Me.sprLICAgent_Sheet1.Columns.Get(6).Width = 100.0!
        Me.sprLICAgent_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprLICAgent_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprLICAgent_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprLICAgent_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprLICAgent_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprLICAgent_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprLICAgent_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.sprLICAgent_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grpGovtAgent
        '
        FormChangedComponent1.SetChangeEventToMonitor(Me.grpGovtAgent, "")
        Me.grpGovtAgent.Controls.Add(Me.lblGovtMessage)
        Me.grpGovtAgent.Controls.Add(Me.txtGovtIncome)
        Me.grpGovtAgent.Controls.Add(Me.txtGovtComission)
        Me.grpGovtAgent.Controls.Add(Me.Label11)
        Me.grpGovtAgent.Controls.Add(Me.Label14)
        Me.grpGovtAgent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpGovtAgent.Location = New System.Drawing.Point(492, 46)
        Me.grpGovtAgent.Margin = New System.Windows.Forms.Padding(4)
        FormChangedComponent1.SetMonitorForChanges(Me.grpGovtAgent, True)
        Me.grpGovtAgent.Name = "grpGovtAgent"
        Me.grpGovtAgent.Padding = New System.Windows.Forms.Padding(4)
        Me.grpGovtAgent.Size = New System.Drawing.Size(127, 255)
        Me.grpGovtAgent.TabIndex = 4
        Me.grpGovtAgent.TabStop = False
        Me.grpGovtAgent.Text = "Agent of Government Bonds && Securities"
        FormChangedComponent1.SetValueNameToMonitor(Me.grpGovtAgent, "")
        Me.grpGovtAgent.Visible = False
        '
        'lblGovtMessage
        '
        Me.lblGovtMessage.AutoSize = True
        FormChangedComponent1.SetChangeEventToMonitor(Me.lblGovtMessage, "")
        Me.lblGovtMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGovtMessage.Location = New System.Drawing.Point(15, 98)
        Me.lblGovtMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        FormChangedComponent1.SetMonitorForChanges(Me.lblGovtMessage, True)
        Me.lblGovtMessage.Name = "lblGovtMessage"
        Me.lblGovtMessage.Size = New System.Drawing.Size(500, 60)
        Me.lblGovtMessage.TabIndex = 3
        Me.lblGovtMessage.Text = "Note : Commission earned is greater tha Rs. 60,000 /-  hence the " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "             benefit of ad hoc deduction will no" & _
    "t be available." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "             Please input Profit in Business Details Table"
        FormChangedComponent1.SetValueNameToMonitor(Me.lblGovtMessage, "")
        Me.lblGovtMessage.Visible = False
        '
        'txtGovtIncome
        '
        Me.txtGovtIncome.BackColor = System.Drawing.SystemColors.Window
        Me.txtGovtIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        FormChangedComponent1.SetChangeEventToMonitor(Me.txtGovtIncome, "TextChanged")
        Me.txtGovtIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGovtIncome.Location = New System.Drawing.Point(272, 65)
        Me.txtGovtIncome.Margin = New System.Windows.Forms.Padding(4)
        FormChangedComponent1.SetMonitorForChanges(Me.txtGovtIncome, True)
        Me.txtGovtIncome.Name = "txtGovtIncome"
        Me.txtGovtIncome.ReadOnly = True
        Me.txtGovtIncome.Size = New System.Drawing.Size(135, 26)
        Me.txtGovtIncome.TabIndex = 2
        Me.txtGovtIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        FormChangedComponent1.SetValueNameToMonitor(Me.txtGovtIncome, "Text")
        '
        'txtGovtComission
        '
        Me.txtGovtComission.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        FormChangedComponent1.SetChangeEventToMonitor(Me.txtGovtComission, "TextChanged")
        Me.txtGovtComission.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGovtComission.Location = New System.Drawing.Point(272, 34)
        Me.txtGovtComission.Margin = New System.Windows.Forms.Padding(4)
        FormChangedComponent1.SetMonitorForChanges(Me.txtGovtComission, True)
        Me.txtGovtComission.Name = "txtGovtComission"
        Me.txtGovtComission.Size = New System.Drawing.Size(135, 26)
        Me.txtGovtComission.TabIndex = 1
        Me.txtGovtComission.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        FormChangedComponent1.SetValueNameToMonitor(Me.txtGovtComission, "Text")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        FormChangedComponent1.SetChangeEventToMonitor(Me.Label11, "")
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(15, 69)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        FormChangedComponent1.SetMonitorForChanges(Me.Label11, True)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(63, 20)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Income"
        FormChangedComponent1.SetValueNameToMonitor(Me.Label11, "")
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        FormChangedComponent1.SetChangeEventToMonitor(Me.Label14, "")
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(12, 37)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        FormChangedComponent1.SetMonitorForChanges(Me.Label14, True)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(204, 20)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Total Comission Received"
        FormChangedComponent1.SetValueNameToMonitor(Me.Label14, "")
        '
        'grbCivilConstruction
        '
        FormChangedComponent1.SetChangeEventToMonitor(Me.grbCivilConstruction, "")
        Me.grbCivilConstruction.Controls.Add(Me.Label44)
        Me.grbCivilConstruction.Controls.Add(Me.Label28)
        Me.grbCivilConstruction.Controls.Add(Me.txt44ADCivilAbove)
        Me.grbCivilConstruction.Controls.Add(Me.txt44ADCivil)
        Me.grbCivilConstruction.Controls.Add(Me.txt8perCivilAbove)
        Me.grbCivilConstruction.Controls.Add(Me.txt6perCivilAbove)
        Me.grbCivilConstruction.Controls.Add(Me.txtContractorGTO)
        Me.grbCivilConstruction.Controls.Add(Me.Label38)
        Me.grbCivilConstruction.Controls.Add(Me.txt6perCivil)
        Me.grbCivilConstruction.Controls.Add(Me.Label4)
        Me.grbCivilConstruction.Controls.Add(Me.txtCivilacGTO)
        Me.grbCivilConstruction.Controls.Add(Me.Label17)
        Me.grbCivilConstruction.Controls.Add(Me.Label37)
        Me.grbCivilConstruction.Controls.Add(Me.txtContractorProfit)
        Me.grbCivilConstruction.Controls.Add(Me.Label7)
        Me.grbCivilConstruction.Controls.Add(Me.txtContractorGrossReceipt)
        Me.grbCivilConstruction.Controls.Add(Me.txtContractorMaterialSupplied)
        Me.grbCivilConstruction.Controls.Add(Me.txtContractorWorkDone)
        Me.grbCivilConstruction.Controls.Add(Me.Label5)
        Me.grbCivilConstruction.Controls.Add(Me.Label6)
        Me.grbCivilConstruction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbCivilConstruction.Location = New System.Drawing.Point(115, 51)
        Me.grbCivilConstruction.Margin = New System.Windows.Forms.Padding(4)
        FormChangedComponent1.SetMonitorForChanges(Me.grbCivilConstruction, True)
        Me.grbCivilConstruction.Name = "grbCivilConstruction"
        Me.grbCivilConstruction.Padding = New System.Windows.Forms.Padding(4)
        Me.grbCivilConstruction.Size = New System.Drawing.Size(79, 222)
        Me.grbCivilConstruction.TabIndex = 64
        Me.grbCivilConstruction.TabStop = False
        Me.grbCivilConstruction.Text = "Civil Construction and Contaract (Sec 44AD)"
        FormChangedComponent1.SetValueNameToMonitor(Me.grbCivilConstruction, "")
        Me.grbCivilConstruction.Visible = False
        '
        'Label44
        '
        FormChangedComponent1.SetChangeEventToMonitor(Me.Label44, "")
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(479, 74)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        FormChangedComponent1.SetMonitorForChanges(Me.Label44, True)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(181, 43)
        Me.Label44.TabIndex = 29
        Me.Label44.Text = "Net Profit to be shown on Turnover Receipt"
        FormChangedComponent1.SetValueNameToMonitor(Me.Label44, "")
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        FormChangedComponent1.SetChangeEventToMonitor(Me.Label28, "")
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(131, 188)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        FormChangedComponent1.SetMonitorForChanges(Me.Label28, True)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(278, 20)
        Me.Label28.TabIndex = 28
        Me.Label28.Text = "Deemed Profit on Turnover/ Receipt"
        FormChangedComponent1.SetValueNameToMonitor(Me.Label28, "")
        '
        'txt44ADCivilAbove
        '
        Me.txt44ADCivilAbove.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        FormChangedComponent1.SetChangeEventToMonitor(Me.txt44ADCivilAbove, "TextChanged")
        Me.txt44ADCivilAbove.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt44ADCivilAbove.Location = New System.Drawing.Point(547, 183)
        Me.txt44ADCivilAbove.Margin = New System.Windows.Forms.Padding(4)
        FormChangedComponent1.SetMonitorForChanges(Me.txt44ADCivilAbove, True)
        Me.txt44ADCivilAbove.Name = "txt44ADCivilAbove"
        Me.txt44ADCivilAbove.ReadOnly = True
        Me.txt44ADCivilAbove.Size = New System.Drawing.Size(113, 26)
        Me.txt44ADCivilAbove.TabIndex = 27
        Me.txt44ADCivilAbove.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        FormChangedComponent1.SetValueNameToMonitor(Me.txt44ADCivilAbove, "Text")
        '
        'txt44ADCivil
        '
        Me.txt44ADCivil.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        FormChangedComponent1.SetChangeEventToMonitor(Me.txt44ADCivil, "TextChanged")
        Me.txt44ADCivil.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt44ADCivil.Location = New System.Drawing.Point(437, 183)
        Me.txt44ADCivil.Margin = New System.Windows.Forms.Padding(4)
        FormChangedComponent1.SetMonitorForChanges(Me.txt44ADCivil, True)
        Me.txt44ADCivil.Name = "txt44ADCivil"
        Me.txt44ADCivil.ReadOnly = True
        Me.txt44ADCivil.Size = New System.Drawing.Size(105, 26)
        Me.txt44ADCivil.TabIndex = 26
        Me.txt44ADCivil.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        FormChangedComponent1.SetValueNameToMonitor(Me.txt44ADCivil, "Text")
        '
        'txt8perCivilAbove
        '
        Me.txt8perCivilAbove.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        FormChangedComponent1.SetChangeEventToMonitor(Me.txt8perCivilAbove, "TextChanged")
        Me.txt8perCivilAbove.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt8perCivilAbove.Location = New System.Drawing.Point(547, 153)
        Me.txt8perCivilAbove.Margin = New System.Windows.Forms.Padding(4)
        FormChangedComponent1.SetMonitorForChanges(Me.txt8perCivilAbove, True)
        Me.txt8perCivilAbove.Name = "txt8perCivilAbove"
        Me.txt8perCivilAbove.Size = New System.Drawing.Size(113, 26)
        Me.txt8perCivilAbove.TabIndex = 25
        Me.txt8perCivilAbove.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txt8perCivilAbove, "Above than 8 %")
        FormChangedComponent1.SetValueNameToMonitor(Me.txt8perCivilAbove, "Text")
        '
        'txt6perCivilAbove
        '
        Me.txt6perCivilAbove.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        FormChangedComponent1.SetChangeEventToMonitor(Me.txt6perCivilAbove, "TextChanged")
        Me.txt6perCivilAbove.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt6perCivilAbove.Location = New System.Drawing.Point(547, 122)
        Me.txt6perCivilAbove.Margin = New System.Windows.Forms.Padding(4)
        FormChangedComponent1.SetMonitorForChanges(Me.txt6perCivilAbove, True)
        Me.txt6perCivilAbove.Name = "txt6perCivilAbove"
        Me.txt6perCivilAbove.Size = New System.Drawing.Size(113, 26)
        Me.txt6perCivilAbove.TabIndex = 23
        Me.txt6perCivilAbove.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txt6perCivilAbove, "Above than 6 %")
        FormChangedComponent1.SetValueNameToMonitor(Me.txt6perCivilAbove, "Text")
        '
        'txtContractorGTO
        '
        Me.txtContractorGTO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        FormChangedComponent1.SetChangeEventToMonitor(Me.txtContractorGTO, "TextChanged")
        Me.txtContractorGTO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContractorGTO.Location = New System.Drawing.Point(228, 92)
        Me.txtContractorGTO.Margin = New System.Windows.Forms.Padding(4)
        FormChangedComponent1.SetMonitorForChanges(Me.txtContractorGTO, True)
        Me.txtContractorGTO.Name = "txtContractorGTO"
        Me.txtContractorGTO.ReadOnly = True
        Me.txtContractorGTO.Size = New System.Drawing.Size(143, 26)
        Me.txtContractorGTO.TabIndex = 18
        Me.txtContractorGTO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        FormChangedComponent1.SetValueNameToMonitor(Me.txtContractorGTO, "Text")
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        FormChangedComponent1.SetChangeEventToMonitor(Me.Label38, "")
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(9, 91)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        FormChangedComponent1.SetMonitorForChanges(Me.Label38, True)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(117, 20)
        Me.Label38.TabIndex = 17
        Me.Label38.Text = "Gross Receipt"
        FormChangedComponent1.SetValueNameToMonitor(Me.Label38, "")
        '
        'txt6perCivil
        '
        Me.txt6perCivil.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        FormChangedComponent1.SetChangeEventToMonitor(Me.txt6perCivil, "TextChanged")
        Me.txt6perCivil.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt6perCivil.Location = New System.Drawing.Point(437, 122)
        Me.txt6perCivil.Margin = New System.Windows.Forms.Padding(4)
        FormChangedComponent1.SetMonitorForChanges(Me.txt6perCivil, True)
        Me.txt6perCivil.Name = "txt6perCivil"
        Me.txt6perCivil.ReadOnly = True
        Me.txt6perCivil.Size = New System.Drawing.Size(105, 26)
        Me.txt6perCivil.TabIndex = 16
        Me.txt6perCivil.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        FormChangedComponent1.SetValueNameToMonitor(Me.txt6perCivil, "Text")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        FormChangedComponent1.SetChangeEventToMonitor(Me.Label4, "")
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(375, 123)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        FormChangedComponent1.SetMonitorForChanges(Me.Label4, True)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 20)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "@ 6%"
        FormChangedComponent1.SetValueNameToMonitor(Me.Label4, "")
        '
        'txtCivilacGTO
        '
        Me.txtCivilacGTO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        FormChangedComponent1.SetChangeEventToMonitor(Me.txtCivilacGTO, "TextChanged")
        Me.txtCivilacGTO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCivilacGTO.Location = New System.Drawing.Point(228, 122)
        Me.txtCivilacGTO.Margin = New System.Windows.Forms.Padding(4)
        FormChangedComponent1.SetMonitorForChanges(Me.txtCivilacGTO, True)
        Me.txtCivilacGTO.Name = "txtCivilacGTO"
        Me.txtCivilacGTO.Size = New System.Drawing.Size(143, 26)
        Me.txtCivilacGTO.TabIndex = 14
        Me.txtCivilacGTO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        FormChangedComponent1.SetValueNameToMonitor(Me.txtCivilacGTO, "Text")
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        FormChangedComponent1.SetChangeEventToMonitor(Me.Label17, "")
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(9, 160)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        FormChangedComponent1.SetMonitorForChanges(Me.Label17, True)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(169, 20)
        Me.Label17.TabIndex = 13
        Me.Label17.Text = "Other Receipt (Cash)"
        FormChangedComponent1.SetValueNameToMonitor(Me.Label17, "")
        '
        'Label37
        '
        FormChangedComponent1.SetChangeEventToMonitor(Me.Label37, "")
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(9, 114)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        FormChangedComponent1.SetMonitorForChanges(Me.Label37, True)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(192, 39)
        Me.Label37.TabIndex = 12
        Me.Label37.Text = "Receipt through cheque /DD/ RTGS/NEFT etc."
        FormChangedComponent1.SetValueNameToMonitor(Me.Label37, "")
        '
        'txtContractorProfit
        '
        Me.txtContractorProfit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        FormChangedComponent1.SetChangeEventToMonitor(Me.txtContractorProfit, "TextChanged")
        Me.txtContractorProfit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContractorProfit.Location = New System.Drawing.Point(437, 153)
        Me.txtContractorProfit.Margin = New System.Windows.Forms.Padding(4)
        FormChangedComponent1.SetMonitorForChanges(Me.txtContractorProfit, True)
        Me.txtContractorProfit.Name = "txtContractorProfit"
        Me.txtContractorProfit.ReadOnly = True
        Me.txtContractorProfit.Size = New System.Drawing.Size(105, 26)
        Me.txtContractorProfit.TabIndex = 7
        Me.txtContractorProfit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        FormChangedComponent1.SetValueNameToMonitor(Me.txtContractorProfit, "Text")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        FormChangedComponent1.SetChangeEventToMonitor(Me.Label7, "")
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(375, 156)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        FormChangedComponent1.SetMonitorForChanges(Me.Label7, True)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 20)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "@ 8%"
        FormChangedComponent1.SetValueNameToMonitor(Me.Label7, "")
        '
        'txtContractorGrossReceipt
        '
        Me.txtContractorGrossReceipt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        FormChangedComponent1.SetChangeEventToMonitor(Me.txtContractorGrossReceipt, "TextChanged")
        Me.txtContractorGrossReceipt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContractorGrossReceipt.Location = New System.Drawing.Point(228, 153)
        Me.txtContractorGrossReceipt.Margin = New System.Windows.Forms.Padding(4)
        FormChangedComponent1.SetMonitorForChanges(Me.txtContractorGrossReceipt, True)
        Me.txtContractorGrossReceipt.Name = "txtContractorGrossReceipt"
        Me.txtContractorGrossReceipt.ReadOnly = True
        Me.txtContractorGrossReceipt.Size = New System.Drawing.Size(143, 26)
        Me.txtContractorGrossReceipt.TabIndex = 5
        Me.txtContractorGrossReceipt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        FormChangedComponent1.SetValueNameToMonitor(Me.txtContractorGrossReceipt, "Text")
        '
        'txtContractorMaterialSupplied
        '
        Me.txtContractorMaterialSupplied.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        FormChangedComponent1.SetChangeEventToMonitor(Me.txtContractorMaterialSupplied, "TextChanged")
        Me.txtContractorMaterialSupplied.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContractorMaterialSupplied.Location = New System.Drawing.Point(228, 60)
        Me.txtContractorMaterialSupplied.Margin = New System.Windows.Forms.Padding(4)
        FormChangedComponent1.SetMonitorForChanges(Me.txtContractorMaterialSupplied, True)
        Me.txtContractorMaterialSupplied.Name = "txtContractorMaterialSupplied"
        Me.txtContractorMaterialSupplied.Size = New System.Drawing.Size(143, 26)
        Me.txtContractorMaterialSupplied.TabIndex = 4
        Me.txtContractorMaterialSupplied.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        FormChangedComponent1.SetValueNameToMonitor(Me.txtContractorMaterialSupplied, "Text")
        '
        'txtContractorWorkDone
        '
        Me.txtContractorWorkDone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        FormChangedComponent1.SetChangeEventToMonitor(Me.txtContractorWorkDone, "TextChanged")
        Me.txtContractorWorkDone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContractorWorkDone.Location = New System.Drawing.Point(228, 32)
        Me.txtContractorWorkDone.Margin = New System.Windows.Forms.Padding(4)
        FormChangedComponent1.SetMonitorForChanges(Me.txtContractorWorkDone, True)
        Me.txtContractorWorkDone.Name = "txtContractorWorkDone"
        Me.txtContractorWorkDone.Size = New System.Drawing.Size(143, 26)
        Me.txtContractorWorkDone.TabIndex = 3
        Me.txtContractorWorkDone.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        FormChangedComponent1.SetValueNameToMonitor(Me.txtContractorWorkDone, "Text")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        FormChangedComponent1.SetChangeEventToMonitor(Me.Label5, "")
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(9, 62)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        FormChangedComponent1.SetMonitorForChanges(Me.Label5, True)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(203, 20)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Material supplied by client"
        FormChangedComponent1.SetValueNameToMonitor(Me.Label5, "")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        FormChangedComponent1.SetChangeEventToMonitor(Me.Label6, "")
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(9, 33)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        FormChangedComponent1.SetMonitorForChanges(Me.Label6, True)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(135, 20)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Total Work Done"
        FormChangedComponent1.SetValueNameToMonitor(Me.Label6, "")
        '
        'grpInterestAndSalary
        '
        FormChangedComponent1.SetChangeEventToMonitor(Me.grpInterestAndSalary, "")
        Me.grpInterestAndSalary.Controls.Add(Me.txtProfitPer)
        Me.grpInterestAndSalary.Controls.Add(Me.Label43)
        Me.grpInterestAndSalary.Controls.Add(Me.Label42)
        Me.grpInterestAndSalary.Controls.Add(Me.txtCapitalBalance)
        Me.grpInterestAndSalary.Controls.Add(Me.cbo92E)
        Me.grpInterestAndSalary.Controls.Add(Me.Label41)
        Me.grpInterestAndSalary.Controls.Add(Me.txtFiirmPAN)
        Me.grpInterestAndSalary.Controls.Add(Me.txtFirmName)
        Me.grpInterestAndSalary.Controls.Add(Me.Label40)
        Me.grpInterestAndSalary.Controls.Add(Me.Label39)
        Me.grpInterestAndSalary.Controls.Add(Me.Label19)
        Me.grpInterestAndSalary.Controls.Add(Me.txtTotalAOPIncome)
        Me.grpInterestAndSalary.Controls.Add(Me.chkProfitShare)
        Me.grpInterestAndSalary.Controls.Add(Me.txtProfitShare)
        Me.grpInterestAndSalary.Controls.Add(Me.Label24)
        Me.grpInterestAndSalary.Controls.Add(Me.txtCommission)
        Me.grpInterestAndSalary.Controls.Add(Me.txtInterest)
        Me.grpInterestAndSalary.Controls.Add(Me.txtSalary)
        Me.grpInterestAndSalary.Controls.Add(Me.Label25)
        Me.grpInterestAndSalary.Controls.Add(Me.Label26)
        Me.grpInterestAndSalary.Controls.Add(Me.Label27)
        Me.grpInterestAndSalary.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpInterestAndSalary.Location = New System.Drawing.Point(16, 54)
        Me.grpInterestAndSalary.Margin = New System.Windows.Forms.Padding(4)
        FormChangedComponent1.SetMonitorForChanges(Me.grpInterestAndSalary, True)
        Me.grpInterestAndSalary.Name = "grpInterestAndSalary"
        Me.grpInterestAndSalary.Padding = New System.Windows.Forms.Padding(4)
        Me.grpInterestAndSalary.Size = New System.Drawing.Size(83, 219)
        Me.grpInterestAndSalary.TabIndex = 67
        Me.grpInterestAndSalary.TabStop = False

    End Sub

End Class
