Partial Class frmCapitalGain19
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCapitalGain19))
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType20 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType21 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType22 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType23 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim LineBorder1 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, False, True)
        NumberCellType16.DecimalPlaces = 0
        NumberCellType16.MaximumValue = 99999999999999.0R
        NumberCellType16.MinimumValue = -99999999999999.0R
        NumberCellType16.ShowSeparator = True
        Me.sprInvestmentDetails_Sheet1.Columns.Get(2).CellType = NumberCellType16
        Me.sprInvestmentDetails_Sheet1.Columns.Get(2).Label = "Investment (Rs.)"
        Me.sprInvestmentDetails_Sheet1.Columns.Get(2).Width = 115.0!
        NumberCellType17.DecimalPlaces = 0
        NumberCellType17.MaximumValue = 99999999999999.0R
        NumberCellType17.MinimumValue = -99999999999999.0R
        NumberCellType17.ShowSeparator = True
        Me.sprInvestmentDetails_Sheet1.Columns.Get(3).CellType = NumberCellType17
        Me.sprInvestmentDetails_Sheet1.Columns.Get(3).Label = "Exemption (Rs.)"
        Me.sprInvestmentDetails_Sheet1.Columns.Get(3).Width = 112.0!
        Me.sprInvestmentDetails_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprInvestmentDetails_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprInvestmentDetails_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprInvestmentDetails_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprInvestmentDetails_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprInvestmentDetails_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprInvestmentDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'lnkExcel
        '
        Me.lnkExcel.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lnkExcel, "")
        Me.lnkExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkExcel.Location = New System.Drawing.Point(1020, 10)
        Me.lnkExcel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lnkExcel, True)
        Me.lnkExcel.Name = "lnkExcel"
        Me.lnkExcel.Size = New System.Drawing.Size(118, 17)
        Me.lnkExcel.TabIndex = 292
        Me.lnkExcel.TabStop = True
        Me.lnkExcel.Text = "Excel Template"
        Me.ToolTip1.SetToolTip(Me.lnkExcel, "Click here to Download Excel Template")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lnkExcel, "")
        '
        'picPreviousData
        '
        Me.picPreviousData.BackgroundImage = My.Resources.Resources.PreviousYear
        Me.picPreviousData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picPreviousData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.picPreviousData, "")
        Me.picPreviousData.Location = New System.Drawing.Point(369, 4)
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
        Me.sprExcel.Location = New System.Drawing.Point(1351, 108)
        Me.sprExcel.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprExcel, True)
        Me.sprExcel.Name = "sprExcel"
        Me.sprExcel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprExcel.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprExcel_Sheet1})
        Me.sprExcel.Size = New System.Drawing.Size(172, 57)
        Me.sprExcel.TabIndex = 289
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprExcel.TextTipAppearance = TipAppearance2
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprExcel, "")
        Me.sprExcel.Visible = False
        Me.sprExcel.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprExcel_Sheet1
        '
        Me.sprExcel_Sheet1.Reset()
        Me.sprExcel_Sheet1.SheetName = "Sheet1"
        Me.sprExcel_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprExcel_Sheet1.ColumnCount = 8
        Me.sprExcel_Sheet1.RowCount = 1
        Me.sprExcel_Sheet1.Columns.Get(0).CellType = TextCellType7
        Me.sprExcel_Sheet1.Columns.Get(1).CellType = TextCellType8
        Me.sprExcel_Sheet1.Columns.Get(2).CellType = TextCellType9
        Me.sprExcel_Sheet1.Columns.Get(3).CellType = TextCellType10
        Me.sprExcel_Sheet1.Columns.Get(4).CellType = TextCellType11
        Me.sprExcel_Sheet1.Columns.Get(5).CellType = TextCellType12
        Me.sprExcel_Sheet1.Columns.Get(6).CellType = TextCellType13
        Me.sprExcel_Sheet1.Columns.Get(7).CellType = TextCellType14
        CType(Me.sprExcel_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprExcel_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'picExport
        '
        Me.picExport.BackgroundImage = My.Resources.Resources.Import1
        Me.picExport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picExport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.picExport, "")
        Me.picExport.Location = New System.Drawing.Point(409, 4)
        Me.picExport.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.picExport, True)
        Me.picExport.Name = "picExport"
        Me.picExport.Size = New System.Drawing.Size(34, 24)
        Me.picExport.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picExport.TabIndex = 288
        Me.picExport.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picExport, "Import Data from Excel file .")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.picExport, "")
        '
        'picPrint
        '
        Me.picPrint.BackgroundImage = CType(resources.GetObject("picPrint.BackgroundImage"), System.Drawing.Image)
        Me.picPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picPrint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.picPrint, "")
        Me.picPrint.Location = New System.Drawing.Point(328, 4)
        Me.picPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.picPrint, True)
        Me.picPrint.Name = "picPrint"
        Me.picPrint.Size = New System.Drawing.Size(34, 24)
        Me.picPrint.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picPrint.TabIndex = 287
        Me.picPrint.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picPrint, "Print Sheet")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.picPrint, "")
        '
        'PicPreview
        '
        Me.PicPreview.BackgroundImage = CType(resources.GetObject("PicPreview.BackgroundImage"), System.Drawing.Image)
        Me.PicPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.PicPreview, "")
        Me.PicPreview.Location = New System.Drawing.Point(288, 4)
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
        Me.chkCGDetailsAnnux.Location = New System.Drawing.Point(1341, 6)
        Me.chkCGDetailsAnnux.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkCGDetailsAnnux, True)
        Me.chkCGDetailsAnnux.Name = "chkCGDetailsAnnux"
        Me.chkCGDetailsAnnux.Size = New System.Drawing.Size(123, 21)
        Me.chkCGDetailsAnnux.TabIndex = 49
        Me.chkCGDetailsAnnux.Text = "Print &Annexure"
        Me.ToolTip1.SetToolTip(Me.chkCGDetailsAnnux, "Print Capital Gain worksheet as Annexure instead of presenting in Statement of In" & _
        "come")
        Me.chkCGDetailsAnnux.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkCGDetailsAnnux, "Checked")
        '
        'txtLanAcquir
        '
        Me.txtLanAcquir.BackColor = System.Drawing.Color.White
        Me.txtLanAcquir.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtLanAcquir, "TextChanged")
        Me.txtLanAcquir.Location = New System.Drawing.Point(1133, 862)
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
        Me.txtBuyBcakShares.Location = New System.Drawing.Point(1133, 815)
        Me.txtBuyBcakShares.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtBuyBcakShares, True)
        Me.txtBuyBcakShares.Name = "txtBuyBcakShares"
        Me.txtBuyBcakShares.Size = New System.Drawing.Size(127, 22)
        Me.txtBuyBcakShares.TabIndex = 47
        Me.txtBuyBcakShares.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtBuyBcakShares, "4. Income from Unlisted Shares Buy Back by the Company [Sec 10(34A)]")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtBuyBcakShares, "Text")
        '
        'txtLTCGExemptCalculated
        '
        Me.txtLTCGExemptCalculated.BackColor = System.Drawing.Color.White
        Me.txtLTCGExemptCalculated.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtLTCGExemptCalculated, "TextChanged")
        Me.txtLTCGExemptCalculated.Location = New System.Drawing.Point(1133, 748)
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
        Me.txt947Not111A.Location = New System.Drawing.Point(1133, 719)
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
        Me.txt947111A.Location = New System.Drawing.Point(1133, 658)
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
        Me.Label12.Location = New System.Drawing.Point(1016, 841)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label12, True)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(315, 41)
        Me.Label12.TabIndex = 43
        Me.Label12.Text = "5. Land Acquired by the Govt. exempt u/s. 10(37)"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label12, "")
        '
        'lblBuyback
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lblBuyback, "")
        Me.lblBuyback.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblBuyback.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBuyback.Location = New System.Drawing.Point(1017, 775)
        Me.lblBuyback.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lblBuyback, True)
        Me.lblBuyback.Name = "lblBuyback"
        Me.lblBuyback.Size = New System.Drawing.Size(337, 41)
        Me.lblBuyback.TabIndex = 42
        Me.lblBuyback.Text = "4. Income from Unlisted Shares Buy Back by the Company [Sec 10(34A)]"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lblBuyback, "")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label10, "")
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(1016, 750)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label10, True)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(118, 20)
        Me.Label10.TabIndex = 41
        Me.Label10.Text = "3. LTCG ( 0%)"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label10, "")
        '
        'Label9
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label9, "")
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(1016, 679)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label9, True)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(309, 43)
        Me.Label9.TabIndex = 40
        Me.Label9.Text = "2. Loss if any to be ignored u/s 94(7) or 94(8) in case 111A not applicable"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label9, "")
        '
        'Label8
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label8, "")
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(1016, 619)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label8, True)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(309, 42)
        Me.Label8.TabIndex = 39
        Me.Label8.Text = "1. Loss if any to be ignored u/s 94(7) or 94(8) in case 111A applicable"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label8, "")
        '
        'txtAgriLandExempt
        '
        Me.txtAgriLandExempt.BackColor = System.Drawing.Color.White
        Me.txtAgriLandExempt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtAgriLandExempt, "TextChanged")
        Me.txtAgriLandExempt.Location = New System.Drawing.Point(867, 865)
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
        Me.Label7.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label7, "")
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Maroon
        Me.Label7.Location = New System.Drawing.Point(8, 870)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label7, True)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(821, 17)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "Gain Arising on Transfer of Agriculture Land Situated Beyond the Muncipal Corpora" & _
    "tion Limit  u/s 2(14)(Exempt)"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label7, "")
        '
        'grbOthers
        '
        Me.grbOthers.BackColor = System.Drawing.Color.Transparent
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbOthers, "")
        Me.grbOthers.Controls.Add(Me.sprCGSetOff)
        Me.grbOthers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbOthers.Location = New System.Drawing.Point(1359, 575)
        Me.grbOthers.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbOthers, True)
        Me.grbOthers.Name = "grbOthers"
        Me.grbOthers.Padding = New System.Windows.Forms.Padding(4)
        Me.grbOthers.Size = New System.Drawing.Size(177, 36)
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
        Me.sprCGSetOff.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprCGSetOff.Location = New System.Drawing.Point(4, 20)
        Me.sprCGSetOff.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprCGSetOff, True)
        Me.sprCGSetOff.Name = "sprCGSetOff"
        Me.sprCGSetOff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprCGSetOff.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGSetOff_Sheet1})
        Me.sprCGSetOff.Size = New System.Drawing.Size(1203, 270)
        Me.sprCGSetOff.TabIndex = 36
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprCGSetOff.TextTipAppearance = TipAppearance3
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprCGSetOff, "")
        Me.sprCGSetOff.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprCGSetOff.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprCGSetOff_Sheet1
        '
        Me.sprCGSetOff_Sheet1.Reset()
        Me.sprCGSetOff_Sheet1.SheetName = "Sheet1"
        Me.sprCGSetOff_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprCGSetOff_Sheet1.ColumnCount = 8
        Me.sprCGSetOff_Sheet1.RowCount = 8
        Me.sprCGSetOff_Sheet1.Cells.Get(0, 0).ColumnSpan = 2
        Me.sprCGSetOff_Sheet1.Cells.Get(0, 0).Value = "Loss to be set off"
        Me.sprCGSetOff_Sheet1.Cells.Get(0, 7).BackColor = System.Drawing.Color.Transparent
        Me.sprCGSetOff_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.sprCGSetOff_Sheet1.Cells.Get(1, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(1, 7).Formula = "RC[-6]-RC[-5]-RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCGSetOff_Sheet1.Cells.Get(1, 7).Value = 0.0R
        Me.sprCGSetOff_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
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
        Me.sprCGSetOff_Sheet1.Cells.Get(2, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCGSetOff_Sheet1.Cells.Get(2, 7).Formula = "RC[-6]-RC[-5]-RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCGSetOff_Sheet1.Cells.Get(2, 7).Value = 0.0R
        Me.sprCGSetOff_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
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
        Me.sprCGSetOff_Sheet1.Cells.Get(3, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCGSetOff_Sheet1.Cells.Get(3, 7).Formula = "RC[-6]-RC[-5]-RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCGSetOff_Sheet1.Cells.Get(3, 7).Value = 0.0R
        Me.sprCGSetOff_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(4, 0).Value = "Long Term Capital Gain @ 10%"
        Me.sprCGSetOff_Sheet1.Cells.Get(4, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(4, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(4, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(4, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(4, 5).BackColor = System.Drawing.Color.Transparent
        Me.sprCGSetOff_Sheet1.Cells.Get(4, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCGSetOff_Sheet1.Cells.Get(4, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(4, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCGSetOff_Sheet1.Cells.Get(4, 7).Formula = "RC[-6]-RC[-5]-RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCGSetOff_Sheet1.Cells.Get(4, 7).Value = 0.0R
        Me.sprCGSetOff_Sheet1.Cells.Get(5, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(5, 0).Value = "Long Term Capital Gain @20@"
        Me.sprCGSetOff_Sheet1.Cells.Get(5, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(5, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(5, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(5, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(5, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCGSetOff_Sheet1.Cells.Get(5, 6).BackColor = System.Drawing.Color.Transparent
        Me.sprCGSetOff_Sheet1.Cells.Get(5, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(5, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCGSetOff_Sheet1.Cells.Get(5, 7).Formula = "RC[-6]-RC[-5]-RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCGSetOff_Sheet1.Cells.Get(5, 7).Value = 0.0R
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 0).ColumnSpan = 2
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 0).Value = "Total Loss set off "
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 1).Locked = False
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 2).Formula = "SUM(R[-5]C:R[-1]C)"
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 2).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 2).Value = 0.0R
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 3).Formula = "SUM(R[-5]C:R[-1]C)"
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 3).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 3).Value = 0.0R
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 4).Formula = "SUM(R[-5]C:R[-1]C)"
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 4).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 4).Value = 0.0R
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 5).Formula = "SUM(R[-5]C:R[-1]C)"
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 5).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 5).Value = 0.0R
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 6).Formula = "SUM(R[-5]C:R[-1]C)"
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 6).Value = 0.0R
        Me.sprCGSetOff_Sheet1.Cells.Get(6, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(7, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCGSetOff_Sheet1.Cells.Get(7, 0).Value = "Loss remaining after set off "
        Me.sprCGSetOff_Sheet1.Cells.Get(7, 2).Formula = "R[-7]C-R[-1]C"
        Me.sprCGSetOff_Sheet1.Cells.Get(7, 2).Value = 0.0R
        Me.sprCGSetOff_Sheet1.Cells.Get(7, 3).Formula = "R[-7]C-R[-1]C"
        Me.sprCGSetOff_Sheet1.Cells.Get(7, 3).Value = 0.0R
        Me.sprCGSetOff_Sheet1.Cells.Get(7, 4).Formula = "R[-7]C-R[-1]C"
        Me.sprCGSetOff_Sheet1.Cells.Get(7, 4).Value = 0.0R
        Me.sprCGSetOff_Sheet1.Cells.Get(7, 5).Formula = "R[-7]C-R[-1]C"
        Me.sprCGSetOff_Sheet1.Cells.Get(7, 5).Value = 0.0R
        Me.sprCGSetOff_Sheet1.Cells.Get(7, 6).Formula = "R[-7]C-R[-1]C"
        Me.sprCGSetOff_Sheet1.Cells.Get(7, 6).Value = 0.0R
        Me.sprCGSetOff_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Type of Capital Gain"
        Me.sprCGSetOff_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Capital Gain"
        Me.sprCGSetOff_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "STCG Loss @ 15%"
        Me.sprCGSetOff_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "STCG Loss @30%"
        Me.sprCGSetOff_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "STCG App."
        Me.sprCGSetOff_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "LTCG Loss@10%"
        Me.sprCGSetOff_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "LTCG Loss@20%"
        Me.sprCGSetOff_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Capital Gains after Set off"
        Me.sprCGSetOff_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCGSetOff_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprCGSetOff_Sheet1.ColumnHeader.Rows.Get(0).Height = 31.0!
        Me.sprCGSetOff_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprCGSetOff_Sheet1.Columns.Get(0).Label = "Type of Capital Gain"
        Me.sprCGSetOff_Sheet1.Columns.Get(0).Locked = False
        Me.sprCGSetOff_Sheet1.Columns.Get(0).Width = 196.0!
        Me.sprCGSetOff_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.White
        NumberCellType18.DecimalPlaces = 0
        NumberCellType18.MaximumValue = 99999999999999.0R
        NumberCellType18.MinimumValue = -99999999999999.0R
        Me.sprCGSetOff_Sheet1.Columns.Get(1).CellType = NumberCellType18
        Me.sprCGSetOff_Sheet1.Columns.Get(1).Label = "Capital Gain"
        Me.sprCGSetOff_Sheet1.Columns.Get(1).Width = 106.0!
        Me.sprCGSetOff_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.White
        NumberCellType19.DecimalPlaces = 0
        NumberCellType19.MaximumValue = 99999999999999.0R
        NumberCellType19.MinimumValue = -99999999999999.0R
        Me.sprCGSetOff_Sheet1.Columns.Get(2).CellType = NumberCellType19
        Me.sprCGSetOff_Sheet1.Columns.Get(2).Label = "STCG Loss @ 15%"
        Me.sprCGSetOff_Sheet1.Columns.Get(2).Width = 109.0!
        Me.sprCGSetOff_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.White
        NumberCellType20.DecimalPlaces = 0
        NumberCellType20.MaximumValue = 99999999999999.0R
        NumberCellType20.MinimumValue = -99999999999999.0R
        Me.sprCGSetOff_Sheet1.Columns.Get(3).CellType = NumberCellType20
        Me.sprCGSetOff_Sheet1.Columns.Get(3).Label = "STCG Loss @30%"
        Me.sprCGSetOff_Sheet1.Columns.Get(3).Width = 109.0!
        Me.sprCGSetOff_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.White
        NumberCellType21.DecimalPlaces = 0
        NumberCellType21.MaximumValue = 99999999999999.0R
        NumberCellType21.MinimumValue = -99999999999999.0R
        Me.sprCGSetOff_Sheet1.Columns.Get(4).CellType = NumberCellType21
        Me.sprCGSetOff_Sheet1.Columns.Get(4).Label = "STCG App."
        Me.sprCGSetOff_Sheet1.Columns.Get(4).Width = 84.0!
        Me.sprCGSetOff_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.White
        NumberCellType22.DecimalPlaces = 0
        NumberCellType22.MaximumValue = 99999999999999.0R
        NumberCellType22.MinimumValue = -99999999999999.0R
        Me.sprCGSetOff_Sheet1.Columns.Get(5).CellType = NumberCellType22
        Me.sprCGSetOff_Sheet1.Columns.Get(5).Label = "LTCG Loss@10%"
        Me.sprCGSetOff_Sheet1.Columns.Get(5).Width = 93.0!
        Me.sprCGSetOff_Sheet1.Columns.Get(6).BackColor = System.Drawing.Color.White
        Me.sprCGSetOff_Sheet1.Columns.Get(6).Label = "LTCG Loss@20%"
        Me.sprCGSetOff_Sheet1.Columns.Get(6).Width = 93.0!
        Me.sprCGSetOff_Sheet1.Columns.Get(7).BackColor = System.Drawing.Color.White
        NumberCellType23.DecimalPlaces = 0
        NumberCellType23.MaximumValue = 99999999999999.0R
        NumberCellType23.MinimumValue = -99999999999999.0R
        Me.sprCGSetOff_Sheet1.Columns.Get(7).CellType = NumberCellType23
        Me.sprCGSetOff_Sheet1.Columns.Get(7).Label = "Capital Gains after Set off"
        Me.sprCGSetOff_Sheet1.Columns.Get(7).Width = 105.0!
        Me.sprCGSetOff_Sheet1.FrozenColumnCount = 1
        Me.sprCGSetOff_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprCGSetOff_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprCGSetOff_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCGSetOff_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprCGSetOff_Sheet1.RowHeader.Visible = False
        Me.sprCGSetOff_Sheet1.Rows.Get(0).Border = LineBorder1
        Me.sprCGSetOff_Sheet1.Rows.Get(0).Height = 25.0!
        Me.sprCGSetOff_Sheet1.Rows.Get(0).Locked = True
        Me.sprCGSetOff_Sheet1.Rows.Get(1).Height = 23.0!
        Me.sprCGSetOff_Sheet1.Rows.Get(1).Locked = True
        Me.sprCGSetOff_Sheet1.Rows.Get(2).Height = 23.0!
        Me.sprCGSetOff_Sheet1.Rows.Get(2).Locked = True
        Me.sprCGSetOff_Sheet1.Rows.Get(3).Height = 23.0!
        Me.sprCGSetOff_Sheet1.Rows.Get(3).Locked = True
        Me.sprCGSetOff_Sheet1.Rows.Get(4).Height = 23.0!
        Me.sprCGSetOff_Sheet1.Rows.Get(4).Locked = True
        Me.sprCGSetOff_Sheet1.Rows.Get(5).Height = 23.0!
        Me.sprCGSetOff_Sheet1.Rows.Get(5).Locked = False
        Me.sprCGSetOff_Sheet1.Rows.Get(6).BackColor = System.Drawing.Color.Transparent
        Me.sprCGSetOff_Sheet1.Rows.Get(6).Height = 23.0!
        Me.sprCGSetOff_Sheet1.Rows.Get(7).BackColor = System.Drawing.Color.Transparent
        Me.sprCGSetOff_Sheet1.Rows.Get(7).Height = 27.0!
        Me.sprCGSetOff_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprCGSetOff.SetViewportLeftColumn(0, 0, 1)
        Me.sprCGSetOff.SetActiveViewport(0, 0, -1)
        '
        'Panel2
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Panel2, "")
        Me.Panel2.Controls.Add(Me.picNext)
        Me.Panel2.Controls.Add(Me.grbCrtl)
        Me.Panel2.Controls.Add(Me.btnCGOthers)
        Me.Panel2.Controls.Add(Me.TStButom)
        Me.Panel2.Controls.Add(Me.btnDeemedCapital)
        Me.Panel2.Controls.Add(Me.txtSTCGTotal)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.txtLTCGTotal)
        Me.Panel2.Controls.Add(Me.PicReferesh)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 918)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Panel2, True)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1967, 52)
        Me.Panel2.TabIndex = 30
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Panel2, "")
        '
        'picNext
        '
        Me.picNext.BackgroundImage = CType(resources.GetObject("picNext.BackgroundImage"), System.Drawing.Image)
        Me.picNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.picNext, "")
        Me.picNext.Location = New System.Drawing.Point(4, 4)
        Me.picNext.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.picNext, True)
        Me.picNext.Name = "picNext"
        Me.picNext.Size = New System.Drawing.Size(44, 37)
        Me.picNext.TabIndex = 67
        Me.picNext.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picNext, "Click here for Income head menu")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.picNext, "")
        '
        'grbCrtl
        '
        Me.grbCrtl.BackColor = System.Drawing.Color.Transparent
        Me.grbCrtl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbCrtl, "")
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
        Me.grbCrtl.Location = New System.Drawing.Point(55, -5)
        Me.grbCrtl.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbCrtl, True)
        Me.grbCrtl.Name = "grbCrtl"
        Me.grbCrtl.Padding = New System.Windows.Forms.Padding(4)
        Me.grbCrtl.Size = New System.Drawing.Size(10, 57)
        Me.grbCrtl.TabIndex = 50
        Me.grbCrtl.TabStop = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbCrtl, "")
        Me.grbCrtl.Visible = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label35, "")
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(596, 23)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label35, True)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(100, 18)
        Me.Label35.TabIndex = 315
        Me.Label35.Text = "Capital Gain"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label35, "")
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label34, "")
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(955, 25)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label34, True)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(84, 18)
        Me.Label34.TabIndex = 314
        Me.Label34.Text = "Deduction"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label34, "")
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label33, "")
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(772, 23)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label33, True)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(109, 18)
        Me.Label33.TabIndex = 313
        Me.Label33.Text = "Other Source"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label33, "")
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label32, "")
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(1116, 25)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label32, True)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(83, 18)
        Me.Label32.TabIndex = 312
        Me.Label32.Text = "Tax Detail"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label32, "")
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label31, "")
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(389, 23)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label31, True)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(137, 18)
        Me.Label31.TabIndex = 311
        Me.Label31.Text = "Business Income"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label31, "")
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label30, "")
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(193, 23)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label30, True)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(126, 18)
        Me.Label30.TabIndex = 310
        Me.Label30.Text = "House Property"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label30, "")
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label28, "")
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(75, 23)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label28, True)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(55, 18)
        Me.Label28.TabIndex = 309
        Me.Label28.Text = "Salary"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label28, "")
        '
        'btnSalary
        '
        Me.btnSalary.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnSalary, "")
        Me.btnSalary.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalary.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalary.Location = New System.Drawing.Point(24, 18)
        Me.btnSalary.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnSalary, True)
        Me.btnSalary.Name = "btnSalary"
        Me.btnSalary.Size = New System.Drawing.Size(47, 27)
        Me.btnSalary.TabIndex = 32
        Me.btnSalary.Text = "F6"
        Me.btnSalary.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnSalary, "")
        '
        'btnHP
        '
        Me.btnHP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnHP, "")
        Me.btnHP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHP.Location = New System.Drawing.Point(144, 18)
        Me.btnHP.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnHP, True)
        Me.btnHP.Name = "btnHP"
        Me.btnHP.Size = New System.Drawing.Size(47, 27)
        Me.btnHP.TabIndex = 31
        Me.btnHP.Text = "F7"
        Me.btnHP.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnHP, "")
        '
        'btnBusiness
        '
        Me.btnBusiness.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnBusiness, "")
        Me.btnBusiness.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusiness.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBusiness.Location = New System.Drawing.Point(337, 18)
        Me.btnBusiness.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnBusiness, True)
        Me.btnBusiness.Name = "btnBusiness"
        Me.btnBusiness.Size = New System.Drawing.Size(47, 27)
        Me.btnBusiness.TabIndex = 30
        Me.btnBusiness.Text = "F8"
        Me.btnBusiness.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnBusiness, "")
        '
        'btnCG
        '
        Me.btnCG.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnCG, "")
        Me.btnCG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCG.Location = New System.Drawing.Point(548, 18)
        Me.btnCG.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnCG, True)
        Me.btnCG.Name = "btnCG"
        Me.btnCG.Size = New System.Drawing.Size(47, 27)
        Me.btnCG.TabIndex = 29
        Me.btnCG.Text = "F9"
        Me.btnCG.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnCG, "")
        '
        'btnTaxDetails
        '
        Me.btnTaxDetails.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnTaxDetails, "")
        Me.btnTaxDetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTaxDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTaxDetails.Location = New System.Drawing.Point(1056, 18)
    End Sub

End Class
