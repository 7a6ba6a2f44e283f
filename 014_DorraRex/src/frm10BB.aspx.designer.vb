Option Strict Off
Option Explicit On

Partial Public Class frm10BBAY2023
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm10BBAY2023))
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim MaskCellType3 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim MaskCellType4 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim MaskCellType5 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim MaskCellType6 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim ComboBoxCellType5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim LineBorder2 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim ComboBoxCellType6 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim ComboBoxCellType7 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim ComboBoxCellType8 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim ComboBoxCellType9 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim ComboBoxCellType10 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim ComboBoxCellType11 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Label229.Text = "Person referred to in section 13(3)"
        Label229.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        TabPage17.AutoScroll = True
        TabPage17.BackColor = System.Drawing.SystemColors.Control
        TabPage17.Controls.Add(cbo32C)
        TabPage17.Controls.Add(Label50)
        TabPage17.Controls.Add(cbo32)
        TabPage17.Controls.Add(Label46)
        TabPage17.Controls.Add(chkintTDS)
        TabPage17.Controls.Add(chkStateTDS)
        TabPage17.Controls.Add(chktds)
        TabPage17.Controls.Add(Label284)
        TabPage17.Controls.Add(sprSchInterestTDSTCS)
        TabPage17.Controls.Add(Label283)
        TabPage17.Controls.Add(sprStateTDSTCS)
        TabPage17.Controls.Add(Label282)
        TabPage17.Controls.Add(sprSchTDSTCS)
        TabPage17.Controls.Add(Label45)
        TabPage17.Controls.Add(txt31)
        TabPage17.Controls.Add(cbo31)
        TabPage17.Controls.Add(Label251)
        TabPage17.Location = New System.Drawing.Point(204, 4)
        TabPage17.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        TabPage17.Name = "TabPage17"
        TabPage17.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        TabPage17.Size = New System.Drawing.Size(1841, 955)
        TabPage17.TabIndex = 16
        TabPage17.Text = "Depreciation claim, TDS and TCS"
        '
        'cbo32C
        '
        cbo32C.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cbo32C.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cbo32C.FormattingEnabled = True
        cbo32C.Items.AddRange(New Object() {"Yes", "No"})
        cbo32C.Location = New System.Drawing.Point(1016, 689)
        cbo32C.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        cbo32C.Name = "cbo32C"
        cbo32C.Size = New System.Drawing.Size(95, 25)
        cbo32C.TabIndex = 426
        '
        'Label50
        '
        Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label50.Location = New System.Drawing.Point(81, 689)
        Label50.Name = "Label50"
        Label50.Size = New System.Drawing.Size(883, 25)
        Label50.TabIndex = 425
        Label50.Text = "Whether the assessee is liable to pay interest under section 201(1A) or section 20" &
    "6C(7) ?"
        '
        'cbo32
        '
        cbo32.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cbo32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cbo32.FormattingEnabled = True
        cbo32.Items.AddRange(New Object() {"Yes", "No"})
        cbo32.Location = New System.Drawing.Point(1042, 151)
        cbo32.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        cbo32.Name = "cbo32"
        cbo32.Size = New System.Drawing.Size(95, 25)
        cbo32.TabIndex = 424
        ToolTip1.SetToolTip(cbo32, "Fill A.Schedule TDS/TCS" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      B.Schedule State of TDS/TCS" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      C.Schedule Interest on TDS/TCS")
        '
        'Label46
        '
        Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label46.Location = New System.Drawing.Point(94, 154)
        Label46.Name = "Label46"
        Label46.Size = New System.Drawing.Size(928, 25)
        Label46.TabIndex = 423
        Label46.Text = "32) Whether the auditee is required to deduct or collect tax as per the provision" &
    "s of Chapter XVII-B or Chapter XVII-BB"
        '
        'chkintTDS
        '
        chkintTDS.AutoSize = True
        chkintTDS.BackColor = System.Drawing.Color.SteelBlue
        chkintTDS.Location = New System.Drawing.Point(389, 729)
        chkintTDS.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        chkintTDS.Name = "chkintTDS"
        chkintTDS.Size = New System.Drawing.Size(18, 17)
        chkintTDS.TabIndex = 422
        ToolTip1.SetToolTip(chkintTDS, "Check and Unchecked For Maximised & Minimised")
        chkintTDS.UseVisualStyleBackColor = False
        '
        'chkStateTDS
        '
        chkStateTDS.AutoSize = True
        chkStateTDS.BackColor = System.Drawing.Color.SteelBlue
        chkStateTDS.Location = New System.Drawing.Point(390, 457)
        chkStateTDS.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        chkStateTDS.Name = "chkStateTDS"
        chkStateTDS.Size = New System.Drawing.Size(18, 17)
        chkStateTDS.TabIndex = 421
        ToolTip1.SetToolTip(chkStateTDS, "Check and Unchecked For Maximised & Minimised")
        chkStateTDS.UseVisualStyleBackColor = False
        '
        'chktds
        '
        chktds.AutoSize = True
        chktds.BackColor = System.Drawing.Color.SteelBlue
        chktds.Location = New System.Drawing.Point(290, 189)
        chktds.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        chktds.Name = "chktds"
        chktds.Size = New System.Drawing.Size(18, 17)
        chktds.TabIndex = 420
        ToolTip1.SetToolTip(chktds, "Check and Unchecked For Maximised & Minimised")
        chktds.UseVisualStyleBackColor = False
        '
        'Label284
        '
        Label284.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label284.ForeColor = System.Drawing.Color.Blue
        Label284.Location = New System.Drawing.Point(86, 729)
        Label284.Name = "Label284"
        Label284.Size = New System.Drawing.Size(295, 20)
        Label284.TabIndex = 419
        Label284.Text = "C. Schedule Interest on TDS/TCS"
        '
        'sprSchInterestTDSTCS
        '
        sprSchInterestTDSTCS.About = "3.0.2004.2005"
        sprSchInterestTDSTCS.AccessibleDescription = "sprSchInterestTDSTCS, Sheet1, Row 0, Column 0, "
        sprSchInterestTDSTCS.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(255, Byte), Integer))
        sprSchInterestTDSTCS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        sprSchInterestTDSTCS.ContextMenuStrip = mnuSpread
        sprSchInterestTDSTCS.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        sprSchInterestTDSTCS.Location = New System.Drawing.Point(89, 769)
        sprSchInterestTDSTCS.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        sprSchInterestTDSTCS.Name = "sprSchInterestTDSTCS"
        sprSchInterestTDSTCS.RightToLeft = System.Windows.Forms.RightToLeft.No
        sprSchInterestTDSTCS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchInterestTDSTCS_Sheet1})
        sprSchInterestTDSTCS.Size = New System.Drawing.Size(1221, 207)
        sprSchInterestTDSTCS.TabIndex = 418
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        sprSchInterestTDSTCS.TextTipAppearance = TipAppearance2
        sprSchInterestTDSTCS.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprSchInterestTDSTCS_Sheet1
        '
        sprSchInterestTDSTCS_Sheet1.Reset()
        sprSchInterestTDSTCS_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        sprSchInterestTDSTCS_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        sprSchInterestTDSTCS_Sheet1.ColumnCount = 4
        sprSchInterestTDSTCS_Sheet1.ColumnHeader.RowCount = 2
        sprSchInterestTDSTCS_Sheet1.RowCount = 5
        sprSchInterestTDSTCS_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "TAN"
        sprSchInterestTDSTCS_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount of interest under section 201(1A)/206c(7) is payable"
        sprSchInterestTDSTCS_Sheet1.ColumnHeader.Cells.Get(0, 2).ColumnSpan = 2
        sprSchInterestTDSTCS_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Amount paid out of column (2) along with date of payment."
        sprSchInterestTDSTCS_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "Amount"
        sprSchInterestTDSTCS_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "Date of Payment"
        sprSchInterestTDSTCS_Sheet1.ColumnHeader.Rows.Get(0).Height = 42.0!
        sprSchInterestTDSTCS_Sheet1.ColumnHeader.Rows.Get(1).Height = 18.0!
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "UUUU#####U"
        sprSchInterestTDSTCS_Sheet1.Columns.Get(0).CellType = MaskCellType1
        sprSchInterestTDSTCS_Sheet1.Columns.Get(0).Width = 134.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 9999999999999.0R
        NumberCellType1.MinimumValue = -99999999999999.0R
        NumberCellType1.Separator = ","
        NumberCellType1.ShowSeparator = True
        sprSchInterestTDSTCS_Sheet1.Columns.Get(1).CellType = NumberCellType1
        sprSchInterestTDSTCS_Sheet1.Columns.Get(1).Width = 336.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 9999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        NumberCellType2.Separator = ","
        NumberCellType2.ShowSeparator = True
        sprSchInterestTDSTCS_Sheet1.Columns.Get(2).CellType = NumberCellType2
        sprSchInterestTDSTCS_Sheet1.Columns.Get(2).Label = "Amount"
        sprSchInterestTDSTCS_Sheet1.Columns.Get(2).Width = 223.0!
        MaskCellType2.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType2.Mask = "##/##/####"
        sprSchInterestTDSTCS_Sheet1.Columns.Get(3).CellType = MaskCellType2
        sprSchInterestTDSTCS_Sheet1.Columns.Get(3).Label = "Date of Payment"
        sprSchInterestTDSTCS_Sheet1.Columns.Get(3).Width = 189.0!
        sprSchInterestTDSTCS_Sheet1.RowHeader.Columns.Default.Resizable = True
        '  Formulas and custom names must be loaded with R1C1 reference style
        sprSchInterestTDSTCS_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label283
        '
        Label283.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label283.ForeColor = System.Drawing.Color.Blue
        Label283.Location = New System.Drawing.Point(80, 457)
        Label283.Name = "Label283"
        Label283.Size = New System.Drawing.Size(395, 17)
        Label283.TabIndex = 417
        Label283.Text = " B. Schedule Statement of TDS/TCS"
        '
        'sprStateTDSTCS
        '
        sprStateTDSTCS.About = "3.0.2004.2005"
        sprStateTDSTCS.AccessibleDescription = "sprStateTDSTCS, Sheet1, Row 0, Column 0, "
        sprStateTDSTCS.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(255, Byte), Integer))
        sprStateTDSTCS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        sprStateTDSTCS.ContextMenuStrip = mnuSpread
        sprStateTDSTCS.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        sprStateTDSTCS.Location = New System.Drawing.Point(85, 488)
        sprStateTDSTCS.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        sprStateTDSTCS.Name = "sprStateTDSTCS"
        sprStateTDSTCS.RightToLeft = System.Windows.Forms.RightToLeft.No
        sprStateTDSTCS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprStateTDSTCS_Sheet1})
        sprStateTDSTCS.Size = New System.Drawing.Size(1220, 173)
        sprStateTDSTCS.TabIndex = 416
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        sprStateTDSTCS.TextTipAppearance = TipAppearance3
        sprStateTDSTCS.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprStateTDSTCS_Sheet1
        '
        sprStateTDSTCS_Sheet1.Reset()
        sprStateTDSTCS_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        sprStateTDSTCS_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        sprStateTDSTCS_Sheet1.ColumnCount = 6
        sprStateTDSTCS_Sheet1.RowCount = 5
        sprStateTDSTCS_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "TAN"
        sprStateTDSTCS_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Type of Form"
        sprStateTDSTCS_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "If Type of Form is ""Others"", please specify"
        sprStateTDSTCS_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Due Date for furnishing"
        sprStateTDSTCS_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Date of furnishing, if furnished"
        sprStateTDSTCS_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Whether the statement of tax deducted or collected contains information about all" &
    " transactions which are required to be reported"
        sprStateTDSTCS_Sheet1.ColumnHeader.Rows.Get(0).Height = 62.0!
        MaskCellType3.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType3.Mask = "UUUU#####U"
        sprStateTDSTCS_Sheet1.Columns.Get(0).CellType = MaskCellType3
        sprStateTDSTCS_Sheet1.Columns.Get(0).Label = "TAN"
        sprStateTDSTCS_Sheet1.Columns.Get(0).Width = 110.0!
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType3.ItemData = New String() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19"}
        ComboBoxCellType3.Items = New String() {"24", "24G", "24Q", "26", "26A", "26Q", "26QAA", "26QB", "26QC", "26QD", "27", "27A", "27B", "27BA", "27C", "27D", "27E", "27EQ", "127Q"}
        ComboBoxCellType3.ListWidth = 0
        ComboBoxCellType3.MaxDrop = 15
        ComboBoxCellType3.MaxLength = 500
        sprStateTDSTCS_Sheet1.Columns.Get(1).CellType = ComboBoxCellType3
        sprStateTDSTCS_Sheet1.Columns.Get(1).Label = "Type of Form"
        sprStateTDSTCS_Sheet1.Columns.Get(1).Width = 139.0!
        sprStateTDSTCS_Sheet1.Columns.Get(2).Label = "If Type of Form is ""Others"", please specify"
        sprStateTDSTCS_Sheet1.Columns.Get(2).Width = 112.0!
        MaskCellType4.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType4.Mask = "##/##/####"
        sprStateTDSTCS_Sheet1.Columns.Get(3).CellType = MaskCellType4
        sprStateTDSTCS_Sheet1.Columns.Get(3).Label = "Due Date for furnishing"
        sprStateTDSTCS_Sheet1.Columns.Get(3).Width = 125.0!
        MaskCellType5.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType5.Mask = "##/##/####"
        sprStateTDSTCS_Sheet1.Columns.Get(4).CellType = MaskCellType5
        sprStateTDSTCS_Sheet1.Columns.Get(4).Label = "Date of furnishing, if furnished"
        sprStateTDSTCS_Sheet1.Columns.Get(4).Width = 211.0!
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType4.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType4.ItemData = New String() {"Y", "N"}
        ComboBoxCellType4.Items = New String() {"Yes", "No"}
        ComboBoxCellType4.ListWidth = 0
        sprStateTDSTCS_Sheet1.Columns.Get(5).CellType = ComboBoxCellType4
        sprStateTDSTCS_Sheet1.Columns.Get(5).Label = "Whether the statement of tax deducted or collected contains information about all transa" &
    "ctions which are required to be reported"
        sprStateTDSTCS_Sheet1.Columns.Get(5).Width = 274.0!
        sprStateTDSTCS_Sheet1.RowHeader.Columns.Default.Resizable = False
        '  Formulas and custom names must be loaded with R1C1 reference style
        sprStateTDSTCS_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label282
        '
        Label282.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label282.ForeColor = System.Drawing.Color.Blue
        Label282.Location = New System.Drawing.Point(80, 187)
        Label282.Name = "Label282"
        Label282.Size = New System.Drawing.Size(201, 20)
        Label282.TabIndex = 415
        Label282.Text = " A.Schedule TDS/TCS"
        '
        'sprSchTDSTCS
        '
        sprSchTDSTCS.About = "3.0.2004.2005"
        sprSchTDSTCS.AccessibleDescription = "sprSchTDSTCS, Sheet1, Row 0, Column 0, "
        sprSchTDSTCS.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(255, Byte), Integer))
        sprSchTDSTCS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        sprSchTDSTCS.ContextMenuStrip = mnuSpread
        sprSchTDSTCS.Location = New System.Drawing.Point(86, 221)
        sprSchTDSTCS.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        sprSchTDSTCS.Name = "sprSchTDSTCS"
        sprSchTDSTCS.RightToLeft = System.Windows.Forms.RightToLeft.No
        sprSchTDSTCS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchTDSTCS_Sheet1})
        sprSchTDSTCS.Size = New System.Drawing.Size(1219, 214)
        sprSchTDSTCS.TabIndex = 414
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        sprSchTDSTCS.TextTipAppearance = TipAppearance4
        sprSchTDSTCS.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprSchTDSTCS_Sheet1
        '
        sprSchTDSTCS_Sheet1.Reset()
        sprSchTDSTCS_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        sprSchTDSTCS_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        sprSchTDSTCS_Sheet1.ColumnCount = 10
        sprSchTDSTCS_Sheet1.ColumnHeader.RowCount = 2
        sprSchTDSTCS_Sheet1.RowCount = 5
        sprSchTDSTCS_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "TAN"
        sprSchTDSTCS_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Section"
        sprSchTDSTCS_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Nature of payment For Others, please specify"
        sprSchTDSTCS_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Total amount of payment or receipt of Nature specified in column (3)"
        sprSchTDSTCS_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Total amount on which tax was required to be deducted or collected out of (4)"
        sprSchTDSTCS_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Total amount on which tax was deducted or collected at specified rate out of (5)"
        sprSchTDSTCS_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Amount of tax deducted or collected out of (6)"
        sprSchTDSTCS_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Total amount on which tax was deducted or collected at less than specified rate out" &
    " of (7)"
        sprSchTDSTCS_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Amount of tax deducted or collected on (8)"
        sprSchTDSTCS_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Amount of tax deducted or collected not deposited to the credit of the Central Gover" &
    "nment out of (6) and (8)"
        sprSchTDSTCS_Sheet1.ColumnHeader.Cells.Get(1, 0).Value = "1"
        sprSchTDSTCS_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "2"
        sprSchTDSTCS_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "3"
        sprSchTDSTCS_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "4"
        sprSchTDSTCS_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "5"
        sprSchTDSTCS_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "6"
        sprSchTDSTCS_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "7"
        sprSchTDSTCS_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = "8"
        sprSchTDSTCS_Sheet1.ColumnHeader.Cells.Get(1, 8).Value = "9"
        sprSchTDSTCS_Sheet1.ColumnHeader.Cells.Get(1, 9).Value = "10"
        sprSchTDSTCS_Sheet1.ColumnHeader.Rows.Get(0).Height = 72.0!
        sprSchTDSTCS_Sheet1.ColumnHeader.Rows.Get(1).Height = 15.0!
        MaskCellType6.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType6.Mask = "UUUU#####U"
        sprSchTDSTCS_Sheet1.Columns.Get(0).CellType = MaskCellType6
        sprSchTDSTCS_Sheet1.Columns.Get(0).Label = "1"
        sprSchTDSTCS_Sheet1.Columns.Get(0).Width = 104.0!
        ComboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType5.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType5.ItemData = New String() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44"}
        ComboBoxCellType5.Items = New String() {"192 - Salary", "192A - Payment of accumulated balance due to an employee ", "193 - Interest on securities ", "194 - Dividends ", "194A - Interest other than ""Interest on securities"" ", "194B - Winnings from lottery or crossword puzzle ", "194BB - Winnings from horse race ", "194C - Payments to contractors ", "194D - Insurance commission ", "194DA - Payment in respect of life insurance policy ", "194E - Payments to non-resident sportsmen or sports associations ", "194EE - Payments in respect of deposits under National Savings Scheme, etc ", "194F - Payments on account of repurchase of units by Mutual Fund or Unit Trust of India ", "194G - Commission, etc., on the sale of lottery tickets. ", "194H - Commission or brokerage ", "194-I - Rent ", "194-IA - Payment on transfer of certain immovable property other than agricultural land ", "194-IB - Payment of rent by certain individuals or Hindu undivided family. ", "194-IC - Payment under specified agreement ", "194J - Fees for professional or technical services ", "194K - Income in respect of units ", "194L - Payment of compensation on acquisition of capital asset ", "194LA - Payment of compensation on acquisition of certain immovable property ", "194LB - Income by way of interest from infrastructure debt fund ", "194LBA - Certain income from units of a business trust ", "194LBB - Income in respect of units of investment fund ", "194LBC - Income in respect of investment in securitization trust ", "194LC - Income by way of interest from Indian company ", "194LD - Income by way of interest on certain bonds and Government securities ", "194M - Payment of certain sums by certain individuals or Hindu undivided family  ", "194N - Payment of certain amounts in cash ", "194O - Payment of certain sums by e-commerce operator to e-commerce participant  ", "194Q - Deduction of tax at source on payment of certain sum for purchase of goods ", "194R- Deduction of tax on benefit or perquisite in respect of business or profession ", "194S- Payment on transfer of virtual digital asset ", "195 - Other sums ", "196A - Income in respect of units of non-residents ", "196B - Income from units ", "196C - Income from foreign currency bonds or shares of Indian company ", "196D - Income of Foreign Institutional Investors from securities ", "206C - Profits and gains from the business of trading in alcoholic liquor, forest p" &
    "roduce, scrap, etc. ", "Others", "194BA - Winnings from online games", "194T - Payments to partners of firms"}
        ComboBoxCellType5.ListWidth = 0
        ComboBoxCellType5.MaxDrop = 20
        ComboBoxCellType5.MaxLength = 500
        sprSchTDSTCS_Sheet1.Columns.Get(1).CellType = ComboBoxCellType5
        sprSchTDSTCS_Sheet1.Columns.Get(1).Label = "2"
        sprSchTDSTCS_Sheet1.Columns.Get(1).Width = 87.0!
        TextCellType12.MaxLength = 500
        TextCellType12.Multiline = True
        TextCellType12.WordWrap = True
        sprSchTDSTCS_Sheet1.Columns.Get(2).CellType = TextCellType12
        sprSchTDSTCS_Sheet1.Columns.Get(2).Label = "3"
        sprSchTDSTCS_Sheet1.Columns.Get(2).Width = 136.0!
        sprSchTDSTCS_Sheet1.Columns.Get(3).CellType = TextCellType13
        sprSchTDSTCS_Sheet1.Columns.Get(3).Label = "4"
        sprSchTDSTCS_Sheet1.Columns.Get(3).Width = 203.0!
        sprSchTDSTCS_Sheet1.Columns.Get(4).CellType = TextCellType14
        sprSchTDSTCS_Sheet1.Columns.Get(4).Label = "5"
        sprSchTDSTCS_Sheet1.Columns.Get(4).Width = 203.0!
        sprSchTDSTCS_Sheet1.Columns.Get(5).CellType = TextCellType15
        sprSchTDSTCS_Sheet1.Columns.Get(5).Label = "6"
        sprSchTDSTCS_Sheet1.Columns.Get(5).Width = 203.0!
        sprSchTDSTCS_Sheet1.Columns.Get(6).CellType = TextCellType16
        sprSchTDSTCS_Sheet1.Columns.Get(6).Label = "7"
        sprSchTDSTCS_Sheet1.Columns.Get(6).Width = 203.0!
        sprSchTDSTCS_Sheet1.Columns.Get(7).CellType = TextCellType17
        sprSchTDSTCS_Sheet1.Columns.Get(7).Label = "8"
        sprSchTDSTCS_Sheet1.Columns.Get(7).Width = 203.0!
        sprSchTDSTCS_Sheet1.Columns.Get(8).CellType = TextCellType18
        sprSchTDSTCS_Sheet1.Columns.Get(8).Label = "9"
        sprSchTDSTCS_Sheet1.Columns.Get(8).Width = 203.0!
        sprSchTDSTCS_Sheet1.Columns.Get(9).CellType = TextCellType19
        sprSchTDSTCS_Sheet1.Columns.Get(9).Label = "10"
        sprSchTDSTCS_Sheet1.Columns.Get(9).Width = 203.0!
        sprSchTDSTCS_Sheet1.FrozenColumnCount = 2
        sprSchTDSTCS_Sheet1.RowHeader.Columns.Default.Resizable = True
        '  Formulas and custom names must be loaded with R1C1 reference style
        sprSchTDSTCS_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        sprSchTDSTCS.SetViewportLeftColumn(0, 0, 2)
        sprSchTDSTCS.SetActiveViewport(0, 0, -1)
        '
        'Label45
        '
        Label45.Font = New System.Drawing.Font("Arial", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Label45.Location = New System.Drawing.Point(93, 25)
        Label45.Name = "Label45"
        Label45.Size = New System.Drawing.Size(433, 26)
        Label45.TabIndex = 374
        Label45.Text = "Depreciation claim, TDS and TCS"
        Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt31
        '
        txt31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txt31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txt31.Location = New System.Drawing.Point(1176, 84)
        txt31.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        txt31.Name = "txt31"
        txt31.Size = New System.Drawing.Size(139, 23)
        txt31.TabIndex = 373
        txt31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cbo31
        '
        cbo31.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cbo31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cbo31.FormattingEnabled = True
        cbo31.Items.AddRange(New Object() {"Yes", "No"})
        cbo31.Location = New System.Drawing.Point(1042, 84)
        cbo31.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        cbo31.Name = "cbo31"
        cbo31.Size = New System.Drawing.Size(95, 25)
        cbo31.TabIndex = 372
        '
        'Label251
        '
        Label251.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label251.Location = New System.Drawing.Point(50, 70)
        Label251.Name = "Label251"
        Label251.Size = New System.Drawing.Size(928, 63)
        Label251.TabIndex = 371
        Label251.Text = resources.GetString("Label251.Text")
        '
        'TabPage7
        '
        TabPage7.BackColor = System.Drawing.SystemColors.Control
        TabPage7.Controls.Add(Label82)
        TabPage7.Controls.Add(sprError)
        TabPage7.Location = New System.Drawing.Point(204, 4)
        TabPage7.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        TabPage7.Name = "TabPage7"
        TabPage7.Size = New System.Drawing.Size(1841, 955)
        TabPage7.TabIndex = 6
        TabPage7.Text = "Validation error"
        '
        'Label82
        '
        Label82.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label82.ForeColor = System.Drawing.Color.Navy
        Label82.Location = New System.Drawing.Point(13, 23)
        Label82.Name = "Label82"
        Label82.Size = New System.Drawing.Size(871, 20)
        Label82.TabIndex = 247
        Label82.Text = "Validation Errors :"
        Label82.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'sprError
        '
        sprError.About = "3.0.2004.2005"
        sprError.AccessibleDescription = "sprError, Sheet1, Row 0, Column 0, "
        sprError.BackColor = System.Drawing.SystemColors.Control
        sprError.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        sprError.EditModeReplace = True
        sprError.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        sprError.Location = New System.Drawing.Point(16, 66)
        sprError.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        sprError.Name = "sprError"
        sprError.RightToLeft = System.Windows.Forms.RightToLeft.No
        sprError.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprError_Sheet1})
        sprError.Size = New System.Drawing.Size(1285, 627)
        sprError.TabIndex = 246
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        sprError.TextTipAppearance = TipAppearance5
        sprError.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprError_Sheet1
        '
        sprError_Sheet1.Reset()
        sprError_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        sprError_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        sprError_Sheet1.ColumnCount = 2
        sprError_Sheet1.RowCount = 50
        sprError_Sheet1.ColumnHeader.Cells.Get(0, 0).BackColor = System.Drawing.SystemColors.Control
        sprError_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sprError_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Error Description"
        sprError_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "TabIndex"
        sprError_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Honeydew
        sprError_Sheet1.ColumnHeader.DefaultStyle.Border = LineBorder2
        sprError_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Navy
        sprError_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        TextCellType20.MaxLength = 60000
        TextCellType20.WordWrap = True
        sprError_Sheet1.Columns.Get(0).CellType = TextCellType20
        sprError_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sprError_Sheet1.Columns.Get(0).Label = "Error Description"
        sprError_Sheet1.Columns.Get(0).Locked = True
        sprError_Sheet1.Columns.Get(0).Width = 910.0!
        sprError_Sheet1.Columns.Get(1).Label = "TabIndex"
        sprError_Sheet1.Columns.Get(1).Visible = False
        sprError_Sheet1.RowHeader.Columns.Default.Resizable = True
        sprError_Sheet1.Rows.Get(0).Height = 21.0!
        sprError_Sheet1.Rows.Get(1).Height = 21.0!
        sprError_Sheet1.Rows.Get(2).Height = 21.0!
        sprError_Sheet1.Rows.Get(3).Height = 21.0!
        sprError_Sheet1.Rows.Get(4).Height = 21.0!
        sprError_Sheet1.Rows.Get(5).Height = 21.0!
        sprError_Sheet1.Rows.Get(6).Height = 21.0!
        sprError_Sheet1.Rows.Get(7).Height = 21.0!
        sprError_Sheet1.Rows.Get(8).Height = 21.0!
        sprError_Sheet1.Rows.Get(9).Height = 21.0!
        sprError_Sheet1.Rows.Get(10).Height = 21.0!
        sprError_Sheet1.Rows.Get(11).Height = 21.0!
        sprError_Sheet1.Rows.Get(12).Height = 21.0!
        sprError_Sheet1.Rows.Get(13).Height = 21.0!
        sprError_Sheet1.Rows.Get(14).Height = 21.0!
        sprError_Sheet1.Rows.Get(15).Height = 21.0!
        sprError_Sheet1.Rows.Get(16).Height = 21.0!
        sprError_Sheet1.Rows.Get(17).Height = 21.0!
        sprError_Sheet1.Rows.Get(18).Height = 21.0!
        sprError_Sheet1.Rows.Get(19).Height = 21.0!
        sprError_Sheet1.Rows.Get(20).Height = 21.0!
        sprError_Sheet1.Rows.Get(21).Height = 21.0!
        sprError_Sheet1.Rows.Get(22).Height = 21.0!
        sprError_Sheet1.Rows.Get(23).Height = 21.0!
        sprError_Sheet1.Rows.Get(24).Height = 21.0!
        sprError_Sheet1.Rows.Get(25).Height = 21.0!
        sprError_Sheet1.Rows.Get(26).Height = 21.0!
        sprError_Sheet1.Rows.Get(27).Height = 21.0!
        sprError_Sheet1.Rows.Get(28).Height = 21.0!
        sprError_Sheet1.Rows.Get(29).Height = 21.0!
        sprError_Sheet1.Rows.Get(30).Height = 21.0!
        sprError_Sheet1.Rows.Get(31).Height = 21.0!
        sprError_Sheet1.Rows.Get(32).Height = 21.0!
        sprError_Sheet1.Rows.Get(33).Height = 21.0!
        sprError_Sheet1.Rows.Get(34).Height = 21.0!
        sprError_Sheet1.Rows.Get(35).Height = 21.0!
        sprError_Sheet1.Rows.Get(36).Height = 21.0!
        sprError_Sheet1.Rows.Get(37).Height = 21.0!
        sprError_Sheet1.Rows.Get(38).Height = 21.0!
        sprError_Sheet1.Rows.Get(39).Height = 21.0!
        sprError_Sheet1.Rows.Get(40).Height = 21.0!
        sprError_Sheet1.Rows.Get(41).Height = 21.0!
        sprError_Sheet1.Rows.Get(42).Height = 21.0!
        sprError_Sheet1.Rows.Get(43).Height = 21.0!
        sprError_Sheet1.Rows.Get(44).Height = 21.0!
        sprError_Sheet1.Rows.Get(45).Height = 21.0!
        sprError_Sheet1.Rows.Get(46).Height = 21.0!
        sprError_Sheet1.Rows.Get(47).Height = 21.0!
        sprError_Sheet1.Rows.Get(48).Height = 21.0!
        sprError_Sheet1.Rows.Get(49).Height = 21.0!
        '  Formulas and custom names must be loaded with R1C1 reference style
        sprError_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprBusinesscode_Sheet1
        '
        sprBusinesscode_Sheet1.Reset()
        sprBusinesscode_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        sprBusinesscode_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        sprBusinesscode_Sheet1.ColumnCount = 3
        sprBusinesscode_Sheet1.RowCount = 5
        sprBusinesscode_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Sector"
        sprBusinesscode_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Sub-Sector"
        sprBusinesscode_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Code"
        sprBusinesscode_Sheet1.ColumnHeader.Rows.Get(0).Height = 27.0!
        ComboBoxCellType6.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType6.Items = New String() {"AGRICULTURE,ANIMAL HUSBANDRY & FORESTRY", "FISH FARMING", "MINING AND QUARRYING", "MANUFACTURING", "ELECTRITY, GAS AND WATER", "CONSTRUCTION", "REAL ESTATE AND RENTING SERVICES", "RENTING OF MACHINERY", "WHOLESALE AND RETAIL TRADE", "HOTELS, RESTAURANTS AND HOSPITALITY SERVICES", "TRANSPORT & LOGISTICS SERVICES", "POST AND TELECOMMUNICATION SERVICES", "FINANCIAL INTERMEDIATION SERVICES", "COMPUTER AND RELATED SERVICES", "RESEARCH AND DEVELOPMENT", "PROFESSIONS", "EDUCATION SERVICES", "HEALTH CARE SERVICES", "SOCIAL AND COMMUNITY WORK", "CULTURE AND SPORT", "OTHER SERVICES", "EXTRA TERRITORIAL ORGANISATIONS AND BODIES", "CO-OPERATIVE SOCIETY AND ACTIVITIES"}
        ComboBoxCellType6.ListWidth = 0
        ComboBoxCellType6.MaxDrop = 20
        sprBusinesscode_Sheet1.Columns.Get(0).CellType = ComboBoxCellType6
        sprBusinesscode_Sheet1.Columns.Get(0).Label = "Sector"
        sprBusinesscode_Sheet1.Columns.Get(0).Width = 187.0!
        ComboBoxCellType7.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType7.ListWidth = 0
        ComboBoxCellType7.MaxDrop = 20
        sprBusinesscode_Sheet1.Columns.Get(1).CellType = ComboBoxCellType7
        sprBusinesscode_Sheet1.Columns.Get(1).Label = "Sub-Sector"
        sprBusinesscode_Sheet1.Columns.Get(1).Width = 180.0!
        sprBusinesscode_Sheet1.Columns.Get(2).CellType = TextCellType21
        sprBusinesscode_Sheet1.Columns.Get(2).Label = "Code"
        sprBusinesscode_Sheet1.Columns.Get(2).Width = 67.0!
        sprBusinesscode_Sheet1.RowHeader.Columns.Default.Resizable = False
        '  Formulas and custom names must be loaded with R1C1 reference style
        sprBusinesscode_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'SprBook14_Sheet1
        '
        SprBook14_Sheet1.Reset()
        SprBook14_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        SprBook14_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        SprBook14_Sheet1.ColumnCount = 8
        SprBook14_Sheet1.ColumnHeader.RowCount = 3
        SprBook14_Sheet1.RowCount = 4
        SprBook14_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers
        SprBook14_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        SprBook14_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Nature of Books of Account"
        SprBook14_Sheet1.ColumnHeader.Cells.Get(0, 1).RowSpan = 2
        SprBook14_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Whether maintained by the auditee(Yes/No)"
        SprBook14_Sheet1.ColumnHeader.Cells.Get(0, 2).RowSpan = 2
        SprBook14_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Whether maintained in a computer system,(Yes/No)"
        SprBook14_Sheet1.ColumnHeader.Cells.Get(0, 3).RowSpan = 2
        SprBook14_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Whether maintained at registered office (Yes/No)"
        SprBook14_Sheet1.ColumnHeader.Cells.Get(0, 4).ColumnSpan = 3
        SprBook14_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "If maintained at any place other than the registered place"
        SprBook14_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Date of decision by management to keep account at such place"
        SprBook14_Sheet1.ColumnHeader.Cells.Get(0, 7).RowSpan = 2
        SprBook14_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Whether the books of account have been audited(Yes/No)"
        SprBook14_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "Address of such Place"
        SprBook14_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "Date of decision by management to keep account at such place"
        SprBook14_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "Date of intimation to Assessing Officer that books of accounts are kept at such pla" &
    "ce under proviso to subrule(3) of rule17AA"
        SprBook14_Sheet1.ColumnHeader.Cells.Get(2, 0).Value = "2"
        SprBook14_Sheet1.ColumnHeader.Cells.Get(2, 1).Value = "3"
        SprBook14_Sheet1.ColumnHeader.Cells.Get(2, 2).Value = "4"
        SprBook14_Sheet1.ColumnHeader.Cells.Get(2, 3).Value = "5"
        SprBook14_Sheet1.ColumnHeader.Cells.Get(2, 4).Value = "6"
        SprBook14_Sheet1.ColumnHeader.Cells.Get(2, 5).Value = "7"
        SprBook14_Sheet1.ColumnHeader.Cells.Get(2, 6).Value = "8"
        SprBook14_Sheet1.ColumnHeader.Cells.Get(2, 7).Value = "9"
        SprBook14_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        SprBook14_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        SprBook14_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        SprBook14_Sheet1.ColumnHeader.Rows.Get(0).Height = 52.0!
        SprBook14_Sheet1.ColumnHeader.Rows.Get(1).Height = 66.0!
        SprBook14_Sheet1.ColumnHeader.Rows.Get(2).Height = 16.0!
        SprBook14_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        ComboBoxCellType8.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType8.Items = New String() {"(1) Cash book", "(2) Ledger", "(3) Journal", Nothing, "(5) Original bills wherever issued to the person and receipts in respect of paymen" &
    "ts made by the person", "(6) Any other book that may be required to be maintained in order to give a true " &
    "and fair view of the state of the affairs of the person and explain the transact" &
    "ions effected", "(7) Books of account, as referred in Serial No. 1 to 6, for business undertaking refer" &
    "red in sub-section (4) of section 11 of the Act", "(8) Books of account, as referred in Serial No 1 to 6,, for business carried on by" &
    " the assessee other than the business undertaking referred to in sub-section (4) " &
    "of section 11 of the Act", "(9) Record of all the projects and institutions run by the person containing details" &
    " of their name, address and objectives", "(10) Record of income of the person during the previous year as per rule 17AA(1)(d)" &
    "(ii)", "(11) Record of application of income etc. out of income during the previous year a" &
    "s per rule 17AA(1)(d)(iii)", "(12) Record of application of income out of the income of any previous year preced" &
    "ing the current previous year as per rule 17AA(1)(d)(iv)", "(13) Record of voluntary contribution made with a specific direction that they shall" &
    " form part of the corpus, as per rule 17AA(1)(d)(v)", Nothing, "(15) Record of loan and borrowings as per rule 17AA(1)(d)(vii)", "(16) Record of properties as per rule 17AA(1)(d)(viii)", "(17) Record of specified persons as per rule 17AA(1)(d)(ix)", "(18) Any other documents containing any other relevant information as per rule 17AA" &
    "(1)(d)(x)."}
        SprBook14_Sheet1.Columns.Get(0).CellType = ComboBoxCellType8
        SprBook14_Sheet1.Columns.Get(0).Label = "2"
        SprBook14_Sheet1.Columns.Get(0).Width = 120.0!
        ComboBoxCellType9.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType9.Items = New String() {"Yes", "No"}
        SprBook14_Sheet1.Columns.Get(1).CellType = ComboBoxCellType9
        SprBook14_Sheet1.Columns.Get(1).Label = "3"
        SprBook14_Sheet1.Columns.Get(1).Width = 129.0!
        ComboBoxCellType10.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType10.Items = New String() {"Yes", "No"}
        SprBook14_Sheet1.Columns.Get(2).CellType = ComboBoxCellType10
        SprBook14_Sheet1.Columns.Get(2).Label = "4"
        SprBook14_Sheet1.Columns.Get(2).Width = 124.0!
        ComboBoxCellType11.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType11.Items = New String() {"Yes", "No"}
        SprBook14_Sheet1.Columns.Get(3).CellType = ComboBoxCellType11
    End Sub

End Class
