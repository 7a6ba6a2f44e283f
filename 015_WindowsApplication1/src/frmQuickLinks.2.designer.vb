Partial Class frmQuickLinks
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQuickLinks))
        Dim TextCellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder11 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim LineBorder12 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim LineBorder13 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim LineBorder14 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim LineBorder15 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim LineBorder16 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim LineBorder17 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim LineBorder18 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim LineBorder19 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim LineBorder20 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim LineBorder21 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim TextCellType25 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder22 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim LineBorder23 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim LineBorder24 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim LineBorder25 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim LineBorder26 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim LineBorder27 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim LineBorder28 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim LineBorder29 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim LineBorder30 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim LineBorder31 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim LineBorder32 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType26 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType27 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType28 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType29 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType30 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType31 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType32 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType33 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType34 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType35 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType36 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType37 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType38 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType39 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.sprNewtaxRegime_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprNewtaxRegime_Sheet1.ColumnHeader.Rows.Get(0).Height = 45.0!
        Me.sprNewtaxRegime_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprNewtaxRegime_Sheet1.Columns.Get(0).ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprNewtaxRegime_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprNewtaxRegime_Sheet1.Columns.Get(0).Label = "Income Range"
        Me.sprNewtaxRegime_Sheet1.Columns.Get(0).Locked = True
        Me.sprNewtaxRegime_Sheet1.Columns.Get(0).Width = 216.0!
        Me.sprNewtaxRegime_Sheet1.Columns.Get(1).CellType = TextCellType23
        Me.sprNewtaxRegime_Sheet1.Columns.Get(1).ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprNewtaxRegime_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprNewtaxRegime_Sheet1.Columns.Get(1).Label = "Income Tax Rate"
        Me.sprNewtaxRegime_Sheet1.Columns.Get(1).Locked = True
        Me.sprNewtaxRegime_Sheet1.Columns.Get(1).Width = 236.0!
        Me.sprNewtaxRegime_Sheet1.Columns.Get(2).CellType = TextCellType24
        Me.sprNewtaxRegime_Sheet1.Columns.Get(2).ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprNewtaxRegime_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprNewtaxRegime_Sheet1.Columns.Get(2).Label = "Edu. Cess and S.H. Edu. Cess"
        Me.sprNewtaxRegime_Sheet1.Columns.Get(2).Locked = True
        Me.sprNewtaxRegime_Sheet1.Columns.Get(2).Width = 412.0!
        Me.sprNewtaxRegime_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprNewtaxRegime_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprNewtaxRegime_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprNewtaxRegime_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprNewtaxRegime_Sheet1.RowHeader.Visible = False
        Me.sprNewtaxRegime_Sheet1.Rows.Get(0).Height = 34.0!
        Me.sprNewtaxRegime_Sheet1.Rows.Get(8).Height = 110.0!
        Me.sprNewtaxRegime_Sheet1.Rows.Get(9).Height = 54.0!
        Me.sprNewtaxRegime_Sheet1.Rows.Get(10).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Rows.Get(10).Height = 34.0!
        Me.sprNewtaxRegime_Sheet1.Rows.Get(11).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Rows.Get(11).Height = 26.0!
        Me.sprNewtaxRegime_Sheet1.Rows.Get(12).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Rows.Get(12).Height = 27.0!
        Me.sprNewtaxRegime_Sheet1.Rows.Get(13).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Rows.Get(13).Height = 29.0!
        Me.sprNewtaxRegime_Sheet1.Rows.Get(14).Border = LineBorder11
        Me.sprNewtaxRegime_Sheet1.Rows.Get(14).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Rows.Get(14).Height = 28.0!
        Me.sprNewtaxRegime_Sheet1.Rows.Get(15).Border = LineBorder12
        Me.sprNewtaxRegime_Sheet1.Rows.Get(15).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Rows.Get(15).Height = 30.0!
        Me.sprNewtaxRegime_Sheet1.Rows.Get(16).Border = LineBorder13
        Me.sprNewtaxRegime_Sheet1.Rows.Get(16).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Rows.Get(16).Height = 29.0!
        Me.sprNewtaxRegime_Sheet1.Rows.Get(17).Border = LineBorder14
        Me.sprNewtaxRegime_Sheet1.Rows.Get(17).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Rows.Get(17).Height = 31.0!
        Me.sprNewtaxRegime_Sheet1.Rows.Get(18).Border = LineBorder15
        Me.sprNewtaxRegime_Sheet1.Rows.Get(18).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Rows.Get(18).Height = 28.0!
        Me.sprNewtaxRegime_Sheet1.Rows.Get(19).Border = LineBorder16
        Me.sprNewtaxRegime_Sheet1.Rows.Get(19).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Rows.Get(19).Height = 27.0!
        Me.sprNewtaxRegime_Sheet1.Rows.Get(20).Border = LineBorder17
        Me.sprNewtaxRegime_Sheet1.Rows.Get(20).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Rows.Get(20).Height = 28.0!
        Me.sprNewtaxRegime_Sheet1.Rows.Get(21).Border = LineBorder18
        Me.sprNewtaxRegime_Sheet1.Rows.Get(21).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Rows.Get(21).Height = 26.0!
        Me.sprNewtaxRegime_Sheet1.Rows.Get(22).Border = LineBorder19
        Me.sprNewtaxRegime_Sheet1.Rows.Get(22).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Rows.Get(22).Height = 27.0!
        Me.sprNewtaxRegime_Sheet1.Rows.Get(23).Border = LineBorder20
        Me.sprNewtaxRegime_Sheet1.Rows.Get(23).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNewtaxRegime_Sheet1.Rows.Get(23).Height = 31.0!
        Me.sprNewtaxRegime_Sheet1.Rows.Get(24).Border = LineBorder21
        TextCellType25.Multiline = True
        TextCellType25.WordWrap = True
        Me.sprNewtaxRegime_Sheet1.Rows.Get(24).CellType = TextCellType25
        Me.sprNewtaxRegime_Sheet1.Rows.Get(24).Height = 107.0!
        Me.sprNewtaxRegime_Sheet1.Rows.Get(25).Height = 28.0!
        Me.sprNewtaxRegime_Sheet1.Rows.Get(26).Border = LineBorder22
        Me.sprNewtaxRegime_Sheet1.Rows.Get(26).Height = 57.0!
        Me.sprNewtaxRegime_Sheet1.Rows.Get(27).Border = LineBorder23
        Me.sprNewtaxRegime_Sheet1.Rows.Get(28).Border = LineBorder24
        Me.sprNewtaxRegime_Sheet1.Rows.Get(29).Border = LineBorder25
        Me.sprNewtaxRegime_Sheet1.Rows.Get(30).Border = LineBorder26
        Me.sprNewtaxRegime_Sheet1.Rows.Get(31).Border = LineBorder27
        Me.sprNewtaxRegime_Sheet1.Rows.Get(32).Border = LineBorder28
        Me.sprNewtaxRegime_Sheet1.Rows.Get(33).Border = LineBorder29
        Me.sprNewtaxRegime_Sheet1.Rows.Get(34).Border = LineBorder30
        Me.sprNewtaxRegime_Sheet1.Rows.Get(35).Border = LineBorder31
        Me.sprNewtaxRegime_Sheet1.Rows.Get(36).Border = LineBorder32
        Me.sprNewtaxRegime_Sheet1.Rows.Get(36).Height = 76.0!
        Me.sprNewtaxRegime_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprNewtaxRegime_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprNewtaxRegime_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprNewtaxRegime_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'lblNewTaxRegimeDtls
        '
        Me.lblNewTaxRegimeDtls.Location = New System.Drawing.Point(604, 82)
        Me.lblNewTaxRegimeDtls.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNewTaxRegimeDtls.Name = "lblNewTaxRegimeDtls"
        Me.lblNewTaxRegimeDtls.Size = New System.Drawing.Size(143, 62)
        Me.lblNewTaxRegimeDtls.TabIndex = 6
        Me.lblNewTaxRegimeDtls.Text = resources.GetString("lblNewTaxRegimeDtls.Text")
        '
        'sprForOther
        '
        Me.sprForOther.About = "3.0.2004.2005"
        Me.sprForOther.AccessibleDescription = "sprForOther, Sheet1, Row 0, Column 0, "
        Me.sprForOther.BackColor = System.Drawing.Color.Transparent
        Me.sprForOther.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprForOther.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprForOther.Location = New System.Drawing.Point(307, 66)
        Me.sprForOther.Margin = New System.Windows.Forms.Padding(4)
        Me.sprForOther.Name = "sprForOther"
        Me.sprForOther.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprForOther.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprForOther_Sheet1})
        Me.sprForOther.Size = New System.Drawing.Size(198, 118)
        Me.sprForOther.TabIndex = 4
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprForOther.TextTipAppearance = TipAppearance4
        Me.sprForOther.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'sprForOther_Sheet1
        '
        Me.sprForOther_Sheet1.Reset()
        Me.sprForOther_Sheet1.SheetName = "Sheet1"
        Me.sprForOther_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprForOther_Sheet1.ColumnCount = 3
        Me.sprForOther_Sheet1.RowCount = 53
        Me.sprForOther_Sheet1.Cells.Get(0, 0).ColumnSpan = 3
        Me.sprForOther_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForOther_Sheet1.Cells.Get(0, 0).Value = "From  A.Y 2020-21 "
        Me.sprForOther_Sheet1.Cells.Get(1, 0).Value = "Up to Rs. 2,50,000"
        Me.sprForOther_Sheet1.Cells.Get(1, 1).Value = "Nil"
        Me.sprForOther_Sheet1.Cells.Get(1, 2).Value = "Nil"
        Me.sprForOther_Sheet1.Cells.Get(2, 0).Value = "> Rs. 2,50,000 & <= Rs. 5,00,000"
        Me.sprForOther_Sheet1.Cells.Get(2, 1).Value = 0.05R
        Me.sprForOther_Sheet1.Cells.Get(2, 2).Value = 0.04R
        Me.sprForOther_Sheet1.Cells.Get(3, 0).Value = "> Rs.5,00,000 & <=  Rs. 10,00,000"
        Me.sprForOther_Sheet1.Cells.Get(3, 1).Value = 0.2R
        Me.sprForOther_Sheet1.Cells.Get(3, 2).Value = 0.04R
        Me.sprForOther_Sheet1.Cells.Get(4, 0).Value = "Above  Rs. 10,00,000"
        Me.sprForOther_Sheet1.Cells.Get(4, 1).Value = 0.3R
        Me.sprForOther_Sheet1.Cells.Get(4, 2).Value = 0.04R
        TextCellType26.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        TextCellType26.MaxLength = 1000
        TextCellType26.Multiline = True
        TextCellType26.WordWrap = True
        Me.sprForOther_Sheet1.Cells.Get(5, 0).CellType = TextCellType26
        Me.sprForOther_Sheet1.Cells.Get(5, 0).ColumnSpan = 3
        Me.sprForOther_Sheet1.Cells.Get(5, 0).Value = resources.GetString("resource.Value4")
        Me.sprForOther_Sheet1.Cells.Get(6, 0).ColumnSpan = 3
        Me.sprForOther_Sheet1.Cells.Get(6, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForOther_Sheet1.Cells.Get(6, 0).Value = "For  A.Y ( 2019-20 and 2018-19 )"
        Me.sprForOther_Sheet1.Cells.Get(7, 0).Value = "Up to Rs. 2,50,000"
        Me.sprForOther_Sheet1.Cells.Get(7, 1).Value = "Nil"
        Me.sprForOther_Sheet1.Cells.Get(7, 2).Value = "Nil"
        Me.sprForOther_Sheet1.Cells.Get(8, 0).Value = "> Rs. 2,50,000 & <= Rs. 5,00,000"
        Me.sprForOther_Sheet1.Cells.Get(8, 1).Value = 0.05R
        Me.sprForOther_Sheet1.Cells.Get(8, 2).Value = "AY 2018-19 (3 %)  and AY 2019-20 (4 %)"
        Me.sprForOther_Sheet1.Cells.Get(9, 0).Value = "> Rs.5,00,000 & <=  Rs. 10,00,000"
        Me.sprForOther_Sheet1.Cells.Get(9, 1).Value = 0.2R
        Me.sprForOther_Sheet1.Cells.Get(9, 2).Value = "AY 2018-19 (3 %)  and AY 2019-20 (4 %)"
        Me.sprForOther_Sheet1.Cells.Get(10, 0).Value = "Above  Rs. 10,00,000"
        Me.sprForOther_Sheet1.Cells.Get(10, 1).Value = 0.3R
        Me.sprForOther_Sheet1.Cells.Get(10, 2).Value = "AY 2018-19 (3 %)  and AY 2019-20 (4 %)"
        TextCellType27.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        TextCellType27.MaxLength = 1000
        TextCellType27.Multiline = True
        TextCellType27.WordWrap = True
        Me.sprForOther_Sheet1.Cells.Get(11, 0).CellType = TextCellType27
        Me.sprForOther_Sheet1.Cells.Get(11, 0).ColumnSpan = 3
        Me.sprForOther_Sheet1.Cells.Get(11, 0).Value = resources.GetString("resource.Value5")
        TextCellType28.MaxLength = 5000
        TextCellType28.Multiline = True
        TextCellType28.WordWrap = True
        Me.sprForOther_Sheet1.Cells.Get(12, 0).CellType = TextCellType28
        Me.sprForOther_Sheet1.Cells.Get(12, 0).ColumnSpan = 3
        Me.sprForOther_Sheet1.Cells.Get(12, 0).Value = resources.GetString("resource.Value6")
        Me.sprForOther_Sheet1.Cells.Get(13, 0).ColumnSpan = 3
        Me.sprForOther_Sheet1.Cells.Get(13, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForOther_Sheet1.Cells.Get(13, 0).Value = "For  A.Y ( 2017-18, 2016-17 and 2015 - 16  )"
        Me.sprForOther_Sheet1.Cells.Get(14, 0).Value = "Up to Rs. 2,50,000"
        Me.sprForOther_Sheet1.Cells.Get(14, 1).Value = "Nil"
        Me.sprForOther_Sheet1.Cells.Get(14, 2).Value = "Nil"
        Me.sprForOther_Sheet1.Cells.Get(15, 0).Value = "> Rs. 2,50,000 & <= Rs. 5,00,000"
        Me.sprForOther_Sheet1.Cells.Get(15, 1).Value = 0.1R
        Me.sprForOther_Sheet1.Cells.Get(15, 2).Value = 0.03R
        Me.sprForOther_Sheet1.Cells.Get(16, 0).Value = "> Rs.5,00,000 & <=  Rs. 10,00,000"
        Me.sprForOther_Sheet1.Cells.Get(16, 1).Value = 0.2R
        Me.sprForOther_Sheet1.Cells.Get(16, 2).Value = 0.03R
        Me.sprForOther_Sheet1.Cells.Get(17, 0).Value = "Above  Rs. 10,00,000"
        Me.sprForOther_Sheet1.Cells.Get(17, 1).Value = 0.3R
        Me.sprForOther_Sheet1.Cells.Get(17, 2).Value = 0.03R
        Me.sprForOther_Sheet1.Cells.Get(18, 0).ColumnSpan = 3
        Me.sprForOther_Sheet1.Cells.Get(18, 0).Value = "Rebate Rs. 5000 for A.Y. 2017-18"
        Me.sprForOther_Sheet1.Cells.Get(19, 0).ColumnSpan = 3
        Me.sprForOther_Sheet1.Cells.Get(19, 0).Value = "Surcharge is 15% of Income Tax if net income exceed Rs. 1 crore AY 2017-18"
        Me.sprForOther_Sheet1.Cells.Get(20, 0).ColumnSpan = 3
        Me.sprForOther_Sheet1.Cells.Get(20, 0).Value = "Surcharge is 12% of Income Tax if net income exceed Rs. 1 crore AY 2016-17"
        Me.sprForOther_Sheet1.Cells.Get(21, 0).ColumnSpan = 3
        Me.sprForOther_Sheet1.Cells.Get(21, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprForOther_Sheet1.Cells.Get(21, 0).Value = "For  A.Y ( 2014 - 15 ) and A.Y (2013-14) "
        Me.sprForOther_Sheet1.Cells.Get(22, 0).Value = "Up to Rs. 2,00,000"
        Me.sprForOther_Sheet1.Cells.Get(22, 1).Value = "Nil"
        Me.sprForOther_Sheet1.Cells.Get(22, 2).Value = "Nil"
        Me.sprForOther_Sheet1.Cells.Get(23, 0).Value = "> Rs. 2,00,000 & <= Rs. 5,00,000"
        Me.sprForOther_Sheet1.Cells.Get(23, 1).Value = 0.1R
        Me.sprForOther_Sheet1.Cells.Get(23, 2).Value = 0.03R
        Me.sprForOther_Sheet1.Cells.Get(24, 0).Value = "> Rs.5,00,000 & <=  Rs. 10,00,000"
        Me.sprForOther_Sheet1.Cells.Get(24, 1).Value = 0.2R
        Me.sprForOther_Sheet1.Cells.Get(24, 2).Value = 0.03R
        Me.sprForOther_Sheet1.Cells.Get(25, 0).Value = "Above  Rs. 10,00,000"
        Me.sprForOther_Sheet1.Cells.Get(25, 1).Value = 0.3R
        Me.sprForOther_Sheet1.Cells.Get(25, 2).Value = 0.03R
        TextCellType29.MaxLength = 6612222
        TextCellType29.Multiline = True
        TextCellType29.WordWrap = True
        Me.sprForOther_Sheet1.Cells.Get(26, 0).CellType = TextCellType29
        Me.sprForOther_Sheet1.Cells.Get(26, 0).ColumnSpan = 3
        Me.sprForOther_Sheet1.Cells.Get(26, 0).Value = "If adjusted total income exceed Rs. 20 Lakh, then Alternate Minimum Tax (AMT) sec " &
    "115JC . i.e., 18.5 % +EC+SHEC"
        TextCellType30.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        TextCellType30.MaxLength = 1000
        TextCellType30.Multiline = True
        TextCellType30.WordWrap = True
        Me.sprForOther_Sheet1.Cells.Get(27, 0).CellType = TextCellType30
        Me.sprForOther_Sheet1.Cells.Get(27, 0).ColumnSpan = 3
        Me.sprForOther_Sheet1.Cells.Get(27, 0).Value = "A resident individual (Whose net income does not exceed Rs. 5 Lakh) can avail rebate" &
    " u/s 87A up to Rs. 2000.It is deductible  from Income tax  before education cess" &
    ". from AY 2014-15"
        Me.sprForOther_Sheet1.Cells.Get(28, 0).ColumnSpan = 3
        Me.sprForOther_Sheet1.Cells.Get(28, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprForOther_Sheet1.Cells.Get(28, 0).Value = "For  A.Y ( 2012 - 13 ) F.Y ( 2011 - 12 )"
        Me.sprForOther_Sheet1.Cells.Get(29, 0).Value = "Up to Rs. 1,80,000"
        Me.sprForOther_Sheet1.Cells.Get(29, 1).Value = "Nil"
        Me.sprForOther_Sheet1.Cells.Get(29, 2).Value = "Nil"
        Me.sprForOther_Sheet1.Cells.Get(30, 0).Value = "> Rs. 1,80,000 & <= Rs. 5,00,000"
        Me.sprForOther_Sheet1.Cells.Get(30, 1).Value = 0.1R
        Me.sprForOther_Sheet1.Cells.Get(30, 2).Value = 0.03R
        Me.sprForOther_Sheet1.Cells.Get(31, 0).Value = "> Rs.5,00,000 & <=  Rs. 8,00,000"
        Me.sprForOther_Sheet1.Cells.Get(31, 1).Value = 0.2R
        Me.sprForOther_Sheet1.Cells.Get(31, 2).Value = 0.03R
        Me.sprForOther_Sheet1.Cells.Get(32, 0).Value = "Above  Rs. 8,00,000"
        Me.sprForOther_Sheet1.Cells.Get(32, 1).Value = 0.3R
        Me.sprForOther_Sheet1.Cells.Get(32, 2).Value = 0.03R
        Me.sprForOther_Sheet1.Cells.Get(33, 0).ColumnSpan = 3
        Me.sprForOther_Sheet1.Cells.Get(33, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForOther_Sheet1.Cells.Get(33, 0).Value = "For  A.Y ( 2011 - 12 ) F.Y ( 2010 - 11 )"
        Me.sprForOther_Sheet1.Cells.Get(34, 0).Value = "Up to Rs. 1,60,000"
        Me.sprForOther_Sheet1.Cells.Get(34, 1).Value = "Nil"
        Me.sprForOther_Sheet1.Cells.Get(34, 2).Value = "Nil"
        Me.sprForOther_Sheet1.Cells.Get(35, 0).Value = "> Rs. 1,60,000 & <= Rs. 5,00,000"
        Me.sprForOther_Sheet1.Cells.Get(35, 1).Value = 0.1R
        Me.sprForOther_Sheet1.Cells.Get(35, 2).Value = 0.03R
        Me.sprForOther_Sheet1.Cells.Get(36, 0).Value = "> Rs.5,00,000 & <=  Rs. 8,00,000"
        Me.sprForOther_Sheet1.Cells.Get(36, 1).Value = 0.2R
        Me.sprForOther_Sheet1.Cells.Get(36, 2).Value = 0.03R
        Me.sprForOther_Sheet1.Cells.Get(37, 0).Value = "Above  Rs. 8,00,000"
        Me.sprForOther_Sheet1.Cells.Get(37, 1).Value = 0.3R
        Me.sprForOther_Sheet1.Cells.Get(37, 2).Value = 0.03R
        Me.sprForOther_Sheet1.Cells.Get(38, 0).ColumnSpan = 3
        Me.sprForOther_Sheet1.Cells.Get(38, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForOther_Sheet1.Cells.Get(38, 0).Value = "For  A.Y ( 2010 - 11 ) F.Y ( 2009 - 10 )"
        Me.sprForOther_Sheet1.Cells.Get(39, 0).Value = "Up to Rs. 1,60,000"
        Me.sprForOther_Sheet1.Cells.Get(39, 1).Value = "Nil"
        Me.sprForOther_Sheet1.Cells.Get(39, 2).Value = "Nil"
        Me.sprForOther_Sheet1.Cells.Get(40, 0).Value = "> Rs. 1,60,000 & <= Rs. 3,00,000"
        Me.sprForOther_Sheet1.Cells.Get(40, 1).Value = 0.1R
        Me.sprForOther_Sheet1.Cells.Get(40, 2).Value = 0.03R
        Me.sprForOther_Sheet1.Cells.Get(41, 0).Value = "> Rs.3,00,000 & <=  Rs. 5,00,000"
        Me.sprForOther_Sheet1.Cells.Get(41, 1).Value = 0.2R
        Me.sprForOther_Sheet1.Cells.Get(41, 2).Value = 0.03R
        Me.sprForOther_Sheet1.Cells.Get(42, 0).Value = "Above  Rs. 5,00,000"
        Me.sprForOther_Sheet1.Cells.Get(42, 1).Value = 0.3R
        Me.sprForOther_Sheet1.Cells.Get(42, 2).Value = 0.03R
        Me.sprForOther_Sheet1.Cells.Get(43, 0).ColumnSpan = 3
        Me.sprForOther_Sheet1.Cells.Get(43, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForOther_Sheet1.Cells.Get(43, 0).Value = "For  A.Y ( 2009 - 10 ) F.Y ( 2008 - 09 )"
        Me.sprForOther_Sheet1.Cells.Get(44, 0).Value = "Up to Rs. 1,50,000"
        Me.sprForOther_Sheet1.Cells.Get(44, 1).Value = "Nil"
        Me.sprForOther_Sheet1.Cells.Get(44, 2).Value = "Nil"
        Me.sprForOther_Sheet1.Cells.Get(45, 0).Value = "> Rs. 1,50,000 & <= Rs. 3,00,000"
        Me.sprForOther_Sheet1.Cells.Get(45, 1).Value = 0.1R
        Me.sprForOther_Sheet1.Cells.Get(45, 2).Value = 0.03R
        Me.sprForOther_Sheet1.Cells.Get(46, 0).Value = "> Rs.3,00,000 & <=  Rs. 5,00,000"
        Me.sprForOther_Sheet1.Cells.Get(46, 1).Value = 0.2R
        Me.sprForOther_Sheet1.Cells.Get(46, 2).Value = 0.03R
        Me.sprForOther_Sheet1.Cells.Get(47, 0).Value = "Above  Rs. 5,00,000"
        Me.sprForOther_Sheet1.Cells.Get(47, 1).Value = 0.3R
        Me.sprForOther_Sheet1.Cells.Get(47, 2).Value = 0.03R
        Me.sprForOther_Sheet1.Cells.Get(48, 0).ColumnSpan = 3
        Me.sprForOther_Sheet1.Cells.Get(48, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForOther_Sheet1.Cells.Get(48, 0).Value = "For  A.Y ( 2008 - 09 ) F.Y ( 2007 - 08 )"
        Me.sprForOther_Sheet1.Cells.Get(49, 0).Value = "Up to Rs. 1,10,000"
        Me.sprForOther_Sheet1.Cells.Get(49, 1).Value = "Nil"
        Me.sprForOther_Sheet1.Cells.Get(49, 2).Value = "Nil"
        Me.sprForOther_Sheet1.Cells.Get(50, 0).Value = "> Rs. 1,10,000 & <= Rs. 15,00,000"
        Me.sprForOther_Sheet1.Cells.Get(50, 1).Value = 0.1R
        Me.sprForOther_Sheet1.Cells.Get(50, 2).Value = 0.03R
        Me.sprForOther_Sheet1.Cells.Get(51, 0).Value = "> Rs.1,50,000 & <=  Rs. 2,50,000"
        Me.sprForOther_Sheet1.Cells.Get(51, 1).Value = 0.2R
        Me.sprForOther_Sheet1.Cells.Get(51, 2).Value = 0.03R
        Me.sprForOther_Sheet1.Cells.Get(52, 0).Value = "Above  Rs. 2,50,000"
        Me.sprForOther_Sheet1.Cells.Get(52, 1).Value = 0.3R
        Me.sprForOther_Sheet1.Cells.Get(52, 2).Value = 0.03R
        Me.sprForOther_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Income Range"
        Me.sprForOther_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Income Tax Rate"
        Me.sprForOther_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Edu. Cess and S.H. Edu. Cess"
        Me.sprForOther_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprForOther_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprForOther_Sheet1.ColumnHeader.Rows.Get(0).Height = 23.0!
        Me.sprForOther_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprForOther_Sheet1.Columns.Get(0).ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprForOther_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForOther_Sheet1.Columns.Get(0).Label = "Income Range"
        Me.sprForOther_Sheet1.Columns.Get(0).Width = 245.0!
        Me.sprForOther_Sheet1.Columns.Get(1).ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprForOther_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForOther_Sheet1.Columns.Get(1).Label = "Income Tax Rate"
        Me.sprForOther_Sheet1.Columns.Get(1).Width = 175.0!
        Me.sprForOther_Sheet1.Columns.Get(2).ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprForOther_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForOther_Sheet1.Columns.Get(2).Label = "Edu. Cess and S.H. Edu. Cess"
        Me.sprForOther_Sheet1.Columns.Get(2).Width = 258.0!
        Me.sprForOther_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprForOther_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprForOther_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprForOther_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprForOther_Sheet1.RowHeader.Visible = False
        Me.sprForOther_Sheet1.Rows.Get(5).Height = 125.0!
        Me.sprForOther_Sheet1.Rows.Get(11).Height = 73.0!
        Me.sprForOther_Sheet1.Rows.Get(12).Height = 95.0!
        Me.sprForOther_Sheet1.Rows.Get(26).Height = 23.0!
        Me.sprForOther_Sheet1.Rows.Get(27).Height = 33.0!
        Me.sprForOther_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprForOther_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprForOther_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprForOther_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprForSeniorCitizen
        '
        Me.sprForSeniorCitizen.About = "3.0.2004.2005"
        Me.sprForSeniorCitizen.AccessibleDescription = "sprForSeniorCitizen, Sheet1, Row 0, Column 0, From A.Y. (2020-21) Age above 80"
        Me.sprForSeniorCitizen.BackColor = System.Drawing.Color.Transparent
        Me.sprForSeniorCitizen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprForSeniorCitizen.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprForSeniorCitizen.Location = New System.Drawing.Point(9, 62)
        Me.sprForSeniorCitizen.Margin = New System.Windows.Forms.Padding(4)
        Me.sprForSeniorCitizen.Name = "sprForSeniorCitizen"
        Me.sprForSeniorCitizen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprForSeniorCitizen.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprForSeniorCitizen_Sheet1})
        Me.sprForSeniorCitizen.Size = New System.Drawing.Size(79, 64)
        Me.sprForSeniorCitizen.TabIndex = 3
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprForSeniorCitizen.TextTipAppearance = TipAppearance5
        Me.sprForSeniorCitizen.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'sprForSeniorCitizen_Sheet1
        '
        Me.sprForSeniorCitizen_Sheet1.Reset()
        Me.sprForSeniorCitizen_Sheet1.SheetName = "Sheet1"
        Me.sprForSeniorCitizen_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprForSeniorCitizen_Sheet1.ColumnCount = 3
        Me.sprForSeniorCitizen_Sheet1.RowCount = 66
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(0, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(0, 0).Value = "From A.Y. (2020-21) Age above 80"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(1, 0).Value = "Up to Rs. 5,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(1, 1).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(1, 2).Value = 0.04R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(2, 0).Value = "> Rs. 5,00,000 & <= Rs. 10,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(2, 1).Value = 0.2R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(2, 2).Value = 0.04R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(3, 0).Value = "Above Rs. 10,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(3, 1).Value = 0.3R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(3, 2).Value = 0.04R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(4, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(4, 0).Value = "For A.Y. (2020-21, 2021-22, 2022-23, 2023-24)   Age above 60"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(5, 0).Value = "Up to Rs. 3,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(5, 1).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(5, 2).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(6, 0).Value = "> Rs. 3,00,000 & <= Rs. 5,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(6, 1).Value = 0.05R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(6, 2).Value = 0.04R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(7, 0).Value = "> Rs.5,00,000 & <=  Rs. 10,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(7, 1).Value = 0.2R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(7, 2).Value = 0.04R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(8, 0).Value = "Above  Rs. 10,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(8, 1).Value = 0.3R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(8, 2).Value = 0.04R
        TextCellType31.MaxLength = 1000
        TextCellType31.Multiline = True
        TextCellType31.WordWrap = True
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(9, 0).CellType = TextCellType31
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(9, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(9, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(9, 0).Value = resources.GetString("resource.Value7")
        TextCellType32.MaxLength = 1000
        TextCellType32.Multiline = True
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(9, 1).CellType = TextCellType32
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(9, 1).Value = "Surcharge is 10% of Income Tax if net income exceed Rs. 50 Lakh, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "15% of Income Tax if net income exceed Rs. 1 crore" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " (Rebate u/s 87A Rs. 2,500 from  whose net income does not exceed Rs. 3,50,000" &
    ")"
        TextCellType33.MaxLength = 1000
        TextCellType33.Multiline = True
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(9, 2).CellType = TextCellType33
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(9, 2).Value = "Surcharge is 10% of Income Tax if net income exceed Rs. 50 Lakh, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "15% of Income Tax if net income exceed Rs. 1 crore" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " (Rebate u/s 87A Rs. 2,500 from  whose net income does not exceed Rs. 3,50,000" &
    ")"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(10, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(10, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(10, 0).Value = "For A.Y. (2019-20 / 2018-19)  Age above 80"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(11, 0).Value = "Up to Rs. 5,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(11, 1).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(11, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(12, 0).Value = "> Rs. 5,00,000 & <= Rs. 10,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(12, 1).Value = 0.2R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(12, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(13, 0).Value = "Above Rs. 10,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(13, 1).Value = 0.3R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(13, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(14, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(14, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(14, 0).Value = "For A.Y. (2019-20 / 2018-19)   Age above 60"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(15, 0).Value = "Up to Rs. 3,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(15, 1).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(15, 2).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(16, 0).Value = "> Rs. 3,00,000 & <= Rs. 5,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(16, 1).Value = 0.05R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(16, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(17, 0).Value = "> Rs.5,00,000 & <=  Rs. 10,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(17, 1).Value = 0.2R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(17, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(18, 0).Value = "Above  Rs. 10,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(18, 1).Value = 0.3R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(18, 2).Value = 0.03R
        TextCellType34.MaxLength = 1000
        TextCellType34.Multiline = True
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(19, 0).CellType = TextCellType34
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(19, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(19, 0).Value = resources.GetString("resource.Value8")
        TextCellType35.MaxLength = 1000
        TextCellType35.Multiline = True
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(19, 1).CellType = TextCellType35
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(19, 1).Value = "Surcharge is 10% of Income Tax if net income exceed Rs. 50 Lakh, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "15% of Income Tax if net income exceed Rs. 1 crore" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " (Rebate u/s 87A Rs. 2,500 from  whose net income does not exceed Rs. 3,50,000" &
    ")"
        TextCellType36.MaxLength = 1000
        TextCellType36.Multiline = True
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(19, 2).CellType = TextCellType36
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(19, 2).Value = "Surcharge is 10% of Income Tax if net income exceed Rs. 50 Lakh, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "15% of Income Tax if net income exceed Rs. 1 crore" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " (Rebate u/s 87A Rs. 2,500 from  whose net income does not exceed Rs. 3,50,000" &
    ")"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(20, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(20, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(20, 0).Value = "For A.Y. (2017-18, 2016-17, 2015-16  and  2014-15)  Age above 80"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(21, 0).Value = "Up to Rs. 5,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(21, 1).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(21, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(22, 0).Value = "> Rs. 5,00,000 & <= Rs. 10,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(22, 1).Value = 0.2R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(22, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(23, 0).Value = "Above Rs. 10,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(23, 1).Value = 0.3R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(23, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(24, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(24, 0).Value = "Surcharge @ 15%  from AY 2017-18 of Income Tax if net income exceed Rs. 1 crore"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(25, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(25, 0).Value = "Surcharge @ 12%  from AY 2016-17 of Income Tax if net income exceed Rs. 1 crore"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(26, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(26, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(26, 0).Value = "For A.Y. (2017-18, 2016-17 and  2015-16)   Age above 60"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(27, 0).Value = "Up to Rs. 3,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(27, 1).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(27, 2).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(28, 0).Value = "> Rs. 3,00,000 & <= Rs. 5,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(28, 1).Value = 0.1R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(28, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(29, 0).Value = "> Rs.5,00,000 & <=  Rs. 10,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(29, 1).Value = 0.2R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(29, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(30, 0).Value = "Above  Rs. 10,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(30, 1).Value = 0.3R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(30, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(31, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(31, 0).Value = "Surcharge @ 10% of Income Tax if net income exceed Rs. 1 crore"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(32, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(32, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(32, 0).Value = "For A.Y (2014-15)  Age above 60"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(33, 0).Value = "Up to Rs. 2,50,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(33, 1).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(33, 2).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(34, 0).Value = "> Rs. 2,50,000 & <= Rs. 5,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(34, 1).Value = 0.1R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(34, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(35, 0).Value = "> Rs.5,00,000 & <=  Rs. 10,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(35, 1).Value = 0.2R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(35, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(36, 0).Value = "Above  Rs. 10,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(36, 1).Value = 0.3R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(36, 2).Value = 0.03R
        TextCellType37.MaxLength = 255000
        TextCellType37.Multiline = True
        TextCellType37.WordWrap = True
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(37, 0).CellType = TextCellType37
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(37, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(37, 0).Value = "Exemption limit for citizens above 80 years (very senior citizens) raised to Rs 5" &
    " lakhs"
        TextCellType38.MaxLength = 255000
        TextCellType38.WordWrap = True
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(38, 0).CellType = TextCellType38
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(38, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(38, 0).Value = "If adjusted total income exceed Rs. 20 Lakh, then Alternate Minimum Tax (AMT) sec " &
    "115JC . i.e., 18.5 % +EC+SHEC"
        TextCellType39.MaxLength = 255000
        TextCellType39.Multiline = True
        TextCellType39.WordWrap = True
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(39, 0).CellType = TextCellType39
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(39, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(39, 0).Value = resources.GetString("resource.Value9")
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(40, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(40, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(40, 0).Value = "For A.Y (2013-14) Age above 60"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(41, 0).Value = "Up to Rs. 2,50,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(41, 1).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(41, 2).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(42, 0).Value = "> Rs. 2,50,000 & <= Rs. 5,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(42, 1).Value = 0.1R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(42, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(43, 0).Value = "> Rs.5,00,000 & <=  Rs. 8,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(43, 1).Value = 0.2R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(43, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(44, 0).Value = "Above  Rs. 8,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(44, 1).Value = 0.3R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(44, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(45, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(45, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(45, 0).Value = "For A.Y (2012-13) F.Y (2011-12)  Age above 60"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(46, 0).Value = "Up to Rs. 2,50,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(46, 1).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(46, 2).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(47, 0).Value = "> Rs. 2,50,000 & <= Rs. 5,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(47, 1).Value = 0.1R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(47, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(48, 0).Value = "> Rs.5,00,000 & <=  Rs. 8,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(48, 1).Value = 0.2R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(48, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(49, 0).Value = "Above  Rs. 8,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(49, 1).Value = 0.3R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(49, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(50, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(50, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(50, 0).Value = "For A.Y (2011-12) F.Y (2010-11)  Age above 60"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(51, 0).Value = "Up to Rs. 2,40,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(51, 1).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(51, 2).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(52, 0).Value = "> Rs. 2,40,000 & <= Rs. 5,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(52, 1).Value = 0.1R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(52, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(53, 0).Value = "> Rs.5,00,000 & <=  Rs. 8,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(53, 1).Value = 0.2R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(53, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(54, 0).Value = "Above  Rs. 8,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(54, 1).Value = 0.3R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(54, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(55, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(55, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(55, 0).Value = "For A.Y (2010-11) F.Y (2009-10)  Age above 60"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(56, 0).Value = "Up to Rs. 2,40,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(56, 1).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(56, 2).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(57, 0).Value = "> Rs. 2,40,000 & <= Rs. 3,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(57, 1).Value = 0.1R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(57, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(58, 0).Value = "> Rs.3,00,000 & <=  Rs. 5,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(58, 1).Value = 0.2R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(58, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(59, 0).Value = "Above  Rs. 5,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(59, 1).Value = 0.3R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(59, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(60, 0).ColumnSpan = 3
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(60, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(60, 0).Value = "For A.Y (2009-10) F.Y (2008-09)  Age above 60"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(61, 0).Value = "Up to Rs. 2,25,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(61, 1).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(61, 2).Value = "Nil"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(62, 0).Value = "> Rs. 2,25,000 & <= Rs. 3,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(62, 1).Value = 0.1R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(62, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(63, 0).Value = "> Rs.3,00,000 & <=  Rs. 5,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(63, 1).Value = 0.2R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(63, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(64, 0).Value = "Above  Rs. 5,00,000"
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(64, 1).Value = 0.3R
        Me.sprForSeniorCitizen_Sheet1.Cells.Get(64, 2).Value = 0.03R
        Me.sprForSeniorCitizen_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Tax Slab"
        Me.sprForSeniorCitizen_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Rate"
        Me.sprForSeniorCitizen_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Edu Cess"
        Me.sprForSeniorCitizen_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprForSeniorCitizen_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprForSeniorCitizen_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprForSeniorCitizen_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForSeniorCitizen_Sheet1.Columns.Get(0).Label = "Tax Slab"
        Me.sprForSeniorCitizen_Sheet1.Columns.Get(0).Width = 445.0!
        Me.sprForSeniorCitizen_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForSeniorCitizen_Sheet1.Columns.Get(1).Label = "Rate"
        Me.sprForSeniorCitizen_Sheet1.Columns.Get(1).Locked = False
    End Sub
#End Region
End Class
