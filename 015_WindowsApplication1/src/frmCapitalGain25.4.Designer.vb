Partial Class frmCapitalGain25
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCapitalGain25))
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance7 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance8 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance9 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(7).Label = "STCG @20%"
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(7).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(7).Width = 109.0!
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(8).BackColor = System.Drawing.Color.Transparent
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -99999999999999.0R
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(8).CellType = NumberCellType1
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(8).Label = "LTCG @ 12.5%"
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(8).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(8).Width = 81.0!
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(9).BackColor = System.Drawing.Color.Transparent
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.FixedPoint = False
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(9).CellType = NumberCellType2
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(9).Label = "Total"
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(9).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(9).Width = 96.0!
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(10).Label = "LTCG@10%(Normal)"
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(10).Visible = False
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(10).Width = 85.0!
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(11).Label = "LTCG@12.5%(Normal)"
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(11).Visible = False
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(11).Width = 85.0!
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(12).BackColor = System.Drawing.SystemColors.Control
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(12).Label = "234C(L/B)"
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(12).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(12).Width = 70.0!
        Me.sprCapitalGainBreakUp_Sheet1.FrozenColumnCount = 1
        Me.sprCapitalGainBreakUp_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprCapitalGainBreakUp_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprCapitalGainBreakUp_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGainBreakUp_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprCapitalGainBreakUp_Sheet1.RowHeader.Visible = False
        Me.sprCapitalGainBreakUp_Sheet1.Rows.Get(0).Height = 18.0!
        Me.sprCapitalGainBreakUp_Sheet1.Rows.Get(0).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Rows.Get(1).Height = 23.0!
        Me.sprCapitalGainBreakUp_Sheet1.Rows.Get(1).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Rows.Get(2).Height = 23.0!
        Me.sprCapitalGainBreakUp_Sheet1.Rows.Get(2).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Rows.Get(3).Height = 23.0!
        Me.sprCapitalGainBreakUp_Sheet1.Rows.Get(3).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Rows.Get(4).Height = 23.0!
        Me.sprCapitalGainBreakUp_Sheet1.Rows.Get(4).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Rows.Get(5).Height = 23.0!
        Me.sprCapitalGainBreakUp_Sheet1.Rows.Get(5).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Rows.Get(6).Height = 23.0!
        Me.sprCapitalGainBreakUp_Sheet1.Rows.Get(6).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprCapitalGainBreakUp.SetViewportLeftColumn(0, 0, 1)
        Me.sprCapitalGainBreakUp.SetActiveViewport(0, 0, -1)
        '
        'btnExpand
        '
        Me.btnExpand.BackgroundImage = CType(resources.GetObject("btnExpand.BackgroundImage"), System.Drawing.Image)
        Me.btnExpand.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnExpand, "")
        Me.btnExpand.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExpand.Location = New System.Drawing.Point(391, 3)
        Me.btnExpand.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnExpand, True)
        Me.btnExpand.Name = "btnExpand"
        Me.btnExpand.Size = New System.Drawing.Size(31, 26)
        Me.btnExpand.TabIndex = 306
        Me.ToolTip1.SetToolTip(Me.btnExpand, "Click here to maximise or minimise capital gains sheet")
        Me.btnExpand.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnExpand, "")
        '
        'picExportExcel
        '
        Me.picExportExcel.BackgroundImage = My.Resources.Resources.Export
        Me.picExportExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picExportExcel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.picExportExcel, "")
        Me.picExportExcel.Location = New System.Drawing.Point(470, 4)
        Me.picExportExcel.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.picExportExcel, True)
        Me.picExportExcel.Name = "picExportExcel"
        Me.picExportExcel.Size = New System.Drawing.Size(34, 24)
        Me.picExportExcel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picExportExcel.TabIndex = 303
        Me.picExportExcel.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picExportExcel, "Export Data to Excel file .")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.picExportExcel, "")
        '
        'txt112A
        '
        Me.txt112A.BackColor = System.Drawing.Color.White
        Me.txt112A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txt112A, "TextChanged")
        Me.txt112A.Location = New System.Drawing.Point(218, 782)
        Me.txt112A.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txt112A, True)
        Me.txt112A.Name = "txt112A"
        Me.txt112A.ReadOnly = True
        Me.txt112A.Size = New System.Drawing.Size(127, 22)
        Me.txt112A.TabIndex = 297
        Me.txt112A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txt112A, resources.GetString("txt112A.ToolTip"))
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txt112A, "Text")
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label14, "")
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(10, 782)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label14, True)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(170, 18)
        Me.Label14.TabIndex = 296
        Me.Label14.Text = "Capital Gain u/s 112A"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label14, "")
        '
        'grbNonResident
        '
        Me.grbNonResident.BackColor = System.Drawing.Color.Transparent
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbNonResident, "")
        Me.grbNonResident.Controls.Add(Me.btnNonResidentOK)
        Me.grbNonResident.Controls.Add(Me.sprExchangeRate)
        Me.grbNonResident.Location = New System.Drawing.Point(1468, 185)
        Me.grbNonResident.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbNonResident, True)
        Me.grbNonResident.Name = "grbNonResident"
        Me.grbNonResident.Padding = New System.Windows.Forms.Padding(4)
        Me.grbNonResident.Size = New System.Drawing.Size(77, 55)
        Me.grbNonResident.TabIndex = 294
        Me.grbNonResident.TabStop = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbNonResident, "")
        Me.grbNonResident.Visible = False
        '
        'btnNonResidentOK
        '
        Me.btnNonResidentOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnNonResidentOK, "")
        Me.btnNonResidentOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNonResidentOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNonResidentOK.Location = New System.Drawing.Point(531, 258)
        Me.btnNonResidentOK.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnNonResidentOK, True)
        Me.btnNonResidentOK.Name = "btnNonResidentOK"
        Me.btnNonResidentOK.Size = New System.Drawing.Size(93, 31)
        Me.btnNonResidentOK.TabIndex = 293
        Me.btnNonResidentOK.Text = "&OK"
        Me.btnNonResidentOK.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnNonResidentOK, "")
        '
        'sprExchangeRate
        '
        Me.sprExchangeRate.About = "3.0.2004.2005"
        Me.sprExchangeRate.AccessibleDescription = "sprExchangeRate, Sheet1, Row 0, Column 0, Sale Consideration"
        Me.sprExchangeRate.BackColor = System.Drawing.Color.Transparent
        Me.sprExchangeRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprExchangeRate, "")
        Me.sprExchangeRate.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprExchangeRate.EditModeReplace = True
        Me.sprExchangeRate.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprExchangeRate.Location = New System.Drawing.Point(8, 12)
        Me.sprExchangeRate.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprExchangeRate, True)
        Me.sprExchangeRate.Name = "sprExchangeRate"
        Me.sprExchangeRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprExchangeRate.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprExchangeRate_Sheet1})
        Me.sprExchangeRate.Size = New System.Drawing.Size(1054, 243)
        Me.sprExchangeRate.TabIndex = 290
        TipAppearance7.BackColor = System.Drawing.SystemColors.Info
        TipAppearance7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance7.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprExchangeRate.TextTipAppearance = TipAppearance7
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprExchangeRate, "")
        Me.sprExchangeRate.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprExchangeRate.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprExchangeRate_Sheet1
        '
        Me.sprExchangeRate_Sheet1.Reset()
        Me.sprExchangeRate_Sheet1.SheetName = "Sheet1"
        Me.sprExchangeRate_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprExchangeRate_Sheet1.ColumnCount = 8
        Me.sprExchangeRate_Sheet1.ColumnHeader.RowCount = 2
        Me.sprExchangeRate_Sheet1.RowCount = 5
        Me.sprExchangeRate_Sheet1.Cells.Get(0, 0).Tag = "SaleConsideration"
        Me.sprExchangeRate_Sheet1.Cells.Get(0, 0).Value = "Sale Consideration"
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        NumberCellType3.ShowSeparator = True
        Me.sprExchangeRate_Sheet1.Cells.Get(0, 1).CellType = NumberCellType3
        Me.sprExchangeRate_Sheet1.Cells.Get(0, 3).Value = ""
        Me.sprExchangeRate_Sheet1.Cells.Get(0, 6).Formula = "(RC[-2]+RC[-1])/2"
        Me.sprExchangeRate_Sheet1.Cells.Get(0, 6).Value = 0R
        Me.sprExchangeRate_Sheet1.Cells.Get(1, 0).Tag = "Acquisition"
        Me.sprExchangeRate_Sheet1.Cells.Get(1, 0).Value = "Less: Cost of Acquisition"
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999999.0R
        NumberCellType4.ShowSeparator = True
        Me.sprExchangeRate_Sheet1.Cells.Get(1, 1).CellType = NumberCellType4
        Me.sprExchangeRate_Sheet1.Cells.Get(1, 6).Formula = "(RC[-2]+RC[-1])/2"
        Me.sprExchangeRate_Sheet1.Cells.Get(1, 6).Value = 0R
        Me.sprExchangeRate_Sheet1.Cells.Get(2, 0).Tag = "Expenditure"
        Me.sprExchangeRate_Sheet1.Cells.Get(2, 0).Value = "Less: Expenditure on Sale"
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = -99999999999999.0R
        NumberCellType5.ShowSeparator = True
        Me.sprExchangeRate_Sheet1.Cells.Get(2, 1).CellType = NumberCellType5
        Me.sprExchangeRate_Sheet1.Cells.Get(2, 6).Formula = "(RC[-2]+RC[-1])/2"
        Me.sprExchangeRate_Sheet1.Cells.Get(2, 6).Value = 0R
        Me.sprExchangeRate_Sheet1.Cells.Get(3, 0).ColumnSpan = 7
        Me.sprExchangeRate_Sheet1.Cells.Get(3, 0).Tag = "Balance"
        Me.sprExchangeRate_Sheet1.Cells.Get(3, 0).Value = "Balance (a-b-c) "
        Me.sprExchangeRate_Sheet1.Cells.Get(4, 0).Tag = "CapitalGain"
        Me.sprExchangeRate_Sheet1.Cells.Get(4, 0).Value = "Capital Gains (Rs.)"
        CheckBoxCellType1.Caption = "STT Paid"
        Me.sprExchangeRate_Sheet1.Cells.Get(4, 1).CellType = CheckBoxCellType1
        Me.sprExchangeRate_Sheet1.Cells.Get(4, 5).BackColor = System.Drawing.Color.Transparent
        Me.sprExchangeRate_Sheet1.Cells.Get(4, 5).ColumnSpan = 2
        Me.sprExchangeRate_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.sprExchangeRate_Sheet1.ColumnHeader.Cells.Get(0, 1).RowSpan = 2
        Me.sprExchangeRate_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount (Rs.)"
        Me.sprExchangeRate_Sheet1.ColumnHeader.Cells.Get(0, 2).RowSpan = 2
        Me.sprExchangeRate_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Date"
        Me.sprExchangeRate_Sheet1.ColumnHeader.Cells.Get(0, 3).RowSpan = 2
        Me.sprExchangeRate_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Currency"
        Me.sprExchangeRate_Sheet1.ColumnHeader.Cells.Get(0, 4).ColumnSpan = 2
        Me.sprExchangeRate_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Conversion Rate"
        Me.sprExchangeRate_Sheet1.ColumnHeader.Cells.Get(0, 6).RowSpan = 2
        Me.sprExchangeRate_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Average Exchange Rate"
        Me.sprExchangeRate_Sheet1.ColumnHeader.Cells.Get(0, 7).RowSpan = 2
        Me.sprExchangeRate_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Amount (Foreign Currency)"
        Me.sprExchangeRate_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "Telegraphic Transfer Buying Rate"
        Me.sprExchangeRate_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "Telegraphic Transfer Selling Rate"
        Me.sprExchangeRate_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprExchangeRate_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprExchangeRate_Sheet1.ColumnHeader.Rows.Get(1).Height = 44.0!
        Me.sprExchangeRate_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprExchangeRate_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprExchangeRate_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprExchangeRate_Sheet1.Columns.Get(0).Width = 159.0!
        Me.sprExchangeRate_Sheet1.Columns.Get(1).Width = 104.0!
        MaskCellType1.Mask = "##/##/####"
        Me.sprExchangeRate_Sheet1.Columns.Get(2).CellType = MaskCellType1
        Me.sprExchangeRate_Sheet1.Columns.Get(2).Width = 82.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        ComboBoxCellType1.Editable = True
        ComboBoxCellType1.Items = New String() {"$"}
        Me.sprExchangeRate_Sheet1.Columns.Get(3).CellType = ComboBoxCellType1
        Me.sprExchangeRate_Sheet1.Columns.Get(3).Width = 80.0!
        NumberCellType6.DecimalPlaces = 2
        NumberCellType6.MaximumValue = 10000000.0R
        NumberCellType6.MinimumValue = -10000000.0R
        Me.sprExchangeRate_Sheet1.Columns.Get(4).CellType = NumberCellType6
        Me.sprExchangeRate_Sheet1.Columns.Get(4).Label = "Telegraphic Transfer Buying Rate"
        Me.sprExchangeRate_Sheet1.Columns.Get(4).Width = 72.0!
        NumberCellType7.DecimalPlaces = 2
        NumberCellType7.MaximumValue = 10000000.0R
        NumberCellType7.MinimumValue = -10000000.0R
        Me.sprExchangeRate_Sheet1.Columns.Get(5).CellType = NumberCellType7
        Me.sprExchangeRate_Sheet1.Columns.Get(5).Label = "Telegraphic Transfer Selling Rate"
        Me.sprExchangeRate_Sheet1.Columns.Get(5).Width = 75.0!
        Me.sprExchangeRate_Sheet1.Columns.Get(6).BackColor = System.Drawing.Color.Transparent
        NumberCellType8.DecimalPlaces = 2
        Me.sprExchangeRate_Sheet1.Columns.Get(6).CellType = NumberCellType8
        Me.sprExchangeRate_Sheet1.Columns.Get(6).Width = 67.0!
        Me.sprExchangeRate_Sheet1.Columns.Get(7).BackColor = System.Drawing.Color.Transparent
        NumberCellType9.DecimalPlaces = 2
        NumberCellType9.MaximumValue = 99999999999999.0R
        NumberCellType9.MinimumValue = -99999999999999.0R
        NumberCellType9.ShowSeparator = True
        Me.sprExchangeRate_Sheet1.Columns.Get(7).CellType = NumberCellType9
        Me.sprExchangeRate_Sheet1.Columns.Get(7).Width = 114.0!
        Me.sprExchangeRate_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprExchangeRate_Sheet1.RowHeader.Cells.Get(0, 0).Value = "a"
        Me.sprExchangeRate_Sheet1.RowHeader.Cells.Get(1, 0).Value = "b"
        Me.sprExchangeRate_Sheet1.RowHeader.Cells.Get(2, 0).Value = "c"
        Me.sprExchangeRate_Sheet1.RowHeader.Cells.Get(3, 0).Value = "d"
        Me.sprExchangeRate_Sheet1.RowHeader.Cells.Get(4, 0).Value = "e"
        CType(Me.sprExchangeRate_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprExchangeRate_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprExchangeRate_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprExchangeRate_Sheet1.Rows.Get(0).Height = 26.0!
        Me.sprExchangeRate_Sheet1.Rows.Get(0).Label = "a"
        Me.sprExchangeRate_Sheet1.Rows.Get(1).Height = 26.0!
        Me.sprExchangeRate_Sheet1.Rows.Get(1).Label = "b"
        Me.sprExchangeRate_Sheet1.Rows.Get(2).Height = 26.0!
        Me.sprExchangeRate_Sheet1.Rows.Get(2).Label = "c"
        Me.sprExchangeRate_Sheet1.Rows.Get(3).Height = 26.0!
        Me.sprExchangeRate_Sheet1.Rows.Get(3).Label = "d"
        Me.sprExchangeRate_Sheet1.Rows.Get(4).Height = 26.0!
        Me.sprExchangeRate_Sheet1.Rows.Get(4).Label = "e"
        Me.sprExchangeRate_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprExchangeRate_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprExchangeRate_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'picPreviousData
        '
        Me.picPreviousData.BackgroundImage = My.Resources.Resources.PreviousYear
        Me.picPreviousData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picPreviousData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.picPreviousData, "")
        Me.picPreviousData.Location = New System.Drawing.Point(351, 4)
        Me.picPreviousData.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.picPreviousData, True)
        Me.picPreviousData.Name = "picPreviousData"
        Me.picPreviousData.Size = New System.Drawing.Size(34, 24)
        Me.picPreviousData.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picPreviousData.TabIndex = 291
        Me.picPreviousData.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picPreviousData, "View Previous Year Data [Alt+Y]")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.picPreviousData, "")
        '
        'sprExcel
        '
        Me.sprExcel.About = "3.0.2004.2005"
        Me.sprExcel.AccessibleDescription = "sprExcel, Sheet1, Row 0, Column 0, "
        Me.sprExcel.BackColor = System.Drawing.SystemColors.Control
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprExcel, "")
        Me.sprExcel.Location = New System.Drawing.Point(1560, 279)
        Me.sprExcel.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprExcel, True)
        Me.sprExcel.Name = "sprExcel"
        Me.sprExcel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprExcel.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprExcel_Sheet1})
        Me.sprExcel.Size = New System.Drawing.Size(104, 57)
        Me.sprExcel.TabIndex = 289
        TipAppearance8.BackColor = System.Drawing.SystemColors.Info
        TipAppearance8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance8.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprExcel.TextTipAppearance = TipAppearance8
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprExcel, "")
        Me.sprExcel.Visible = False
        Me.sprExcel.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprExcel_Sheet1
        '
        Me.sprExcel_Sheet1.Reset()
        Me.sprExcel_Sheet1.SheetName = "Sheet1"
        Me.sprExcel_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprExcel_Sheet1.ColumnCount = 8
        Me.sprExcel_Sheet1.RowCount = 1
        Me.sprExcel_Sheet1.Columns.Get(0).CellType = TextCellType2
        Me.sprExcel_Sheet1.Columns.Get(1).CellType = TextCellType3
        Me.sprExcel_Sheet1.Columns.Get(2).CellType = TextCellType4
        Me.sprExcel_Sheet1.Columns.Get(3).CellType = TextCellType5
        Me.sprExcel_Sheet1.Columns.Get(4).CellType = TextCellType6
        Me.sprExcel_Sheet1.Columns.Get(5).CellType = TextCellType7
        Me.sprExcel_Sheet1.Columns.Get(6).CellType = TextCellType8
        Me.sprExcel_Sheet1.Columns.Get(7).CellType = TextCellType9
        CType(Me.sprExcel_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprExcel_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'picExport
        '
        Me.picExport.BackgroundImage = My.Resources.Resources.Import1
        Me.picExport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picExport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.picExport, "")
        Me.picExport.Location = New System.Drawing.Point(430, 4)
        Me.picExport.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.picExport, True)
        Me.picExport.Name = "picExport"
        Me.picExport.Size = New System.Drawing.Size(34, 24)
        Me.picExport.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picExport.TabIndex = 288
        Me.picExport.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picExport, "Import Data from Excel file . (From TaxPro Excel Template)")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.picExport, "")
        '
        'picPrint
        '
        Me.picPrint.BackgroundImage = CType(resources.GetObject("picPrint.BackgroundImage"), System.Drawing.Image)
        Me.picPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picPrint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.picPrint, "")
        Me.picPrint.Location = New System.Drawing.Point(1522, 43)
        Me.picPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.picPrint, True)
        Me.picPrint.Name = "picPrint"
        Me.picPrint.Size = New System.Drawing.Size(34, 24)
        Me.picPrint.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picPrint.TabIndex = 287
        Me.picPrint.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picPrint, "Click here to login Income Tax Portal and Download CSV file of AIS Report" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "after that Import that file f" &
                "rom 'Import AIS' link.")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.picPrint, "")
        Me.picPrint.Visible = False
        '
        'PicPreview
        '
        Me.PicPreview.BackgroundImage = CType(resources.GetObject("PicPreview.BackgroundImage"), System.Drawing.Image)
        Me.PicPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.PicPreview, "")
        Me.PicPreview.Location = New System.Drawing.Point(311, 4)
        Me.PicPreview.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.PicPreview, True)
        Me.PicPreview.Name = "PicPreview"
        Me.PicPreview.Size = New System.Drawing.Size(34, 24)
        Me.PicPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicPreview.TabIndex = 286
        Me.PicPreview.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicPreview, "Preview Sheet")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.PicPreview, "")
        '
        'chkCGDetailsAnnux
        '
        Me.chkCGDetailsAnnux.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkCGDetailsAnnux, "CheckedChanged")
        Me.chkCGDetailsAnnux.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.chkCGDetailsAnnux.Location = New System.Drawing.Point(1484, 8)
        Me.chkCGDetailsAnnux.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkCGDetailsAnnux, True)
        Me.chkCGDetailsAnnux.Name = "chkCGDetailsAnnux"
        Me.chkCGDetailsAnnux.Size = New System.Drawing.Size(125, 22)
        Me.chkCGDetailsAnnux.TabIndex = 49
        Me.chkCGDetailsAnnux.Text = "Print &Annexure"
        Me.ToolTip1.SetToolTip(Me.chkCGDetailsAnnux, "Print Capital Gain worksheet as Annexure instead of presenting in Statement of Inc" &
                "ome")
        Me.chkCGDetailsAnnux.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkCGDetailsAnnux, "Checked")
        '
        'txtLanAcquir
        '
        Me.txtLanAcquir.BackColor = System.Drawing.Color.White
        Me.txtLanAcquir.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtLanAcquir, "TextChanged")
        Me.txtLanAcquir.Location = New System.Drawing.Point(1705, 719)
        Me.txtLanAcquir.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtLanAcquir, True)
        Me.txtLanAcquir.Name = "txtLanAcquir"
        Me.txtLanAcquir.Size = New System.Drawing.Size(127, 22)
        Me.txtLanAcquir.TabIndex = 48
        Me.txtLanAcquir.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtLanAcquir, "5. Land Acquired by the Govt. exmpted u/s. 10(37)")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtLanAcquir, "Text")
        '
        'txtBuyBcakShares
        '
        Me.txtBuyBcakShares.BackColor = System.Drawing.Color.White
        Me.txtBuyBcakShares.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtBuyBcakShares, "TextChanged")
        Me.txtBuyBcakShares.Location = New System.Drawing.Point(1705, 677)
        Me.txtBuyBcakShares.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtBuyBcakShares, True)
        Me.txtBuyBcakShares.Name = "txtBuyBcakShares"
        Me.txtBuyBcakShares.Size = New System.Drawing.Size(127, 22)
        Me.txtBuyBcakShares.TabIndex = 47
        Me.txtBuyBcakShares.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtBuyBcakShares, "4. Income from Unlisted Shares Buy Back by the Company [Sec 10(34A)]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "*Payments by companies fo" &
                "r share buy-backs will be taxable as dividends from October 1, 2024.")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtBuyBcakShares, "Text")
        '
        'txtLTCGExemptCalculated
        '
        Me.txtLTCGExemptCalculated.BackColor = System.Drawing.Color.White
        Me.txtLTCGExemptCalculated.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtLTCGExemptCalculated, "TextChanged")
        Me.txtLTCGExemptCalculated.Location = New System.Drawing.Point(1705, 634)
        Me.txtLTCGExemptCalculated.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtLTCGExemptCalculated, True)
        Me.txtLTCGExemptCalculated.Name = "txtLTCGExemptCalculated"
        Me.txtLTCGExemptCalculated.Size = New System.Drawing.Size(127, 22)
        Me.txtLTCGExemptCalculated.TabIndex = 46
        Me.txtLTCGExemptCalculated.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtLTCGExemptCalculated, "Not Applicable from AY 2019-20")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtLTCGExemptCalculated, "Text")
        '
        'txt947Not111A
        '
        Me.txt947Not111A.BackColor = System.Drawing.Color.White
        Me.txt947Not111A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txt947Not111A, "TextChanged")
        Me.txt947Not111A.Location = New System.Drawing.Point(1705, 561)
        Me.txt947Not111A.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txt947Not111A, True)
        Me.txt947Not111A.Name = "txt947Not111A"
        Me.txt947Not111A.Size = New System.Drawing.Size(127, 22)
        Me.txt947Not111A.TabIndex = 45
        Me.txt947Not111A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txt947Not111A, "2. Loss if any to be ignored u/s 94(7) or 94(8) in case 111A not applicable")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txt947Not111A, "Text")
        '
        'txt947111A
        '
        Me.txt947111A.BackColor = System.Drawing.Color.White
        Me.txt947111A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txt947111A, "TextChanged")
        Me.txt947111A.Location = New System.Drawing.Point(1705, 513)
        Me.txt947111A.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txt947111A, True)
        Me.txt947111A.Name = "txt947111A"
        Me.txt947111A.Size = New System.Drawing.Size(127, 22)
        Me.txt947111A.TabIndex = 44
        Me.txt947111A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txt947111A, "1. Loss if any to be ignored u/s 94(7) or 94(8) in case 111A applicable")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txt947111A, "Text")
        '
        'Label12
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label12, "")
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(1219, 719)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label12, True)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(443, 41)
        Me.Label12.TabIndex = 43
        Me.Label12.Text = "5. Land Acquired by the Govt. exempt u/s. 10(37)"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label12, "")
        '
        'lblBuyback
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lblBuyback, "")
        Me.lblBuyback.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblBuyback.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBuyback.Location = New System.Drawing.Point(1219, 671)
        Me.lblBuyback.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lblBuyback, True)
        Me.lblBuyback.Name = "lblBuyback"
        Me.lblBuyback.Size = New System.Drawing.Size(457, 41)
        Me.lblBuyback.TabIndex = 42
        Me.lblBuyback.Text = "4. Income from Unlisted Shares Buy Back by the Company [Sec 10(34A)]"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lblBuyback, "")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label10, "")
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(1219, 633)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label10, True)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(362, 20)
        Me.Label10.TabIndex = 41
        Me.Label10.Text = "3. LTCG ( 0%)-Not Applicable from AY 2019-20"
        Me.ToolTip1.SetToolTip(Me.Label10, "Not Applicable from AY 2019-20")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label10, "")
        '
        'Label9
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label9, "")
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(1218, 562)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label9, True)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(458, 43)
        Me.Label9.TabIndex = 40
        Me.Label9.Text = "2. Loss if any to be ignored u/s 94(7) or 94(8) in case 111A not applicable"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label9, "")
        '
        'Label8
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label8, "")
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(1219, 506)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label8, True)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(479, 42)
        Me.Label8.TabIndex = 39
        Me.Label8.Text = "1. Loss if any to be ignored u/s 94(7) or 94(8) in case 111A applicable"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label8, "")
        '
        'txtAgriLandExempt
        '
        Me.txtAgriLandExempt.BackColor = System.Drawing.Color.White
        Me.txtAgriLandExempt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtAgriLandExempt, "TextChanged")
        Me.txtAgriLandExempt.Location = New System.Drawing.Point(1705, 760)
        Me.txtAgriLandExempt.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtAgriLandExempt, True)
        Me.txtAgriLandExempt.Name = "txtAgriLandExempt"
        Me.txtAgriLandExempt.Size = New System.Drawing.Size(127, 22)
        Me.txtAgriLandExempt.TabIndex = 38
        Me.txtAgriLandExempt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtAgriLandExempt, "Text")
        '
        'Label7
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label7, "")
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Maroon
        Me.Label7.Location = New System.Drawing.Point(1220, 760)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label7, True)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(472, 43)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "6. Gain Arising on Transfer of Agriculture Land Situated Beyond the Muncipal Corp" &
    "oration Limit  u/s 2(14)(Exempt)"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label7, "")
        '
        'grbOthers
        '
        Me.grbOthers.BackColor = System.Drawing.Color.Transparent
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbOthers, "")
        Me.grbOthers.Controls.Add(Me.sprCGSetOff)
        Me.grbOthers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbOthers.Location = New System.Drawing.Point(1637, 366)
        Me.grbOthers.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbOthers, True)
        Me.grbOthers.Name = "grbOthers"
        Me.grbOthers.Padding = New System.Windows.Forms.Padding(4)
        Me.grbOthers.Size = New System.Drawing.Size(108, 47)
        Me.grbOthers.TabIndex = 36
        Me.grbOthers.TabStop = False
        Me.grbOthers.Text = "Capital Gain Intra Head Setoff"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbOthers, "")
        Me.grbOthers.Visible = False
        '
        'sprCGSetOff
        '
        Me.sprCGSetOff.About = "3.0.2004.2005"
        Me.sprCGSetOff.AccessibleDescription = "sprCGSetOff, Sheet1, Row 0, Column 0, Loss to be set off"
        Me.sprCGSetOff.BackColor = System.Drawing.Color.Transparent
        Me.sprCGSetOff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprCGSetOff, "")
        Me.sprCGSetOff.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprCGSetOff.EditModeReplace = True
        Me.sprCGSetOff.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprCGSetOff.Location = New System.Drawing.Point(4, 24)
        Me.sprCGSetOff.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprCGSetOff, True)
        Me.sprCGSetOff.Name = "sprCGSetOff"
        Me.sprCGSetOff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprCGSetOff.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGSetOff_Sheet1})
        Me.sprCGSetOff.Size = New System.Drawing.Size(1450, 370)
        Me.sprCGSetOff.TabIndex = 36
        TipAppearance9.BackColor = System.Drawing.SystemColors.Info
        TipAppearance9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance9.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprCGSetOff.TextTipAppearance = TipAppearance9
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprCGSetOff, "")
        Me.sprCGSetOff.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprCGSetOff.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprCGSetOff_Sheet1
        '
        Me.sprCGSetOff_Sheet1.Reset()
        Me.sprCGSetOff_Sheet1.SheetName = "Sheet1"
        Me.sprCGSetOff_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprCGSetOff_Sheet1.ColumnCount = 10
        Me.sprCGSetOff_Sheet1.RowCount = 10
        Me.sprCGSetOff_Sheet1.Cells.Get(0, 0).ColumnSpan = 2
        Me.sprCGSetOff_Sheet1.Cells.Get(0, 0).Value = "Loss to be set off"
        Me.sprCGSetOff_Sheet1.Cells.Get(0, 9).BackColor = System.Drawing.Color.Transparent
        Me.sprCGSetOff_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(1, 0).Value = "Short Term Capital Gain @ 15 %"
        Me.sprCGSetOff_Sheet1.Cells.Get(1, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(1, 2).BackColor = System.Drawing.Color.Transparent
        Me.sprCGSetOff_Sheet1.Cells.Get(1, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(1, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(1, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(1, 5).BackColor = System.Drawing.Color.Transparent
        Me.sprCGSetOff_Sheet1.Cells.Get(1, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCGSetOff_Sheet1.Cells.Get(1, 6).BackColor = System.Drawing.Color.Transparent
        Me.sprCGSetOff_Sheet1.Cells.Get(1, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(1, 8).BackColor = System.Drawing.Color.Transparent
        Me.sprCGSetOff_Sheet1.Cells.Get(1, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(1, 9).Formula = "RC[-8]-RC[-7]-RC[-6]-RC[-6]-RC[-5]-RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCGSetOff_Sheet1.Cells.Get(1, 9).Value = 0R
        Me.sprCGSetOff_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(2, 0).Value = "Short Term Capital Gain @ 30 %"
        Me.sprCGSetOff_Sheet1.Cells.Get(2, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(2, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(2, 3).BackColor = System.Drawing.Color.Transparent
        Me.sprCGSetOff_Sheet1.Cells.Get(2, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(2, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(2, 5).BackColor = System.Drawing.Color.Transparent
        Me.sprCGSetOff_Sheet1.Cells.Get(2, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCGSetOff_Sheet1.Cells.Get(2, 6).BackColor = System.Drawing.Color.Transparent
        Me.sprCGSetOff_Sheet1.Cells.Get(2, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(2, 8).BackColor = System.Drawing.Color.Transparent
        Me.sprCGSetOff_Sheet1.Cells.Get(2, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCGSetOff_Sheet1.Cells.Get(2, 9).Formula = "RC[-8]-RC[-7]-RC[-6]-RC[-6]-RC[-5]-RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCGSetOff_Sheet1.Cells.Get(2, 9).Value = 0R
        Me.sprCGSetOff_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(3, 0).Value = "Short Term Capital Gain @ App."
        Me.sprCGSetOff_Sheet1.Cells.Get(3, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(3, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(3, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(3, 4).BackColor = System.Drawing.Color.Transparent
        Me.sprCGSetOff_Sheet1.Cells.Get(3, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(3, 5).BackColor = System.Drawing.Color.Transparent
        Me.sprCGSetOff_Sheet1.Cells.Get(3, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCGSetOff_Sheet1.Cells.Get(3, 6).BackColor = System.Drawing.Color.Transparent
        Me.sprCGSetOff_Sheet1.Cells.Get(3, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(3, 8).BackColor = System.Drawing.Color.Transparent
        Me.sprCGSetOff_Sheet1.Cells.Get(3, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCGSetOff_Sheet1.Cells.Get(3, 9).Formula = "RC[-8]-RC[-7]-RC[-6]-RC[-6]-RC[-5]-RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCGSetOff_Sheet1.Cells.Get(3, 9).Value = 0R
        Me.sprCGSetOff_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(4, 0).Value = "Long Term Capital Gain @ 10%"
        Me.sprCGSetOff_Sheet1.Cells.Get(4, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(4, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(4, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(4, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(4, 5).BackColor = System.Drawing.Color.Transparent
        Me.sprCGSetOff_Sheet1.Cells.Get(4, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCGSetOff_Sheet1.Cells.Get(4, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(4, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCGSetOff_Sheet1.Cells.Get(4, 9).Formula = "RC[-8]-RC[-7]-RC[-6]-RC[-6]-RC[-5]-RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCGSetOff_Sheet1.Cells.Get(4, 9).Value = 0R
        Me.sprCGSetOff_Sheet1.Cells.Get(5, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(5, 0).Value = "Long Term Capital Gain @20%"
        Me.sprCGSetOff_Sheet1.Cells.Get(5, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(5, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(5, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(5, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(5, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCGSetOff_Sheet1.Cells.Get(5, 6).BackColor = System.Drawing.Color.Transparent
        Me.sprCGSetOff_Sheet1.Cells.Get(5, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(5, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCGSetOff_Sheet1.Cells.Get(5, 9).Formula = "RC[-8]-RC[-7]-RC[-6]-RC[-6]-RC[-5]-RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCGSetOff_Sheet1.Cells.Get(5, 9).Value = 0R
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 0).ForeColor = System.Drawing.Color.Maroon
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 0).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 0).Value = "Short Term Capital Gain @ 20 %"
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 1).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 2).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 3).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 4).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 5).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 6).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 7).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 8).BackColor = System.Drawing.Color.Transparent
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 8).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 9).Formula = "RC[-8]-RC[-7]-RC[-6]-RC[-6]-RC[-5]-RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 9).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 9).Value = 0R
        Me.sprCGSetOff_Sheet1.Cells.Get(7, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(7, 0).ForeColor = System.Drawing.Color.Maroon
        Me.sprCGSetOff_Sheet1.Cells.Get(7, 0).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(7, 0).Value = "Long Term Capital Gain @ 12.5 %"
        Me.sprCGSetOff_Sheet1.Cells.Get(7, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)

    End Sub
End Class
