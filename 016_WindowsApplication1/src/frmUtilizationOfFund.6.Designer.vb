Partial Class frmUtilizationOfFund
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUtilizationOfFund))
        Dim TipAppearance25 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance31 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType12 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType13 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType14 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance45 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType13 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType15 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType16 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance46 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType15 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType19 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType20 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance47 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance24 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType3 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance26 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.cboCharitable.FormattingEnabled = True
        Me.cboCharitable.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboCharitable.Location = New System.Drawing.Point(861, 82)
        Me.cboCharitable.Margin = New System.Windows.Forms.Padding(4)
        Me.cboCharitable.Name = "cboCharitable"
        Me.cboCharitable.Size = New System.Drawing.Size(135, 28)
        Me.cboCharitable.TabIndex = 0
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(48, 172)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(634, 20)
        Me.Label26.TabIndex = 2
        Me.Label26.Text = " (b)  whether the aggregate annual receipt from the commercial activity exceeds R" & _
    "s."
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(27, 117)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(635, 20)
        Me.Label25.TabIndex = 1
        Me.Label25.Text = " ii    (a)   whether there is activity of a commercial nature reffered to in sectio" & _
    "n 2(15)"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(13, 89)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(787, 20)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "A.  i. Whether one of the charitable purposes is advancement of any other object " & _
    "of general public utility?"
        '
        'sprVC
        '
        Me.sprVC.About = "3.0.2004.2005"
        Me.sprVC.AccessibleDescription = "sprVC, Sheet1, Row 0, Column 0, A"
        Me.sprVC.BackColor = System.Drawing.Color.Transparent
        Me.sprVC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprVC.EditModeReplace = True
        Me.sprVC.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprVC.Location = New System.Drawing.Point(28, 36)
        Me.sprVC.Margin = New System.Windows.Forms.Padding(4)
        Me.sprVC.Name = "sprVC"
        Me.sprVC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprVC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprVC_Sheet1})
        Me.sprVC.Size = New System.Drawing.Size(899, 461)
        Me.sprVC.TabIndex = 68
        TipAppearance25.BackColor = System.Drawing.SystemColors.Info
        TipAppearance25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance25.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprVC.TextTipAppearance = TipAppearance25
        Me.sprVC.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprVC.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprVC_Sheet1
        '
        Me.sprVC_Sheet1.Reset()
        Me.sprVC_Sheet1.SheetName = "Sheet1"
        Me.sprVC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprVC_Sheet1.ColumnCount = 5
        Me.sprVC_Sheet1.RowCount = 18
        Me.sprVC_Sheet1.Cells.Get(0, 0).Value = "A"
        Me.sprVC_Sheet1.Cells.Get(0, 1).ColumnSpan = 3
        Me.sprVC_Sheet1.Cells.Get(0, 1).Value = "Local"
        Me.sprVC_Sheet1.Cells.Get(0, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprVC_Sheet1.Cells.Get(0, 4).Locked = True
        Me.sprVC_Sheet1.Cells.Get(1, 0).RowSpan = 8
        Me.sprVC_Sheet1.Cells.Get(1, 1).Value = "i"
        Me.sprVC_Sheet1.Cells.Get(1, 2).Value = "Corpus fund donation"
        Me.sprVC_Sheet1.Cells.Get(1, 3).Value = "Ai"
        Me.sprVC_Sheet1.Cells.Get(2, 1).Value = "ii"
        Me.sprVC_Sheet1.Cells.Get(2, 2).Value = "Other than corpus fund donation"
        Me.sprVC_Sheet1.Cells.Get(2, 3).Value = "Aii"
        Me.sprVC_Sheet1.Cells.Get(2, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprVC_Sheet1.Cells.Get(2, 4).Locked = False
        Me.sprVC_Sheet1.Cells.Get(3, 1).Value = "a"
        Me.sprVC_Sheet1.Cells.Get(3, 2).Value = "    Grants Received from Government"
        Me.sprVC_Sheet1.Cells.Get(4, 1).Value = "b"
        Me.sprVC_Sheet1.Cells.Get(4, 2).Value = "    Grants Received from Companies under Corporate Social Responsibility"
        Me.sprVC_Sheet1.Cells.Get(5, 1).Value = "c"
        Me.sprVC_Sheet1.Cells.Get(5, 2).Value = "    Other specific grants"
        Me.sprVC_Sheet1.Cells.Get(6, 1).Value = "d"
        Me.sprVC_Sheet1.Cells.Get(6, 2).Value = "    Other Donations"
        Me.sprVC_Sheet1.Cells.Get(7, 1).Value = "e"
        Me.sprVC_Sheet1.Cells.Get(7, 2).Value = "    Total (a+b+c+e)"
        Me.sprVC_Sheet1.Cells.Get(7, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprVC_Sheet1.Cells.Get(7, 4).Locked = True
        Me.sprVC_Sheet1.Cells.Get(7, 4).Value = 0
        Me.sprVC_Sheet1.Cells.Get(8, 1).Value = "iii"
        Me.sprVC_Sheet1.Cells.Get(8, 2).Value = "Voluntary contribution local (Ai + Aii)"
        Me.sprVC_Sheet1.Cells.Get(8, 3).Value = "Aiii"
        Me.sprVC_Sheet1.Cells.Get(8, 4).Locked = True
        Me.sprVC_Sheet1.Cells.Get(8, 4).Value = 0
        Me.sprVC_Sheet1.Cells.Get(9, 0).Value = "B"
        Me.sprVC_Sheet1.Cells.Get(9, 1).ColumnSpan = 4
        Me.sprVC_Sheet1.Cells.Get(9, 1).Value = "Foreign contribution"
        Me.sprVC_Sheet1.Cells.Get(10, 0).RowSpan = 3
        Me.sprVC_Sheet1.Cells.Get(10, 1).Value = "i"
        Me.sprVC_Sheet1.Cells.Get(10, 2).Value = "Corpus fund donation"
        Me.sprVC_Sheet1.Cells.Get(10, 3).Value = "Bi"
        Me.sprVC_Sheet1.Cells.Get(11, 1).Value = "ii"
        Me.sprVC_Sheet1.Cells.Get(11, 2).Value = "Other than corpus fund donation"
        Me.sprVC_Sheet1.Cells.Get(11, 3).Value = "Bii"
        Me.sprVC_Sheet1.Cells.Get(12, 1).Value = "iii"
        Me.sprVC_Sheet1.Cells.Get(12, 2).Value = "Foreign contribution (Bi + Bii)"
        Me.sprVC_Sheet1.Cells.Get(12, 3).Value = "Biii"
        Me.sprVC_Sheet1.Cells.Get(12, 4).Locked = True
        Me.sprVC_Sheet1.Cells.Get(13, 0).Value = "C"
        Me.sprVC_Sheet1.Cells.Get(13, 1).ColumnSpan = 2
        Me.sprVC_Sheet1.Cells.Get(13, 1).Value = "Total Contributions (Aiii + Biii)"
        Me.sprVC_Sheet1.Cells.Get(13, 3).Value = "C"
        Me.sprVC_Sheet1.Cells.Get(13, 4).Value = 0
        Me.sprVC_Sheet1.Cells.Get(14, 0).Value = "D"
        Me.sprVC_Sheet1.Cells.Get(14, 1).ColumnSpan = 4
        Me.sprVC_Sheet1.Cells.Get(14, 1).Value = "Anonymous donations, included in C, chargeable u/s 115BBC"
        Me.sprVC_Sheet1.Cells.Get(15, 0).RowSpan = 3
        Me.sprVC_Sheet1.Cells.Get(15, 1).Value = "i"
        Me.sprVC_Sheet1.Cells.Get(15, 2).Value = "Aggregate of such anonymous donations received"
        Me.sprVC_Sheet1.Cells.Get(15, 3).Value = "Di"
        Me.sprVC_Sheet1.Cells.Get(16, 1).Value = "ii"
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.sprVC_Sheet1.Cells.Get(16, 2).CellType = TextCellType1
        Me.sprVC_Sheet1.Cells.Get(16, 2).Locked = True
        Me.sprVC_Sheet1.Cells.Get(16, 2).Value = "5% of total donations received at C or 1,00,000 whichever is higher"
        Me.sprVC_Sheet1.Cells.Get(16, 3).Value = "Dii"
        Me.sprVC_Sheet1.Cells.Get(17, 1).Value = "iii"
        TextCellType2.Multiline = True
        TextCellType2.WordWrap = True
        Me.sprVC_Sheet1.Cells.Get(17, 2).CellType = TextCellType2
        Me.sprVC_Sheet1.Cells.Get(17, 2).Locked = True
        Me.sprVC_Sheet1.Cells.Get(17, 2).Value = "Anonymous donations chargeable u/s 115BBC @ 30% (i – ii)"
        Me.sprVC_Sheet1.Cells.Get(17, 3).Value = "Diii"
        Me.sprVC_Sheet1.Cells.Get(17, 4).Value = 0
        Me.sprVC_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprVC_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprVC_Sheet1.ColumnHeader.Rows.Get(0).Height = 42.0!
        Me.sprVC_Sheet1.ColumnHeader.Visible = False
        Me.sprVC_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprVC_Sheet1.Columns.Get(0).Locked = True
        Me.sprVC_Sheet1.Columns.Get(0).Width = 17.0!
        Me.sprVC_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.Transparent
        Me.sprVC_Sheet1.Columns.Get(1).Locked = True
        Me.sprVC_Sheet1.Columns.Get(1).Width = 24.0!
        Me.sprVC_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.Transparent
        Me.sprVC_Sheet1.Columns.Get(2).Locked = True
        Me.sprVC_Sheet1.Columns.Get(2).Width = 465.0!
        Me.sprVC_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.Transparent
        Me.sprVC_Sheet1.Columns.Get(3).Locked = True
        Me.sprVC_Sheet1.Columns.Get(3).Width = 29.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -99999999999999.0R
        Me.sprVC_Sheet1.Columns.Get(4).CellType = NumberCellType1
        Me.sprVC_Sheet1.Columns.Get(4).Width = 125.0!
        Me.sprVC_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprVC_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprVC_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprVC_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprVC_Sheet1.RowHeader.Visible = False
        Me.sprVC_Sheet1.Rows.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprVC_Sheet1.Rows.Get(9).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprVC_Sheet1.Rows.Get(13).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprVC_Sheet1.Rows.Get(14).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprVC_Sheet1.Rows.Get(16).Height = 21.0!
        Me.sprVC_Sheet1.Rows.Get(17).Height = 25.0!
        Me.sprVC_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprVC_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprVC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(24, 14)
        Me.Label64.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(278, 17)
        Me.Label64.TabIndex = 67
        Me.Label64.Text = "Schedule VC - Voluntary Contribution"
        '
        'pnlInvestment
        '
        Me.pnlInvestment.AutoScroll = True
        Me.pnlInvestment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlInvestment.Controls.Add(Me.Label512)
        Me.pnlInvestment.Controls.Add(Me.Label517)
        Me.pnlInvestment.Controls.Add(Me.Label58)
        Me.pnlInvestment.Controls.Add(Me.sprSchK_PointD)
        Me.pnlInvestment.Controls.Add(Me.Label56)
        Me.pnlInvestment.Controls.Add(Me.Label57)
        Me.pnlInvestment.Controls.Add(Me.Label59)
        Me.pnlInvestment.Controls.Add(Me.sprSchK_PointC)
        Me.pnlInvestment.Controls.Add(Me.btnCopyPartC)
        Me.pnlInvestment.Controls.Add(Me.txtCorpusFund)
        Me.pnlInvestment.Controls.Add(Me.sprSchK_PointB)
        Me.pnlInvestment.Controls.Add(Me.txtNonCorpusFund)
        Me.pnlInvestment.Controls.Add(Me.Label30)
        Me.pnlInvestment.Controls.Add(Me.Label29)
        Me.pnlInvestment.Controls.Add(Me.sprSchK_PointA)
        Me.pnlInvestment.Controls.Add(Me.Label60)
        Me.pnlInvestment.Controls.Add(Me.Label54)
        Me.pnlInvestment.Controls.Add(Me.sprPartD)
        Me.pnlInvestment.Controls.Add(Me.Label22)
        Me.pnlInvestment.Controls.Add(Me.sprPartC)
        Me.pnlInvestment.Controls.Add(Me.sprPartB)
        Me.pnlInvestment.Controls.Add(Me.Label21)
        Me.pnlInvestment.Controls.Add(Me.Label20)
        Me.pnlInvestment.Controls.Add(Me.sprPartA)
        Me.pnlInvestment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlInvestment.Location = New System.Drawing.Point(4, 4)
        Me.pnlInvestment.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlInvestment.Name = "pnlInvestment"
        Me.pnlInvestment.Size = New System.Drawing.Size(1355, 817)
        Me.pnlInvestment.TabIndex = 3
        '
        'Label512
        '
        Me.Label512.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label512.Location = New System.Drawing.Point(5, -1)
        Me.Label512.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label512.Name = "Label512"
        Me.Label512.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label512.Size = New System.Drawing.Size(911, 26)
        Me.Label512.TabIndex = 318
        Me.Label512.Text = "SCHEDULE - J  (Part-A)  Statement showing the funds and investments as on the las" & _
    "t day of the previous year"
        '
        'Label517
        '
        Me.Label517.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label517.ForeColor = System.Drawing.Color.Red
        Me.Label517.Location = New System.Drawing.Point(9, 939)
        Me.Label517.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label517.Name = "Label517"
        Me.Label517.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label517.Size = New System.Drawing.Size(1316, 48)
        Me.Label517.TabIndex = 317
        Me.Label517.Text = "SCHEDULE - K     Statement of particulars regarding the Author(s) / Founder(" & _
    "s) / Trustee(s) / Manager(s), etc., of the Trust or Institution (to be mandatori" & _
    "ly filled in by all persons filing ITR-7)"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(4, 1433)
        Me.Label58.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(1186, 34)
        Me.Label58.TabIndex = 13
        Me.Label58.Text = resources.GetString("Label58.Text")
        '
        'sprSchK_PointD
        '
        Me.sprSchK_PointD.About = "3.0.2004.2005"
        Me.sprSchK_PointD.AccessibleDescription = "sprSchK_PointD, Sheet1, Row 0, Column 0, "
        Me.sprSchK_PointD.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchK_PointD.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSchK_PointD.EditModeReplace = True
        Me.sprSchK_PointD.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSchK_PointD.Location = New System.Drawing.Point(8, 1471)
        Me.sprSchK_PointD.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchK_PointD.Name = "sprSchK_PointD"
        Me.sprSchK_PointD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchK_PointD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchK_PointD_Sheet1})
        Me.sprSchK_PointD.Size = New System.Drawing.Size(1317, 120)
        Me.sprSchK_PointD.TabIndex = 18
        TipAppearance31.BackColor = System.Drawing.SystemColors.Info
        TipAppearance31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance31.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchK_PointD.TextTipAppearance = TipAppearance31
        Me.sprSchK_PointD.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSchK_PointD.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprSchK_PointD_Sheet1
        '
        Me.sprSchK_PointD_Sheet1.Reset()
        Me.sprSchK_PointD_Sheet1.SheetName = "Sheet1"
        Me.sprSchK_PointD_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSchK_PointD_Sheet1.ColumnCount = 11
        Me.sprSchK_PointD_Sheet1.RowCount = 2
        Me.sprSchK_PointD_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "First Name"
        Me.sprSchK_PointD_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Middle Name"
        Me.sprSchK_PointD_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Last Name"
        Me.sprSchK_PointD_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Address1"
        Me.sprSchK_PointD_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Address2"
        Me.sprSchK_PointD_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Address3"
        Me.sprSchK_PointD_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Address4"
        Me.sprSchK_PointD_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "State"
        Me.sprSchK_PointD_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "PIN"
        Me.sprSchK_PointD_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "PAN"
        Me.sprSchK_PointD_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Aadhar No"
        Me.sprSchK_PointD_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointD_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSchK_PointD_Sheet1.ColumnHeader.Rows.Get(0).Height = 22.0!
        Me.sprSchK_PointD_Sheet1.Columns.Get(0).Label = "First Name"
        Me.sprSchK_PointD_Sheet1.Columns.Get(0).Width = 100.0!
        Me.sprSchK_PointD_Sheet1.Columns.Get(1).Label = "Middle Name"
        Me.sprSchK_PointD_Sheet1.Columns.Get(1).Width = 100.0!
        Me.sprSchK_PointD_Sheet1.Columns.Get(2).Label = "Last Name"
        Me.sprSchK_PointD_Sheet1.Columns.Get(2).Width = 100.0!
        Me.sprSchK_PointD_Sheet1.Columns.Get(3).Label = "Address1"
        Me.sprSchK_PointD_Sheet1.Columns.Get(3).Width = 100.0!
        Me.sprSchK_PointD_Sheet1.Columns.Get(4).Label = "Address2"
        Me.sprSchK_PointD_Sheet1.Columns.Get(4).Width = 100.0!
        Me.sprSchK_PointD_Sheet1.Columns.Get(5).Label = "Address3"
        Me.sprSchK_PointD_Sheet1.Columns.Get(5).Width = 100.0!
        Me.sprSchK_PointD_Sheet1.Columns.Get(6).Label = "Address4"
        Me.sprSchK_PointD_Sheet1.Columns.Get(6).Width = 100.0!
        ComboBoxCellType12.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprSchK_PointD_Sheet1.Columns.Get(7).CellType = ComboBoxCellType12
        Me.sprSchK_PointD_Sheet1.Columns.Get(7).Label = "State"
        Me.sprSchK_PointD_Sheet1.Columns.Get(7).Width = 80.0!
        MaskCellType13.Mask = "######"
        Me.sprSchK_PointD_Sheet1.Columns.Get(8).CellType = MaskCellType13
        Me.sprSchK_PointD_Sheet1.Columns.Get(8).Label = "PIN"
        MaskCellType14.Mask = "UUUUU####U"
        Me.sprSchK_PointD_Sheet1.Columns.Get(9).CellType = MaskCellType14
        Me.sprSchK_PointD_Sheet1.Columns.Get(9).Label = "PAN"
        Me.sprSchK_PointD_Sheet1.Columns.Get(9).Width = 90.0!
        TextCellType3.MaxLength = 50
        Me.sprSchK_PointD_Sheet1.Columns.Get(10).CellType = TextCellType3
        Me.sprSchK_PointD_Sheet1.Columns.Get(10).Label = "Aadhar No"
        Me.sprSchK_PointD_Sheet1.Columns.Get(10).Width = 125.0!
        Me.sprSchK_PointD_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointD_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprSchK_PointD_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointD_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSchK_PointD_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointD_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSchK_PointD_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(25, 1001)
        Me.Label56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(561, 17)
        Me.Label56.TabIndex = 11
        Me.Label56.Text = "A.  Name(s) of Author(s) / Founder(s)  / Settlor(s)   and address(es), if alive"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(25, 1145)
        Me.Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(734, 17)
        Me.Label57.TabIndex = 12
        Me.Label57.Text = "B.  Name(s)  of the persons(s)  who was / were  Trustee(s) / Mangers(s) during th" & _
    "e previous year(s)"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(25, 1292)
        Me.Label59.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(934, 17)
        Me.Label59.TabIndex = 14
        Me.Label59.Text = "C.  Name(s)  of the person(s) who has / have made substantial contribution to the " & _
    "Trust / Institution in terms of section 13(3)(b)"
        '
        'sprSchK_PointC
        '
        Me.sprSchK_PointC.About = "3.0.2004.2005"
        Me.sprSchK_PointC.AccessibleDescription = "sprSchK_PointC, Sheet1, Row 0, Column 0, "
        Me.sprSchK_PointC.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchK_PointC.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSchK_PointC.EditModeReplace = True
        Me.sprSchK_PointC.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSchK_PointC.Location = New System.Drawing.Point(3, 1312)
        Me.sprSchK_PointC.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchK_PointC.Name = "sprSchK_PointC"
        Me.sprSchK_PointC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchK_PointC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchK_PointC_Sheet1})
        Me.sprSchK_PointC.Size = New System.Drawing.Size(1317, 110)
        Me.sprSchK_PointC.TabIndex = 17
        TipAppearance45.BackColor = System.Drawing.SystemColors.Info
        TipAppearance45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance45.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchK_PointC.TextTipAppearance = TipAppearance45
        Me.sprSchK_PointC.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSchK_PointC.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprSchK_PointC_Sheet1
        '
        Me.sprSchK_PointC_Sheet1.Reset()
        Me.sprSchK_PointC_Sheet1.SheetName = "Sheet1"
        Me.sprSchK_PointC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSchK_PointC_Sheet1.ColumnCount = 11
        Me.sprSchK_PointC_Sheet1.RowCount = 2
        Me.sprSchK_PointC_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "First Name"
        Me.sprSchK_PointC_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Middle Name"
        Me.sprSchK_PointC_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Last Name"
        Me.sprSchK_PointC_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Address1"
        Me.sprSchK_PointC_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Address2"
        Me.sprSchK_PointC_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Address3"
        Me.sprSchK_PointC_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Address4"
        Me.sprSchK_PointC_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "State"
        Me.sprSchK_PointC_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "PIN"
        Me.sprSchK_PointC_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "PAN"
        Me.sprSchK_PointC_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Aadhar No"
        Me.sprSchK_PointC_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointC_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSchK_PointC_Sheet1.ColumnHeader.Rows.Get(0).Height = 22.0!
        Me.sprSchK_PointC_Sheet1.Columns.Get(0).Label = "First Name"
        Me.sprSchK_PointC_Sheet1.Columns.Get(0).Width = 100.0!
        Me.sprSchK_PointC_Sheet1.Columns.Get(1).Label = "Middle Name"
        Me.sprSchK_PointC_Sheet1.Columns.Get(1).Width = 100.0!
        Me.sprSchK_PointC_Sheet1.Columns.Get(2).Label = "Last Name"
        Me.sprSchK_PointC_Sheet1.Columns.Get(2).Width = 100.0!
        Me.sprSchK_PointC_Sheet1.Columns.Get(3).Label = "Address1"
        Me.sprSchK_PointC_Sheet1.Columns.Get(3).Width = 100.0!
        Me.sprSchK_PointC_Sheet1.Columns.Get(4).Label = "Address2"
        Me.sprSchK_PointC_Sheet1.Columns.Get(4).Width = 100.0!
        Me.sprSchK_PointC_Sheet1.Columns.Get(5).Label = "Address3"
        Me.sprSchK_PointC_Sheet1.Columns.Get(5).Width = 100.0!
        Me.sprSchK_PointC_Sheet1.Columns.Get(6).Label = "Address4"
        Me.sprSchK_PointC_Sheet1.Columns.Get(6).Width = 100.0!
        ComboBoxCellType13.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprSchK_PointC_Sheet1.Columns.Get(7).CellType = ComboBoxCellType13
        Me.sprSchK_PointC_Sheet1.Columns.Get(7).Label = "State"
        Me.sprSchK_PointC_Sheet1.Columns.Get(7).Width = 80.0!
        MaskCellType15.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType15.Mask = "######"
        Me.sprSchK_PointC_Sheet1.Columns.Get(8).CellType = MaskCellType15
        Me.sprSchK_PointC_Sheet1.Columns.Get(8).Label = "PIN"
        MaskCellType16.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType16.Mask = "UUUUU####U"
        Me.sprSchK_PointC_Sheet1.Columns.Get(9).CellType = MaskCellType16
        Me.sprSchK_PointC_Sheet1.Columns.Get(9).Label = "PAN"
        Me.sprSchK_PointC_Sheet1.Columns.Get(9).Width = 90.0!
        TextCellType4.MaxLength = 50
        TextCellType4.WordWrap = True
        Me.sprSchK_PointC_Sheet1.Columns.Get(10).CellType = TextCellType4
        Me.sprSchK_PointC_Sheet1.Columns.Get(10).Label = "Aadhar No"
        Me.sprSchK_PointC_Sheet1.Columns.Get(10).Width = 125.0!
        Me.sprSchK_PointC_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointC_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprSchK_PointC_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointC_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSchK_PointC_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointC_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSchK_PointC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnCopyPartC
        '
        Me.btnCopyPartC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCopyPartC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopyPartC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnCopyPartC.Location = New System.Drawing.Point(944, 4)
        Me.btnCopyPartC.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCopyPartC.Name = "btnCopyPartC"
        Me.btnCopyPartC.Size = New System.Drawing.Size(237, 31)
        Me.btnCopyPartC.TabIndex = 237
        Me.btnCopyPartC.Text = "Copy Previous Year Data"
        Me.btnCopyPartC.UseVisualStyleBackColor = True
        '
        'txtCorpusFund
        '
        Me.txtCorpusFund.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCorpusFund.Location = New System.Drawing.Point(576, 25)
        Me.txtCorpusFund.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCorpusFund.Name = "txtCorpusFund"
        Me.txtCorpusFund.Size = New System.Drawing.Size(133, 26)
        Me.txtCorpusFund.TabIndex = 0
        Me.txtCorpusFund.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sprSchK_PointB
        '
        Me.sprSchK_PointB.About = "3.0.2004.2005"
        Me.sprSchK_PointB.AccessibleDescription = "sprSchK_PointB, Sheet1, Row 0, Column 0, "
        Me.sprSchK_PointB.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchK_PointB.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSchK_PointB.EditModeReplace = True
        Me.sprSchK_PointB.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSchK_PointB.Location = New System.Drawing.Point(8, 1168)
        Me.sprSchK_PointB.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchK_PointB.Name = "sprSchK_PointB"
        Me.sprSchK_PointB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchK_PointB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchK_PointB_Sheet1})
        Me.sprSchK_PointB.Size = New System.Drawing.Size(1317, 114)
        Me.sprSchK_PointB.TabIndex = 16
        TipAppearance46.BackColor = System.Drawing.SystemColors.Info
        TipAppearance46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance46.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchK_PointB.TextTipAppearance = TipAppearance46
        Me.sprSchK_PointB.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSchK_PointB.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprSchK_PointB_Sheet1
        '
        Me.sprSchK_PointB_Sheet1.Reset()
        Me.sprSchK_PointB_Sheet1.SheetName = "Sheet1"
        Me.sprSchK_PointB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSchK_PointB_Sheet1.ColumnCount = 11
        Me.sprSchK_PointB_Sheet1.RowCount = 2
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "First Name"
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Middle Name"
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Last Name"
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Address1"
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Address2"
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Address3"
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Address4"
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "State"
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "PIN"
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "PAN"
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Aadhar No"
        Me.sprSchK_PointB_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointB_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Rows.Get(0).Height = 22.0!
        Me.sprSchK_PointB_Sheet1.Columns.Get(0).Label = "First Name"
        Me.sprSchK_PointB_Sheet1.Columns.Get(0).Width = 100.0!
        Me.sprSchK_PointB_Sheet1.Columns.Get(1).Label = "Middle Name"
        Me.sprSchK_PointB_Sheet1.Columns.Get(1).Width = 100.0!
        Me.sprSchK_PointB_Sheet1.Columns.Get(2).Label = "Last Name"
        Me.sprSchK_PointB_Sheet1.Columns.Get(2).Width = 100.0!
        Me.sprSchK_PointB_Sheet1.Columns.Get(3).Label = "Address1"
        Me.sprSchK_PointB_Sheet1.Columns.Get(3).Width = 100.0!
        Me.sprSchK_PointB_Sheet1.Columns.Get(4).Label = "Address2"
        Me.sprSchK_PointB_Sheet1.Columns.Get(4).Width = 100.0!
        Me.sprSchK_PointB_Sheet1.Columns.Get(5).Label = "Address3"
        Me.sprSchK_PointB_Sheet1.Columns.Get(5).Width = 100.0!
        Me.sprSchK_PointB_Sheet1.Columns.Get(6).Label = "Address4"
        Me.sprSchK_PointB_Sheet1.Columns.Get(6).Width = 100.0!
        ComboBoxCellType15.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprSchK_PointB_Sheet1.Columns.Get(7).CellType = ComboBoxCellType15
        Me.sprSchK_PointB_Sheet1.Columns.Get(7).Label = "State"
        Me.sprSchK_PointB_Sheet1.Columns.Get(7).Width = 80.0!
        MaskCellType19.Mask = "######"
        Me.sprSchK_PointB_Sheet1.Columns.Get(8).CellType = MaskCellType19
        Me.sprSchK_PointB_Sheet1.Columns.Get(8).Label = "PIN"
        MaskCellType20.Mask = "UUUUU####U"
        Me.sprSchK_PointB_Sheet1.Columns.Get(9).CellType = MaskCellType20
        Me.sprSchK_PointB_Sheet1.Columns.Get(9).Label = "PAN"
        Me.sprSchK_PointB_Sheet1.Columns.Get(9).Width = 90.0!
        TextCellType14.MaxLength = 50
        Me.sprSchK_PointB_Sheet1.Columns.Get(10).CellType = TextCellType14
        Me.sprSchK_PointB_Sheet1.Columns.Get(10).Label = "Aadhar No"
        Me.sprSchK_PointB_Sheet1.Columns.Get(10).Width = 118.0!
        Me.sprSchK_PointB_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointB_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprSchK_PointB_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointB_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSchK_PointB_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointB_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSchK_PointB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtNonCorpusFund
        '
        Me.txtNonCorpusFund.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNonCorpusFund.Location = New System.Drawing.Point(576, 55)
        Me.txtNonCorpusFund.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNonCorpusFund.Name = "txtNonCorpusFund"
        Me.txtNonCorpusFund.Size = New System.Drawing.Size(133, 26)
        Me.txtNonCorpusFund.TabIndex = 1
        Me.txtNonCorpusFund.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(56, 27)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(488, 20)
        Me.Label30.TabIndex = 22
        Me.Label30.Text = "a. Balance in the corpus fund as on the day of the previous year."
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(56, 55)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(481, 20)
        Me.Label29.TabIndex = 21
        Me.Label29.Text = "b. Balance in the non-corpus fund as on the last day of the year"
        '
        'sprSchK_PointA
        '
        Me.sprSchK_PointA.About = "3.0.2004.2005"
        Me.sprSchK_PointA.AccessibleDescription = "sprSchK_PointA, Sheet1, Row 0, Column 0, "
        Me.sprSchK_PointA.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchK_PointA.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSchK_PointA.EditModeReplace = True
        Me.sprSchK_PointA.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSchK_PointA.Location = New System.Drawing.Point(8, 1024)
        Me.sprSchK_PointA.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchK_PointA.Name = "sprSchK_PointA"
        Me.sprSchK_PointA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchK_PointA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchK_PointA_Sheet1})
        Me.sprSchK_PointA.Size = New System.Drawing.Size(1317, 107)
        Me.sprSchK_PointA.TabIndex = 15
        TipAppearance47.BackColor = System.Drawing.SystemColors.Info
        TipAppearance47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance47.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchK_PointA.TextTipAppearance = TipAppearance47
        Me.sprSchK_PointA.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSchK_PointA.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprSchK_PointA_Sheet1
        '
        Me.sprSchK_PointA_Sheet1.Reset()
        Me.sprSchK_PointA_Sheet1.SheetName = "Sheet1"
        Me.sprSchK_PointA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSchK_PointA_Sheet1.ColumnCount = 11
        Me.sprSchK_PointA_Sheet1.RowCount = 2
        Me.sprSchK_PointA_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "First Name"
        Me.sprSchK_PointA_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Middle Name"
        Me.sprSchK_PointA_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Last Name"
        Me.sprSchK_PointA_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Address1"
        Me.sprSchK_PointA_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Address2"
        Me.sprSchK_PointA_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Address3"
        Me.sprSchK_PointA_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Address4"
        Me.sprSchK_PointA_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "State"
        Me.sprSchK_PointA_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "PIN"
        Me.sprSchK_PointA_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "PAN"
        Me.sprSchK_PointA_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Aadhar No"
        Me.sprSchK_PointA_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointA_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSchK_PointA_Sheet1.ColumnHeader.Rows.Get(0).Height = 22.0!
        Me.sprSchK_PointA_Sheet1.Columns.Get(0).Label = "First Name"
        Me.sprSchK_PointA_Sheet1.Columns.Get(0).Width = 100.0!
        Me.sprSchK_PointA_Sheet1.Columns.Get(1).Label = "Middle Name"
        Me.sprSchK_PointA_Sheet1.Columns.Get(1).Width = 100.0!
        Me.sprSchK_PointA_Sheet1.Columns.Get(2).Label = "Last Name"
        Me.sprSchK_PointA_Sheet1.Columns.Get(2).Width = 100.0!
        Me.sprSchK_PointA_Sheet1.Columns.Get(3).Label = "Address1"
        Me.sprSchK_PointA_Sheet1.Columns.Get(3).Width = 100.0!
        Me.sprSchK_PointA_Sheet1.Columns.Get(4).Label = "Address2"
        Me.sprSchK_PointA_Sheet1.Columns.Get(4).Width = 100.0!
        Me.sprSchK_PointA_Sheet1.Columns.Get(5).Label = "Address3"
        Me.sprSchK_PointA_Sheet1.Columns.Get(5).Width = 100.0!
        Me.sprSchK_PointA_Sheet1.Columns.Get(6).Label = "Address4"
        Me.sprSchK_PointA_Sheet1.Columns.Get(6).Width = 100.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprSchK_PointA_Sheet1.Columns.Get(7).CellType = ComboBoxCellType1
        Me.sprSchK_PointA_Sheet1.Columns.Get(7).Label = "State"
        Me.sprSchK_PointA_Sheet1.Columns.Get(7).Width = 80.0!
        MaskCellType1.Mask = "######"
        Me.sprSchK_PointA_Sheet1.Columns.Get(8).CellType = MaskCellType1
        Me.sprSchK_PointA_Sheet1.Columns.Get(8).Label = "PIN"
        MaskCellType2.Mask = "UUUUU####U"
        Me.sprSchK_PointA_Sheet1.Columns.Get(9).CellType = MaskCellType2
        Me.sprSchK_PointA_Sheet1.Columns.Get(9).Label = "PAN"
        Me.sprSchK_PointA_Sheet1.Columns.Get(9).Width = 90.0!
        TextCellType5.MaxLength = 50
        Me.sprSchK_PointA_Sheet1.Columns.Get(10).CellType = TextCellType5
        Me.sprSchK_PointA_Sheet1.Columns.Get(10).Label = "Aadhar No"
        Me.sprSchK_PointA_Sheet1.Columns.Get(10).Width = 125.0!
        Me.sprSchK_PointA_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointA_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprSchK_PointA_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointA_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSchK_PointA_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointA_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSchK_PointA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(957, 1434)
        Me.Label60.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(13, 20)
        Me.Label60.TabIndex = 19
        Me.Label60.Text = "."
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(25, 719)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(1115, 17)
        Me.Label54.TabIndex = 9
        Me.Label54.Text = "Part E -  Voluntary contributions/donations received in kind but not converted in" & _
    "to investments in the specified modes u/s 11(5)  within the time provided"
        '
        'sprPartD
        '
        Me.sprPartD.About = "3.0.2004.2005"
        Me.sprPartD.AccessibleDescription = "sprPartD, Sheet1, Row 0, Column 0, "
        Me.sprPartD.BackColor = System.Drawing.Color.Transparent
        Me.sprPartD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprPartD.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprPartD.EditModeReplace = True
        Me.sprPartD.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprPartD.Location = New System.Drawing.Point(32, 742)
        Me.sprPartD.Margin = New System.Windows.Forms.Padding(4)
        Me.sprPartD.Name = "sprPartD"
        Me.sprPartD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprPartD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPartD_Sheet1})
        Me.sprPartD.Size = New System.Drawing.Size(1259, 182)
        Me.sprPartD.TabIndex = 8
        TipAppearance24.BackColor = System.Drawing.SystemColors.Info
        TipAppearance24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance24.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprPartD.TextTipAppearance = TipAppearance24
        Me.sprPartD.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprPartD.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprPartD_Sheet1
        '
        Me.sprPartD_Sheet1.Reset()
        Me.sprPartD_Sheet1.SheetName = "Sheet1"
        Me.sprPartD_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprPartD_Sheet1.ColumnCount = 13
        Me.sprPartD_Sheet1.RowCount = 5
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "First Name"
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Middle Name"
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Last Name"
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Address1"
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Address2"
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Address3"
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Address4"
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "State"
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "PIN"
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Value of contribution / donation (3)"
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Amount out of (3) invested in modes prescribed under section11(5)"
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Balance to be treated as income under section 11(3)"
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "Value of contribution applied towards objective"
        Me.sprPartD_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPartD_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprPartD_Sheet1.ColumnHeader.Rows.Get(0).Height = 53.0!
        Me.sprPartD_Sheet1.Columns.Get(0).Label = "First Name"
        Me.sprPartD_Sheet1.Columns.Get(0).Width = 100.0!
        Me.sprPartD_Sheet1.Columns.Get(1).Label = "Middle Name"
        Me.sprPartD_Sheet1.Columns.Get(1).Width = 100.0!
        Me.sprPartD_Sheet1.Columns.Get(2).Label = "Last Name"
        Me.sprPartD_Sheet1.Columns.Get(2).Width = 100.0!
        Me.sprPartD_Sheet1.Columns.Get(3).Label = "Address1"
        Me.sprPartD_Sheet1.Columns.Get(3).Width = 100.0!
        Me.sprPartD_Sheet1.Columns.Get(4).Label = "Address2"
        Me.sprPartD_Sheet1.Columns.Get(4).Width = 100.0!
        Me.sprPartD_Sheet1.Columns.Get(5).Label = "Address3"
        Me.sprPartD_Sheet1.Columns.Get(5).Width = 100.0!
        Me.sprPartD_Sheet1.Columns.Get(6).Label = "Address4"
        Me.sprPartD_Sheet1.Columns.Get(6).Width = 100.0!
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprPartD_Sheet1.Columns.Get(7).CellType = ComboBoxCellType4
        Me.sprPartD_Sheet1.Columns.Get(7).Label = "State"
        Me.sprPartD_Sheet1.Columns.Get(7).Width = 80.0!
        MaskCellType3.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType3.Mask = "######"
        Me.sprPartD_Sheet1.Columns.Get(8).CellType = MaskCellType3
        Me.sprPartD_Sheet1.Columns.Get(8).Label = "PIN"
        Me.sprPartD_Sheet1.Columns.Get(8).Width = 49.0!
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.FixedPoint = False
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = 0.0R
        Me.sprPartD_Sheet1.Columns.Get(9).CellType = NumberCellType4
        Me.sprPartD_Sheet1.Columns.Get(9).Label = "Value of contribution / donation (3)"
        Me.sprPartD_Sheet1.Columns.Get(9).Width = 112.0!
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = 0.0R
        Me.sprPartD_Sheet1.Columns.Get(10).CellType = NumberCellType5
        Me.sprPartD_Sheet1.Columns.Get(10).Label = "Amount out of (3) invested in modes prescribed under section11(5)"
        Me.sprPartD_Sheet1.Columns.Get(10).Width = 163.0!
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = 0.0R
        Me.sprPartD_Sheet1.Columns.Get(11).CellType = NumberCellType6
        Me.sprPartD_Sheet1.Columns.Get(11).Label = "Balance to be treated as income under section 11(3)"
        Me.sprPartD_Sheet1.Columns.Get(11).Width = 149.0!
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 99999999999999.0R
        NumberCellType7.MinimumValue = 0.0R
        Me.sprPartD_Sheet1.Columns.Get(12).CellType = NumberCellType7
        Me.sprPartD_Sheet1.Columns.Get(12).Label = "Value of contribution applied towards objective"
        Me.sprPartD_Sheet1.Columns.Get(12).Width = 131.0!
        Me.sprPartD_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprPartD_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprPartD_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPartD_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprPartD_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPartD_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprPartD_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(25, 496)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(508, 17)
        Me.Label22.TabIndex = 7
        Me.Label22.Text = "Part D - Other investments as on the last day of the previous year(s)"
        '
        'sprPartC
        '
        Me.sprPartC.About = "3.0.2004.2005"
        Me.sprPartC.AccessibleDescription = "sprPartC, Sheet1, Row 0, Column 0, "
        Me.sprPartC.BackColor = System.Drawing.Color.Transparent
        Me.sprPartC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprPartC.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprPartC.EditModeReplace = True
        Me.sprPartC.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprPartC.Location = New System.Drawing.Point(32, 518)
        Me.sprPartC.Margin = New System.Windows.Forms.Padding(4)
        Me.sprPartC.Name = "sprPartC"
        Me.sprPartC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprPartC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPartC_Sheet1})
        Me.sprPartC.Size = New System.Drawing.Size(1261, 198)
        Me.sprPartC.TabIndex = 6
        TipAppearance26.BackColor = System.Drawing.SystemColors.Info
        TipAppearance26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance26.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprPartC.TextTipAppearance = TipAppearance26
        Me.sprPartC.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprPartC.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprPartC_Sheet1
        '
        Me.sprPartC_Sheet1.Reset()
        Me.sprPartC_Sheet1.SheetName = "Sheet1"
        Me.sprPartC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprPartC_Sheet1.ColumnCount = 13
        Me.sprPartC_Sheet1.RowCount = 5
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "First Name "
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Middle Name"
    End Sub
End Class
