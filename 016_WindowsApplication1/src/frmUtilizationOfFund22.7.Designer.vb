Partial Class frmUtilizationOfFund22
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUtilizationOfFund22))
        Dim CustomMaskCellType48 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType298 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType101 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType299 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType300 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType301 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType302 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType303 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType304 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType305 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType306 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType307 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType308 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance87 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType102 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType309 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance88 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ButtonCellType40 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NumberCellType310 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Purpose of accumulation"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Amount applied for charitable/ religious purposes upto the beginning of the previ" & "ous year"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Balance to be applied (2-4)"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Amounts applied for charitable or religious or scientific or social science or sta" & "tistical research purpose during the previous year out of previous years’ accumul" & "ation"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 6).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Amount applied for purposes other than the purpose for which such accumulation w" & "as made (if applicable)"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 7).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Amount credited or paid to any trust or institution registered u/s 12AA/12AB or a" & "pproved under subclauses (iv)/(v)/(vi)/(via) of clause (23C) of section 10 (if a" & "pplicable)"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 8).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Balance amount available for application" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(9) = (5) - (6) – (7) - (8)"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 9).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Amount invested or deposited in the modes specified in section 11(5) out of 9"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Amount invested or deposited in the modes other than specified in section 11(5) o" & "ut of 9 (if applicable)"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Amount which is not utilized during the period of accumulation (if applicable)"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "Amount deemed to be income within meaning of subsection (3) of section 11 (if appl" & "icable) 13=(7)+(8)+(11)+(12)"
        CType(Me.sprAccumulated_Sheet1.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        Me.sprAccumulated_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAccumulated_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAccumulated_Sheet1.ColumnHeader.Rows.Get(0).Height = 163.0!
        CType(Me.sprAccumulated_Sheet1.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        CustomMaskCellType48.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        CustomMaskCellType48.Mask = "####-##"
        Me.sprAccumulated_Sheet1.Columns.Get(0).CellType = CustomMaskCellType48
        Me.sprAccumulated_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.sprAccumulated_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAccumulated_Sheet1.Columns.Get(0).Locked = True
        Me.sprAccumulated_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprAccumulated_Sheet1.Columns.Get(0).Width = 86.0!
        NumberCellType298.DecimalPlaces = 0
        NumberCellType298.DecimalSeparator = "."
        NumberCellType298.MaximumValue = 99999999999999.0R
        NumberCellType298.MinimumValue = -99999999999999.0R
        NumberCellType298.Separator = ","
        Me.sprAccumulated_Sheet1.Columns.Get(1).CellType = NumberCellType298
        Me.sprAccumulated_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprAccumulated_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprAccumulated_Sheet1.Columns.Get(1).Width = 98.0!
        TextCellType101.MaxLength = 5000
        TextCellType101.Multiline = True
        TextCellType101.WordWrap = True
        Me.sprAccumulated_Sheet1.Columns.Get(2).CellType = TextCellType101
        Me.sprAccumulated_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAccumulated_Sheet1.Columns.Get(2).Width = 130.0!
        NumberCellType299.DecimalPlaces = 0
        NumberCellType299.MaximumValue = 99999999999999.0R
        NumberCellType299.MinimumValue = -99999999999999.0R
        Me.sprAccumulated_Sheet1.Columns.Get(3).CellType = NumberCellType299
        Me.sprAccumulated_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAccumulated_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprAccumulated_Sheet1.Columns.Get(3).Width = 117.0!
        Me.sprAccumulated_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.Transparent
        NumberCellType300.DecimalPlaces = 0
        NumberCellType300.MaximumValue = 99999999999999.0R
        NumberCellType300.MinimumValue = -99999999999999.0R
        Me.sprAccumulated_Sheet1.Columns.Get(4).CellType = NumberCellType300
        Me.sprAccumulated_Sheet1.Columns.Get(4).Formula = "RC[-3]-RC[-1]"
        Me.sprAccumulated_Sheet1.Columns.Get(4).Locked = True
        Me.sprAccumulated_Sheet1.Columns.Get(4).Width = 97.0!
        NumberCellType301.DecimalPlaces = 0
        NumberCellType301.MaximumValue = 99999999999999.0R
        NumberCellType301.MinimumValue = -99999999999999.0R
        Me.sprAccumulated_Sheet1.Columns.Get(5).CellType = NumberCellType301
        Me.sprAccumulated_Sheet1.Columns.Get(5).Width = 151.0!
        NumberCellType302.DecimalPlaces = 0
        NumberCellType302.MaximumValue = 99999999999999.0R
        NumberCellType302.MinimumValue = -99999999999999.0R
        Me.sprAccumulated_Sheet1.Columns.Get(6).CellType = NumberCellType302
        Me.sprAccumulated_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprAccumulated_Sheet1.Columns.Get(6).Width = 106.0!
        NumberCellType303.DecimalPlaces = 0
        NumberCellType303.MaximumValue = 99999999999999.0R
        NumberCellType303.MinimumValue = -99999999999999.0R
        Me.sprAccumulated_Sheet1.Columns.Get(7).CellType = NumberCellType303
        Me.sprAccumulated_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprAccumulated_Sheet1.Columns.Get(7).Width = 177.0!
        Me.sprAccumulated_Sheet1.Columns.Get(8).BackColor = System.Drawing.Color.Transparent
        NumberCellType304.DecimalPlaces = 0
        NumberCellType304.MaximumValue = 99999999999999.0R
        NumberCellType304.MinimumValue = -99999999999999.0R
        Me.sprAccumulated_Sheet1.Columns.Get(8).CellType = NumberCellType304
        Me.sprAccumulated_Sheet1.Columns.Get(8).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprAccumulated_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprAccumulated_Sheet1.Columns.Get(8).Locked = True
        Me.sprAccumulated_Sheet1.Columns.Get(8).Width = 99.0!
        NumberCellType305.DecimalPlaces = 0
        NumberCellType305.MaximumValue = 99999999999999.0R
        NumberCellType305.MinimumValue = -99999999999999.0R
        Me.sprAccumulated_Sheet1.Columns.Get(9).CellType = NumberCellType305
        Me.sprAccumulated_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprAccumulated_Sheet1.Columns.Get(9).Width = 101.0!
        NumberCellType306.DecimalPlaces = 0
        NumberCellType306.MaximumValue = 99999999999999.0R
        NumberCellType306.MinimumValue = -99999999999999.0R
        Me.sprAccumulated_Sheet1.Columns.Get(10).CellType = NumberCellType306
        Me.sprAccumulated_Sheet1.Columns.Get(10).Width = 113.0!
        NumberCellType307.DecimalPlaces = 0
        NumberCellType307.MaximumValue = 99999999999999.0R
        NumberCellType307.MinimumValue = -99999999999999.0R
        Me.sprAccumulated_Sheet1.Columns.Get(11).CellType = NumberCellType307
        Me.sprAccumulated_Sheet1.Columns.Get(11).Width = 114.0!
        Me.sprAccumulated_Sheet1.Columns.Get(12).BackColor = System.Drawing.Color.Transparent
        NumberCellType308.DecimalPlaces = 0
        NumberCellType308.MaximumValue = 99999999999999.0R
        NumberCellType308.MinimumValue = -99999999999999.0R
        Me.sprAccumulated_Sheet1.Columns.Get(12).CellType = NumberCellType308
        Me.sprAccumulated_Sheet1.Columns.Get(12).Formula = "RC[-6]+RC[-5]+RC[-2]+RC[-1]"
        Me.sprAccumulated_Sheet1.Columns.Get(12).Locked = True
        Me.sprAccumulated_Sheet1.Columns.Get(12).Width = 139.0!
        Me.sprAccumulated_Sheet1.DefaultStyleName = "Text407"
        Me.sprAccumulated_Sheet1.Protect = False
        CType(Me.sprAccumulated_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprAccumulated_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprAccumulated_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAccumulated_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprAccumulated_Sheet1.Rows.Get(0).Height = 23.0!
        Me.sprAccumulated_Sheet1.Rows.Get(1).Height = 23.0!
        Me.sprAccumulated_Sheet1.Rows.Get(2).Height = 23.0!
        Me.sprAccumulated_Sheet1.Rows.Get(3).Height = 23.0!
        Me.sprAccumulated_Sheet1.Rows.Get(4).Height = 23.0!
        Me.sprAccumulated_Sheet1.Rows.Get(5).Height = 23.0!
        Me.sprAccumulated_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAccumulated_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprAccumulated_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnSchD
        '
        Me.btnSchD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSchD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSchD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSchD.ForeColor = System.Drawing.Color.Maroon
        Me.btnSchD.Location = New System.Drawing.Point(1187, 577)
        Me.btnSchD.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSchD.Name = "btnSchD"
        Me.btnSchD.Size = New System.Drawing.Size(100, 28)
        Me.btnSchD.TabIndex = 410
        Me.btnSchD.Text = "Details"
        Me.ToolTip1.SetToolTip(Me.btnSchD, "Click here for Schedule D Details.")
        Me.btnSchD.UseVisualStyleBackColor = True
        '
        'grbER
        '
        Me.grbER.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.grbER.Controls.Add(Me.btnDescOk)
        Me.grbER.Controls.Add(Me.sprERDetails)
        Me.grbER.Location = New System.Drawing.Point(1222, 1003)
        Me.grbER.Margin = New System.Windows.Forms.Padding(4)
        Me.grbER.Name = "grbER"
        Me.grbER.Padding = New System.Windows.Forms.Padding(4)
        Me.grbER.Size = New System.Drawing.Size(83, 100)
        Me.grbER.TabIndex = 328
        Me.grbER.TabStop = False
        Me.grbER.Visible = False
        '
        'btnDescOk
        '
        Me.btnDescOk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDescOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDescOk.Location = New System.Drawing.Point(428, 235)
        Me.btnDescOk.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDescOk.Name = "btnDescOk"
        Me.btnDescOk.Size = New System.Drawing.Size(155, 31)
        Me.btnDescOk.TabIndex = 24
        Me.btnDescOk.Text = "Save/Close"
        Me.btnDescOk.UseVisualStyleBackColor = True
        '
        'sprERDetails
        '
        Me.sprERDetails.About = "3.0.2004.2005"
        Me.sprERDetails.AccessibleDescription = "sprERDetails, Sheet1, Row 0, Column 0, "
        Me.sprERDetails.BackColor = System.Drawing.Color.Transparent
        Me.sprERDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprERDetails.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprERDetails.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprERDetails.EditModeReplace = True
        Me.sprERDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprERDetails.Location = New System.Drawing.Point(8, 16)
        Me.sprERDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.sprERDetails.Name = "sprERDetails"
        Me.sprERDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprERDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprERDetails_Sheet1})
        Me.sprERDetails.Size = New System.Drawing.Size(970, 211)
        Me.sprERDetails.TabIndex = 23
        TipAppearance87.BackColor = System.Drawing.SystemColors.Info
        TipAppearance87.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance87.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprERDetails.TextTipAppearance = TipAppearance87
        Me.sprERDetails.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprERDetails.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprERDetails_Sheet1
        '
        Me.sprERDetails_Sheet1.Reset()
        Me.sprERDetails_Sheet1.SheetName = "Sheet1"
        Me.sprERDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprERDetails_Sheet1.ColumnCount = 2
        Me.sprERDetails_Sheet1.RowCount = 2
        Me.sprERDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Nature"
        Me.sprERDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount"
        Me.sprERDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 36.0!
        Me.sprERDetails_Sheet1.Columns.Get(0).CellType = TextCellType102
        Me.sprERDetails_Sheet1.Columns.Get(0).Label = "Nature"
        Me.sprERDetails_Sheet1.Columns.Get(0).Width = 353.0!
        NumberCellType309.DecimalPlaces = 0
        NumberCellType309.MaximumValue = 99999999999999.0R
        NumberCellType309.MinimumValue = -99999999999999.0R
        Me.sprERDetails_Sheet1.Columns.Get(1).CellType = NumberCellType309
        Me.sprERDetails_Sheet1.Columns.Get(1).Label = "Amount"
        Me.sprERDetails_Sheet1.Columns.Get(1).Width = 222.0!
        CType(Me.sprERDetails_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprERDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grbAI
        '
        Me.grbAI.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.grbAI.Controls.Add(Me.lblAICapAsset)
        Me.grbAI.Controls.Add(Me.txtSchAINetConsdrnTrnsfrCapAsst)
        Me.grbAI.Controls.Add(Me.btnAIClose)
        Me.grbAI.Controls.Add(Me.txtSchAITot)
        Me.grbAI.Controls.Add(Me.btnSchAI)
        Me.grbAI.Controls.Add(Me.txtSchAIOtherInc)
        Me.grbAI.Controls.Add(Me.txtSchAIAgri)
        Me.grbAI.Controls.Add(Me.txtSchAIInterest)
        Me.grbAI.Controls.Add(Me.txtSchAIDivident)
        Me.grbAI.Controls.Add(Me.txtSchAIComm)
        Me.grbAI.Controls.Add(Me.txtSchAIRent)
        Me.grbAI.Controls.Add(Me.txtSchAIIncidental)
        Me.grbAI.Controls.Add(Me.txtSchAIRec)
        Me.grbAI.Controls.Add(Me.Label87)
        Me.grbAI.Controls.Add(Me.Label86)
        Me.grbAI.Controls.Add(Me.Label85)
        Me.grbAI.Controls.Add(Me.Label84)
        Me.grbAI.Controls.Add(Me.Label83)
        Me.grbAI.Controls.Add(Me.Label82)
        Me.grbAI.Controls.Add(Me.Label80)
        Me.grbAI.Controls.Add(Me.Label35)
        Me.grbAI.Controls.Add(Me.Label74)
        Me.grbAI.Location = New System.Drawing.Point(473, 151)
        Me.grbAI.Margin = New System.Windows.Forms.Padding(4)
        Me.grbAI.Name = "grbAI"
        Me.grbAI.Padding = New System.Windows.Forms.Padding(4)
        Me.grbAI.Size = New System.Drawing.Size(439, 486)
        Me.grbAI.TabIndex = 27
        Me.grbAI.TabStop = False
        Me.grbAI.Visible = False
        '
        'lblAICapAsset
        '
        Me.lblAICapAsset.AutoSize = True
        Me.lblAICapAsset.Location = New System.Drawing.Point(16, 309)
        Me.lblAICapAsset.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAICapAsset.Name = "lblAICapAsset"
        Me.lblAICapAsset.Size = New System.Drawing.Size(345, 20)
        Me.lblAICapAsset.TabIndex = 345
        Me.lblAICapAsset.Text = "Net consideration on transfer of capital asset"
        '
        'txtSchAINetConsdrnTrnsfrCapAsst
        '
        Me.txtSchAINetConsdrnTrnsfrCapAsst.Location = New System.Drawing.Point(457, 303)
        Me.txtSchAINetConsdrnTrnsfrCapAsst.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchAINetConsdrnTrnsfrCapAsst.MaxLength = 12
        Me.txtSchAINetConsdrnTrnsfrCapAsst.Name = "txtSchAINetConsdrnTrnsfrCapAsst"
        Me.txtSchAINetConsdrnTrnsfrCapAsst.Size = New System.Drawing.Size(132, 26)
        Me.txtSchAINetConsdrnTrnsfrCapAsst.TabIndex = 346
        Me.txtSchAINetConsdrnTrnsfrCapAsst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnAIClose
        '
        Me.btnAIClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAIClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAIClose.Location = New System.Drawing.Point(259, 373)
        Me.btnAIClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAIClose.Name = "btnAIClose"
        Me.btnAIClose.Size = New System.Drawing.Size(133, 33)
        Me.btnAIClose.TabIndex = 51
        Me.btnAIClose.Text = "&Close"
        Me.btnAIClose.UseVisualStyleBackColor = True
        '
        'txtSchAITot
        '
        Me.txtSchAITot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchAITot.Location = New System.Drawing.Point(456, 338)
        Me.txtSchAITot.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchAITot.Name = "txtSchAITot"
        Me.txtSchAITot.ReadOnly = True
        Me.txtSchAITot.Size = New System.Drawing.Size(133, 26)
        Me.txtSchAITot.TabIndex = 50
        Me.txtSchAITot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnSchAI
        '
        Me.btnSchAI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSchAI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSchAI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSchAI.Location = New System.Drawing.Point(20, 270)
        Me.btnSchAI.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSchAI.Name = "btnSchAI"
        Me.btnSchAI.Size = New System.Drawing.Size(409, 28)
        Me.btnSchAI.TabIndex = 49
        Me.btnSchAI.Text = "Any other income (specify nature and amount)"
        Me.btnSchAI.UseVisualStyleBackColor = True
        '
        'txtSchAIOtherInc
        '
        Me.txtSchAIOtherInc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchAIOtherInc.Location = New System.Drawing.Point(456, 272)
        Me.txtSchAIOtherInc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchAIOtherInc.Name = "txtSchAIOtherInc"
        Me.txtSchAIOtherInc.Size = New System.Drawing.Size(133, 26)
        Me.txtSchAIOtherInc.TabIndex = 48
        Me.txtSchAIOtherInc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSchAIAgri
        '
        Me.txtSchAIAgri.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchAIAgri.Location = New System.Drawing.Point(456, 240)
        Me.txtSchAIAgri.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchAIAgri.Name = "txtSchAIAgri"
        Me.txtSchAIAgri.Size = New System.Drawing.Size(133, 26)
        Me.txtSchAIAgri.TabIndex = 47
        Me.txtSchAIAgri.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSchAIInterest
        '
        Me.txtSchAIInterest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchAIInterest.Location = New System.Drawing.Point(456, 208)
        Me.txtSchAIInterest.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchAIInterest.Name = "txtSchAIInterest"
        Me.txtSchAIInterest.Size = New System.Drawing.Size(133, 26)
        Me.txtSchAIInterest.TabIndex = 46
        Me.txtSchAIInterest.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSchAIDivident
        '
        Me.txtSchAIDivident.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchAIDivident.Location = New System.Drawing.Point(456, 177)
        Me.txtSchAIDivident.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchAIDivident.Name = "txtSchAIDivident"
        Me.txtSchAIDivident.Size = New System.Drawing.Size(133, 26)
        Me.txtSchAIDivident.TabIndex = 45
        Me.txtSchAIDivident.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSchAIComm
        '
        Me.txtSchAIComm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchAIComm.Location = New System.Drawing.Point(456, 146)
        Me.txtSchAIComm.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchAIComm.Name = "txtSchAIComm"
        Me.txtSchAIComm.Size = New System.Drawing.Size(133, 26)
        Me.txtSchAIComm.TabIndex = 44
        Me.txtSchAIComm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSchAIRent
        '
        Me.txtSchAIRent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchAIRent.Location = New System.Drawing.Point(456, 116)
        Me.txtSchAIRent.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchAIRent.Name = "txtSchAIRent"
        Me.txtSchAIRent.Size = New System.Drawing.Size(133, 26)
        Me.txtSchAIRent.TabIndex = 43
        Me.txtSchAIRent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSchAIIncidental
        '
        Me.txtSchAIIncidental.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchAIIncidental.Location = New System.Drawing.Point(456, 84)
        Me.txtSchAIIncidental.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchAIIncidental.Name = "txtSchAIIncidental"
        Me.txtSchAIIncidental.Size = New System.Drawing.Size(133, 26)
        Me.txtSchAIIncidental.TabIndex = 42
        Me.txtSchAIIncidental.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSchAIRec
        '
        Me.txtSchAIRec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchAIRec.Location = New System.Drawing.Point(456, 52)
        Me.txtSchAIRec.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchAIRec.Name = "txtSchAIRec"
        Me.txtSchAIRec.Size = New System.Drawing.Size(133, 26)
        Me.txtSchAIRec.TabIndex = 41
        Me.txtSchAIRec.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(16, 343)
        Me.Label87.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(46, 20)
        Me.Label87.TabIndex = 40
        Me.Label87.Text = "Total"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(16, 238)
        Me.Label86.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(149, 20)
        Me.Label86.TabIndex = 39
        Me.Label86.Text = "Agriculture Income"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(16, 207)
        Me.Label85.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(124, 20)
        Me.Label85.TabIndex = 38
        Me.Label85.Text = "Interest Income"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(16, 145)
        Me.Label84.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(102, 20)
        Me.Label84.TabIndex = 37
        Me.Label84.Text = "Commission"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(16, 86)
        Me.Label83.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(240, 20)
        Me.Label83.TabIndex = 36
        Me.Label83.Text = "Receipts from incidental object"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(16, 180)
        Me.Label82.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(129, 20)
        Me.Label82.TabIndex = 35
        Me.Label82.Text = "Divident Income"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(16, 113)
        Me.Label80.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(44, 20)
        Me.Label80.TabIndex = 33
        Me.Label80.Text = "Rent"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(16, 54)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(214, 20)
        Me.Label35.TabIndex = 32
        Me.Label35.Text = "Receipts from main objects"
        '
        'Label74
        '
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(9, 4)
        Me.Label74.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(1072, 54)
        Me.Label74.TabIndex = 30
        Me.Label74.Text = resources.GetString("Label74.Text")
        '
        'txtIncomeClaimed
        '
        Me.txtIncomeClaimed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIncomeClaimed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIncomeClaimed.Location = New System.Drawing.Point(962, 1696)
        Me.txtIncomeClaimed.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIncomeClaimed.Name = "txtIncomeClaimed"
        Me.txtIncomeClaimed.Size = New System.Drawing.Size(209, 24)
        Me.txtIncomeClaimed.TabIndex = 408
        Me.txtIncomeClaimed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label786
        '
        Me.Label786.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label786.ForeColor = System.Drawing.Color.Red
        Me.Label786.Location = New System.Drawing.Point(17, 1472)
        Me.Label786.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label786.Name = "Label786"
        Me.Label786.Size = New System.Drawing.Size(1238, 49)
        Me.Label786.TabIndex = 404
        Me.Label786.Text = resources.GetString("Label786.Text")
        '
        'Label370
        '
        Me.Label370.AutoSize = True
        Me.Label370.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label370.Location = New System.Drawing.Point(20, 1409)
        Me.Label370.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label370.Name = "Label370"
        Me.Label370.Size = New System.Drawing.Size(846, 18)
        Me.Label370.TabIndex = 403
        Me.Label370.Text = "9. Gross income after Exemption u/s 11/10(23C)(iv)/10(23C)(v)/ 10(23C)(vi)/10(23C)" &
    "(via) [(1+5- 6viii)+3+7viii+8]"
        '
        'Label373
        '
        Me.Label373.AutoSize = True
        Me.Label373.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label373.Location = New System.Drawing.Point(55, 1696)
        Me.Label373.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label373.Name = "Label373"
        Me.Label373.Size = New System.Drawing.Size(811, 20)
        Me.Label373.TabIndex = 407
        Me.Label373.Text = "b. Income claimed as exempt under section 13B in case of an Electoral Trust (item" &
    " No. 6vii of Schedule ET)"
        '
        'txtIncChrgbleUS13A
        '
        Me.txtIncChrgbleUS13A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIncChrgbleUS13A.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIncChrgbleUS13A.Location = New System.Drawing.Point(962, 1663)
        Me.txtIncChrgbleUS13A.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIncChrgbleUS13A.Name = "txtIncChrgbleUS13A"
        Me.txtIncChrgbleUS13A.Size = New System.Drawing.Size(209, 24)
        Me.txtIncChrgbleUS13A.TabIndex = 406
        Me.txtIncChrgbleUS13A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIncExp1BUS80G
        '
        Me.txtIncExp1BUS80G.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIncExp1BUS80G.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIncExp1BUS80G.Location = New System.Drawing.Point(1048, 1268)
        Me.txtIncExp1BUS80G.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIncExp1BUS80G.Name = "txtIncExp1BUS80G"
        Me.txtIncExp1BUS80G.Size = New System.Drawing.Size(134, 24)
        Me.txtIncExp1BUS80G.TabIndex = 402
        Me.txtIncExp1BUS80G.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label374
        '
        Me.Label374.AutoSize = True
        Me.Label374.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label374.Location = New System.Drawing.Point(27, 1667)
        Me.Label374.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label374.Name = "Label374"
        Me.Label374.Size = New System.Drawing.Size(594, 20)
        Me.Label374.TabIndex = 405
        Me.Label374.Text = "2.  a.  Income claimed as exempt under section 13A in case of a Political Party"
        '
        'txtIncExp3BUS80G
        '
        Me.txtIncExp3BUS80G.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIncExp3BUS80G.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIncExp3BUS80G.Location = New System.Drawing.Point(1048, 1217)
        Me.txtIncExp3BUS80G.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIncExp3BUS80G.Name = "txtIncExp3BUS80G"
        Me.txtIncExp3BUS80G.Size = New System.Drawing.Size(134, 24)
        Me.txtIncExp3BUS80G.TabIndex = 401
        Me.txtIncExp3BUS80G.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label778
        '
        Me.Label778.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label778.Location = New System.Drawing.Point(30, 1271)
        Me.Label778.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label778.Name = "Label778"
        Me.Label778.Size = New System.Drawing.Size(889, 48)
        Me.Label778.TabIndex = 400
        Me.Label778.Text = "viib. Income as per Explanation 1B in case of violation of clause (a) or (b) or (c" &
    ") or (d) of Explanation 1A to section 10(23C) read with section 80G(2)(b)"
        '
        'Label777
        '
        Me.Label777.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label777.Location = New System.Drawing.Point(29, 1221)
        Me.Label777.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label777.Name = "Label777"
        Me.Label777.Size = New System.Drawing.Size(856, 48)
        Me.Label777.TabIndex = 399
        Me.Label777.Text = "viia. Income as per Explanation 3B in case of violation of clause (a) or (b) or (c" &
    ") or (d) of Explanation 3A to section 11(1) read with section 80G(2)(b)"
        '
        'Label353
        '
        Me.Label353.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label353.Location = New System.Drawing.Point(30, 581)
        Me.Label353.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label353.Name = "Label353"
        Me.Label353.Size = New System.Drawing.Size(865, 45)
        Me.Label353.TabIndex = 398
        Me.Label353.Text = "iv. Amount deemed to have been applied during the previous year as per clause (2) " &
    "of Explanation to section 11(1) < Col 2 of Schedule D for FY 2021-22>"
        '
        'txtAmtAppliedSpecifiedMode
        '
        Me.txtAmtAppliedSpecifiedMode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtAppliedSpecifiedMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmtAppliedSpecifiedMode.Location = New System.Drawing.Point(1046, 506)
        Me.txtAmtAppliedSpecifiedMode.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtAppliedSpecifiedMode.Name = "txtAmtAppliedSpecifiedMode"
        Me.txtAmtAppliedSpecifiedMode.Size = New System.Drawing.Size(133, 24)
        Me.txtAmtAppliedSpecifiedMode.TabIndex = 397
        Me.txtAmtAppliedSpecifiedMode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label776
        '
        Me.Label776.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label776.Location = New System.Drawing.Point(30, 495)
        Me.Label776.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label776.Name = "Label776"
        Me.Label776.Size = New System.Drawing.Size(885, 86)
        Me.Label776.TabIndex = 396
        Me.Label776.Text = resources.GetString("Label776.Text")
        '
        'txtRepaymentOfLoan
        '
        Me.txtRepaymentOfLoan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRepaymentOfLoan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRepaymentOfLoan.Location = New System.Drawing.Point(1046, 459)
        Me.txtRepaymentOfLoan.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRepaymentOfLoan.Name = "txtRepaymentOfLoan"
        Me.txtRepaymentOfLoan.Size = New System.Drawing.Size(133, 24)
        Me.txtRepaymentOfLoan.TabIndex = 395
        Me.txtRepaymentOfLoan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label354
        '
        Me.Label354.AutoSize = True
        Me.Label354.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label354.Location = New System.Drawing.Point(30, 463)
        Me.Label354.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label354.Name = "Label354"
        Me.Label354.Size = New System.Drawing.Size(617, 20)
        Me.Label354.TabIndex = 394
        Me.Label354.Text = "iii. Repayment of loan during the previous year [Sr.no. 4 of table A2 of Schedule " &
    "J]"
        '
        'txtCorpusExemption
        '
        Me.txtCorpusExemption.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCorpusExemption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCorpusExemption.Location = New System.Drawing.Point(1052, 210)
        Me.txtCorpusExemption.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCorpusExemption.Name = "txtCorpusExemption"
        Me.txtCorpusExemption.ReadOnly = True
        Me.txtCorpusExemption.Size = New System.Drawing.Size(141, 24)
        Me.txtCorpusExemption.TabIndex = 393
        Me.txtCorpusExemption.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label775
        '
        Me.Label775.AutoSize = True
        Me.Label775.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label775.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label775.Location = New System.Drawing.Point(21, 221)
        Me.Label775.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label775.Name = "Label775"
        Me.Label775.Size = New System.Drawing.Size(752, 18)
        Me.Label775.TabIndex = 392
        Me.Label775.Text = "4. Amount of corpus donation invested in 11(5) modes and eligible for exemption (2" &
    "-3) of Part B-TI)"
        '
        'txtCorpusNotExemption
        '
        Me.txtCorpusNotExemption.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCorpusNotExemption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCorpusNotExemption.Location = New System.Drawing.Point(1051, 177)
        Me.txtCorpusNotExemption.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCorpusNotExemption.Name = "txtCorpusNotExemption"
        Me.txtCorpusNotExemption.ReadOnly = True
        Me.txtCorpusNotExemption.Size = New System.Drawing.Size(141, 24)
        Me.txtCorpusNotExemption.TabIndex = 391
        Me.txtCorpusNotExemption.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label774
        '
        Me.Label774.AutoSize = True
        Me.Label774.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label774.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label774.Location = New System.Drawing.Point(21, 191)
        Me.Label774.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label774.Name = "Label774"
        Me.Label774.Size = New System.Drawing.Size(731, 18)
        Me.Label774.TabIndex = 390
        Me.Label774.Text = "3. Amount of corpus donation not eligible for exemption as per Part A1 column (8) " &
    "of Schedule J"
        '
        'txtCorpusDonationUS80G
        '
        Me.txtCorpusDonationUS80G.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCorpusDonationUS80G.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCorpusDonationUS80G.Location = New System.Drawing.Point(888, 103)
        Me.txtCorpusDonationUS80G.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCorpusDonationUS80G.Name = "txtCorpusDonationUS80G"
        Me.txtCorpusDonationUS80G.Size = New System.Drawing.Size(148, 24)
        Me.txtCorpusDonationUS80G.TabIndex = 332
        Me.txtCorpusDonationUS80G.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCorpusOtherThan80G
        '
        Me.txtCorpusOtherThan80G.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCorpusOtherThan80G.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCorpusOtherThan80G.Location = New System.Drawing.Point(888, 141)
        Me.txtCorpusOtherThan80G.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCorpusOtherThan80G.Name = "txtCorpusOtherThan80G"
        Me.txtCorpusOtherThan80G.Size = New System.Drawing.Size(148, 24)
        Me.txtCorpusOtherThan80G.TabIndex = 331
        Me.txtCorpusOtherThan80G.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label773
        '
        Me.Label773.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label773.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label773.Location = New System.Drawing.Point(54, 107)
        Me.Label773.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label773.Name = "Label773"
        Me.Label773.Size = New System.Drawing.Size(647, 40)
        Me.Label773.TabIndex = 330
        Me.Label773.Text = "a. Corpus representing donations received for the renovation or repair of places n" &
    "otified u/s 80G(2)(b) [Aia +Bia of Schedule VC]"
        '
        'Label772
        '
        Me.Label772.AutoSize = True
        Me.Label772.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label772.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label772.Location = New System.Drawing.Point(54, 151)
        Me.Label772.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label772.Name = "Label772"
        Me.Label772.Size = New System.Drawing.Size(411, 18)
        Me.Label772.TabIndex = 329
        Me.Label772.Text = "b. Corpus other than above [Aib +Bib of Schedule VC]"
        '
        'pnlER
        '
        Me.pnlER.AutoScroll = True
        Me.pnlER.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.pnlER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlER.Controls.Add(Me.sprER20)
        Me.pnlER.Controls.Add(Me.btnERClose)
        Me.pnlER.Controls.Add(Me.Label27)
        Me.pnlER.Location = New System.Drawing.Point(1201, 48)
        Me.pnlER.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlER.Name = "pnlER"
        Me.pnlER.Size = New System.Drawing.Size(102, 99)
        Me.pnlER.TabIndex = 7
        Me.pnlER.Visible = False
        '
        'sprER20
        '
        Me.sprER20.About = "3.0.2004.2005"
        Me.sprER20.AccessibleDescription = "sprER20, Sheet1, Row 0, Column 0, Application for establishment and administrati" &
    "on (excluding the application not allowed, details whereof are to be filled in C" &
    ")"
        Me.sprER20.BackColor = System.Drawing.Color.Transparent
        Me.sprER20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprER20.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprER20.EditModeReplace = True
        Me.sprER20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprER20.Location = New System.Drawing.Point(3, 33)
        Me.sprER20.Margin = New System.Windows.Forms.Padding(4)
        Me.sprER20.Name = "sprER20"
        Me.sprER20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprER20.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprER20_Sheet1})
        Me.sprER20.Size = New System.Drawing.Size(1125, 732)
        Me.sprER20.TabIndex = 27
        TipAppearance88.BackColor = System.Drawing.SystemColors.Info
        TipAppearance88.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance88.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprER20.TextTipAppearance = TipAppearance88
        Me.sprER20.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprER20.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprER20_Sheet1
        '
        Me.sprER20_Sheet1.Reset()
        Me.sprER20_Sheet1.SheetName = "Sheet1"
        Me.sprER20_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprER20_Sheet1.ColumnCount = 2
        Me.sprER20_Sheet1.RowCount = 50
        Me.sprER20_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER20_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprER20_Sheet1.Cells.Get(0, 0).Value = "Application for establishment and administration (excluding the application not al" &
    "lowed, details whereof are to be filled in C)"
        Me.sprER20_Sheet1.Cells.Get(1, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(1, 0).Value = "Rent"
        Me.sprER20_Sheet1.Cells.Get(2, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(2, 0).Value = "Repairs and maintenance"
        Me.sprER20_Sheet1.Cells.Get(3, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(3, 0).Value = "Compensation to employees"
        Me.sprER20_Sheet1.Cells.Get(4, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(4, 0).Value = "Insurance"
        Me.sprER20_Sheet1.Cells.Get(5, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(5, 0).Value = "Workmen and staff welfare expenses"
        Me.sprER20_Sheet1.Cells.Get(6, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(6, 0).Value = "Entertainment and Hospitality"
        Me.sprER20_Sheet1.Cells.Get(7, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(7, 0).Value = "Advertisement"
        Me.sprER20_Sheet1.Cells.Get(8, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(8, 0).Value = "Professional / Consultancy fees / Fee for technical services"
        Me.sprER20_Sheet1.Cells.Get(9, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(9, 0).Value = "Conveyance and Traveling expenses other than on foreign travel"
        Me.sprER20_Sheet1.Cells.Get(10, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(10, 0).Value = "Remuneration to Trustee"
        Me.sprER20_Sheet1.Cells.Get(11, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(11, 0).Value = "Rates and taxes, paid or payable to Government or any local body (excluding taxes " &
    "on income)"
        Me.sprER20_Sheet1.Cells.Get(12, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(12, 0).Value = "Interest"
        Me.sprER20_Sheet1.Cells.Get(13, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(13, 0).Value = "Audit fee"
        Me.sprER20_Sheet1.Cells.Get(14, 0).Value = "Depreciation and amortization cost of which is not already claimed as (Not Available AY " &
    "2022-23)"
        ButtonCellType40.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType40.Text = "Other expenses (Specify nature and amount)"
        ButtonCellType40.TextColor = System.Drawing.Color.Blue
        Me.sprER20_Sheet1.Cells.Get(15, 0).CellType = ButtonCellType40
        Me.sprER20_Sheet1.Cells.Get(15, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Cells.Get(15, 0).Tag = "ER_Expenses"
        Me.sprER20_Sheet1.Cells.Get(15, 0).Value = "Other expenses (Specify nature and amount)"
        NumberCellType310.DecimalPlaces = 0
        NumberCellType310.MaximumValue = 100000000000.0R
        NumberCellType310.MinimumValue = -1000000000000.0R
        Me.sprER20_Sheet1.Cells.Get(15, 1).CellType = NumberCellType310
        Me.sprER20_Sheet1.Cells.Get(15, 1).Locked = True
        Me.sprER20_Sheet1.Cells.Get(16, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Cells.Get(16, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER20_Sheet1.Cells.Get(16, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(16, 0).Value = "Total A"
        Me.sprER20_Sheet1.Cells.Get(16, 1).BackColor = System.Drawing.Color.Transparent
        Me.sprER20_Sheet1.Cells.Get(16, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER20_Sheet1.Cells.Get(16, 1).Formula = "SUM(R[-15]C:R[-1]C)"
        Me.sprER20_Sheet1.Cells.Get(16, 1).Locked = True
        Me.sprER20_Sheet1.Cells.Get(16, 1).Value = 0R
        Me.sprER20_Sheet1.Cells.Get(17, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER20_Sheet1.Cells.Get(17, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprER20_Sheet1.Cells.Get(17, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(17, 0).Value = "Application towards objects of the trust/institution (not being items included in C" &
    ")"
        Me.sprER20_Sheet1.Cells.Get(18, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(18, 0).Value = "Donation Other than corpus"
        Me.sprER20_Sheet1.Cells.Get(19, 0).Value = "Religious"
        Me.sprER20_Sheet1.Cells.Get(20, 0).Value = "Relief of poor"
        Me.sprER20_Sheet1.Cells.Get(21, 0).Value = "Educational"
        Me.sprER20_Sheet1.Cells.Get(22, 0).Value = "Yoga"
        Me.sprER20_Sheet1.Cells.Get(23, 0).Value = "Medical relief"
        Me.sprER20_Sheet1.Cells.Get(24, 0).Value = "Preservation of environment"
        Me.sprER20_Sheet1.Cells.Get(25, 0).Value = "Preservation of monuments etc"
        Me.sprER20_Sheet1.Cells.Get(26, 0).Value = "General public utility"
        Me.sprER20_Sheet1.Cells.Get(27, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER20_Sheet1.Cells.Get(27, 0).Value = "Total B"
        Me.sprER20_Sheet1.Cells.Get(27, 1).Formula = "SUM(R[-9]C:R[-1]C)"
        Me.sprER20_Sheet1.Cells.Get(27, 1).Locked = True
        Me.sprER20_Sheet1.Cells.Get(27, 1).Value = 0R
        Me.sprER20_Sheet1.Cells.Get(28, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER20_Sheet1.Cells.Get(28, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprER20_Sheet1.Cells.Get(28, 0).Value = "Expenditure not allowed as application (C1 + C2 + C3 + C4+C5+C6+C7)"
        Me.sprER20_Sheet1.Cells.Get(29, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(29, 0).Value = "Donation to trust or institution registered u/s 12AA/12AB or approved u/s 10(23C)(iv" &
    ")/(v)/(vi)/(via) towards Corpus"
        Me.sprER20_Sheet1.Cells.Get(30, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(30, 0).Value = "Donation to trust or institution registered u/s 12AA/12AB or approved u/s 10(23C)(iv" &
    ")/(v)/(vi)/(via) other than towards corpus in case of donations out of accumulat" &
    "ed income"
        Me.sprER20_Sheet1.Cells.Get(31, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(31, 0).Value = "Donation to trust or institution registered u/s 12AA/12AB or approved u/s 10(23C)(iv" &
    ")/(v)/(vi)/(via) not having same objects"
        Me.sprER20_Sheet1.Cells.Get(32, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(32, 0).Value = "Donation to any person other than trust or institution registered u/s 12AA/12AB or approved" &
    " u/s 10(23C)(iv)/(v)/(vi)/(via)"
        Me.sprER20_Sheet1.Cells.Get(33, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(33, 0).Value = "Application outside India for which approval as per proviso to section 11(1)(c) is not " &
    "obtained"
        Me.sprER20_Sheet1.Cells.Get(34, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(34, 0).Value = "Applied for any purpose beyond the objects of the trust or institution"
        Me.sprER20_Sheet1.Cells.Get(35, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(35, 0).Value = "Any other disallowable application"
        Me.sprER20_Sheet1.Cells.Get(36, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Cells.Get(36, 0).Value = "Total C"
        Me.sprER20_Sheet1.Cells.Get(36, 1).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Cells.Get(36, 1).Formula = "SUM(R[-7]C:R[-1]C)"
        Me.sprER20_Sheet1.Cells.Get(36, 1).Locked = True
        Me.sprER20_Sheet1.Cells.Get(36, 1).Value = 0R
        Me.sprER20_Sheet1.Cells.Get(37, 0).Value = "Total application of income-revenue during the year (A15 + B10)"
        Me.sprER20_Sheet1.Cells.Get(37, 1).Formula = "R[-21]C+R[-10]C"
        Me.sprER20_Sheet1.Cells.Get(37, 1).Locked = True
        Me.sprER20_Sheet1.Cells.Get(37, 1).Value = 0R
        Me.sprER20_Sheet1.Cells.Get(38, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER20_Sheet1.Cells.Get(38, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprER20_Sheet1.Cells.Get(38, 0).Value = "Source of fund to meet revenue application in Row D"
        Me.sprER20_Sheet1.Cells.Get(39, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(39, 0).Value = "Income derived from the property/income earned during previous year (Excluding cor" &
    "pus)"
        Me.sprER20_Sheet1.Cells.Get(40, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(40, 0).Value = "Income accumulated as under section 11(2) or third proviso to section 10(23C) in earlie" &
    "r years"
    End Sub
End Class
