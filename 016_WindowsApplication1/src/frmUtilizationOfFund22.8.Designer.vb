Partial Class frmUtilizationOfFund22
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUtilizationOfFund22))
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance6 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType15 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyle10 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyle11 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle12 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle13 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance7 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType16 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType20 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.sprER20_Sheet1.Cells.Get(41, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(41, 0).Value = "Income deemed to be applied in any preceding year under clause (2) of Explanation" &
            " 1 of section 11(1) (applicable only when exemption is claimed u/s 11 and 12)"
        Me.sprER20_Sheet1.Cells.Get(42, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(42, 0).Value = "Income of earlier years upto 15% accumulated or set apart"
        Me.sprER20_Sheet1.Cells.Get(43, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(43, 0).Value = "Corpus"
        Me.sprER20_Sheet1.Cells.Get(44, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(44, 0).Value = "Borrowed Fund"
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.Text = "Any other (Please specify)       (click here to fill details)"
        ButtonCellType1.TextColor = System.Drawing.Color.Blue
        Me.sprER20_Sheet1.Cells.Get(45, 0).CellType = ButtonCellType1
        Me.sprER20_Sheet1.Cells.Get(45, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER20_Sheet1.Cells.Get(45, 0).Tag = "ER_OthInc"
        Me.sprER20_Sheet1.Cells.Get(45, 1).Locked = True
        Me.sprER20_Sheet1.Cells.Get(46, 0).Value = "Total Amount applied during the previous year – Revenue Account [A15 + B10 - E2 -" &
            " E3 - E4 -E5 – E6 - E7]"
        Me.sprER20_Sheet1.Cells.Get(46, 1).Formula = "R[-30]C+R[-19]C-R[-6]C-R[-5]C-R[-4]C-R[-3]C-R[-2]C-R[-1]C"
        Me.sprER20_Sheet1.Cells.Get(46, 1).Locked = True
        Me.sprER20_Sheet1.Cells.Get(46, 1).Value = 0.0R
        Me.sprER20_Sheet1.Cells.Get(47, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(47, 0).Value = "Amount which was not actually paid during the previous year out of F"
        Me.sprER20_Sheet1.Cells.Get(48, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(48, 0).Value = "Amount actually paid during the previous year which accrued during any earlier previ" &
            "ous year but not claimed as application of income in earlier previous year"
        Me.sprER20_Sheet1.Cells.Get(49, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(49, 0).Value = "Total amount to be allowed as application (I=F-G+H)"
        Me.sprER20_Sheet1.Cells.Get(49, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprER20_Sheet1.Cells.Get(49, 1).Formula = "R[-3]C-R[-2]C+R[-1]C"
        Me.sprER20_Sheet1.Cells.Get(49, 1).Value = 0.0R
        Me.sprER20_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "  "
        Me.sprER20_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount"
        Me.sprER20_Sheet1.ColumnHeader.Rows.Get(0).Height = 18.0!
        TextCellType17.Multiline = True
        TextCellType17.WordWrap = True
        Me.sprER20_Sheet1.Columns.Get(0).CellType = TextCellType17
        Me.sprER20_Sheet1.Columns.Get(0).Label = "  "
        Me.sprER20_Sheet1.Columns.Get(0).Locked = False
        Me.sprER20_Sheet1.Columns.Get(0).Width = 661.0!
        NumberCellType17.DecimalPlaces = 0
        NumberCellType17.MaximumValue = 99999999999999.0R
        NumberCellType17.MinimumValue = -10000000000000.0R
        NumberCellType17.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Minus
        Me.sprER20_Sheet1.Columns.Get(1).CellType = NumberCellType17
        Me.sprER20_Sheet1.Columns.Get(1).Label = "Amount"
        Me.sprER20_Sheet1.Columns.Get(1).Width = 121.0!
        Me.sprER20_Sheet1.RowHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprER20_Sheet1.RowHeader.Cells.Get(0, 0).Value = "A"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(1, 0).Value = "1"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(2, 0).Value = "2"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(3, 0).Value = "3"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(4, 0).Value = "4"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(5, 0).Value = "5"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(6, 0).Value = "6"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(7, 0).Value = "7"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(8, 0).Value = "8"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(9, 0).Value = "9"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(10, 0).Value = "10"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(11, 0).Value = "11"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(12, 0).Value = "12"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(13, 0).Value = "13"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(14, 0).Value = "14"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(15, 0).Value = "  "
        Me.sprER20_Sheet1.RowHeader.Cells.Get(16, 0).Value = "15"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(17, 0).Value = "B"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(18, 0).Value = "1"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(19, 0).Value = "2"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(20, 0).Value = "3"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(21, 0).Value = "4"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(22, 0).Value = "5"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(23, 0).Value = "6"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(24, 0).Value = "7"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(25, 0).Value = "8"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(26, 0).Value = "9"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(27, 0).Value = "10"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(28, 0).Value = "C"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(29, 0).Value = "1"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(30, 0).Value = "2"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(31, 0).Value = "3"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(32, 0).Value = "4"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(33, 0).Value = "5"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(34, 0).Value = "6"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(35, 0).Value = "7"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(37, 0).Value = "D"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(38, 0).Value = "E"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(39, 0).Value = "1"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(40, 0).Value = "2"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(41, 0).Value = "3"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(42, 0).Value = "4"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(43, 0).Value = "5"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(44, 0).Value = "6"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(45, 0).Value = "  "
        Me.sprER20_Sheet1.RowHeader.Cells.Get(46, 0).Value = "F"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(47, 0).Value = "G"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(48, 0).Value = "H"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(49, 0).Value = "I"
        CType(Me.sprER20_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprER20_Sheet1.Rows.Get(0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Rows.Get(0).Height = 33.0!
        Me.sprER20_Sheet1.Rows.Get(0).Label = "A"
        Me.sprER20_Sheet1.Rows.Get(0).Locked = True
        Me.sprER20_Sheet1.Rows.Get(14).ForeColor = System.Drawing.Color.Red
        Me.sprER20_Sheet1.Rows.Get(14).Height = 24.0!
        Me.sprER20_Sheet1.Rows.Get(14).Label = "14"
        Me.sprER20_Sheet1.Rows.Get(15).Height = 21.0!
        Me.sprER20_Sheet1.Rows.Get(15).Label = "  "
        Me.sprER20_Sheet1.Rows.Get(16).Label = "15"
        Me.sprER20_Sheet1.Rows.Get(16).Locked = True
        Me.sprER20_Sheet1.Rows.Get(17).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Rows.Get(17).Label = "B"
        Me.sprER20_Sheet1.Rows.Get(26).Height = 21.0!
        Me.sprER20_Sheet1.Rows.Get(26).Label = "9"
        Me.sprER20_Sheet1.Rows.Get(27).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Rows.Get(27).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER20_Sheet1.Rows.Get(27).Label = "10"
        Me.sprER20_Sheet1.Rows.Get(27).Locked = True
        Me.sprER20_Sheet1.Rows.Get(28).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Rows.Get(28).Label = "C"
        Me.sprER20_Sheet1.Rows.Get(28).Locked = True
        Me.sprER20_Sheet1.Rows.Get(29).Height = 22.0!
        Me.sprER20_Sheet1.Rows.Get(29).Label = "1"
        Me.sprER20_Sheet1.Rows.Get(30).Height = 41.0!
        Me.sprER20_Sheet1.Rows.Get(30).Label = "2"
        Me.sprER20_Sheet1.Rows.Get(32).Height = 22.0!
        Me.sprER20_Sheet1.Rows.Get(32).Label = "4"
        Me.sprER20_Sheet1.Rows.Get(33).Height = 22.0!
        Me.sprER20_Sheet1.Rows.Get(33).Label = "5"
        Me.sprER20_Sheet1.Rows.Get(36).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER20_Sheet1.Rows.Get(36).Locked = True
        Me.sprER20_Sheet1.Rows.Get(37).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Rows.Get(37).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER20_Sheet1.Rows.Get(37).Label = "D"
        Me.sprER20_Sheet1.Rows.Get(37).Locked = True
        Me.sprER20_Sheet1.Rows.Get(38).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Rows.Get(38).Label = "E"
        Me.sprER20_Sheet1.Rows.Get(38).Locked = True
        Me.sprER20_Sheet1.Rows.Get(40).Height = 26.0!
        Me.sprER20_Sheet1.Rows.Get(40).Label = "2"
        Me.sprER20_Sheet1.Rows.Get(41).Height = 38.0!
        Me.sprER20_Sheet1.Rows.Get(41).Label = "3"
        Me.sprER20_Sheet1.Rows.Get(46).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Rows.Get(46).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER20_Sheet1.Rows.Get(46).Height = 42.0!
        Me.sprER20_Sheet1.Rows.Get(46).Label = "F"
        Me.sprER20_Sheet1.Rows.Get(48).Height = 42.0!
        Me.sprER20_Sheet1.Rows.Get(48).Label = "H"
        Me.sprER20_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnERClose
        '
        Me.btnERClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnERClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnERClose.Location = New System.Drawing.Point(540, 773)
        Me.btnERClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnERClose.Name = "btnERClose"
        Me.btnERClose.Size = New System.Drawing.Size(155, 31)
        Me.btnERClose.TabIndex = 25
        Me.btnERClose.Text = "&Close"
        Me.btnERClose.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(7, 5)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(884, 18)
        Me.Label27.TabIndex = 20
        Me.Label27.Text = "Schedule ER- Amount applied to charitable or religious purposes in India during " &
            "the previous year - Revenue Account"
        '
        'txt7Total
        '
        Me.txt7Total.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt7Total.Location = New System.Drawing.Point(1049, 1406)
        Me.txt7Total.Margin = New System.Windows.Forms.Padding(4)
        Me.txt7Total.Name = "txt7Total"
        Me.txt7Total.ReadOnly = True
        Me.txt7Total.Size = New System.Drawing.Size(133, 26)
        Me.txt7Total.TabIndex = 327
        Me.txt7Total.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.SystemColors.Control
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label41.Location = New System.Drawing.Point(21, 315)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(910, 20)
        Me.Label41.TabIndex = 325
        Me.Label41.Text = "6. Application of income for charitable or religious purposes or for the stated o" &
            "bjects of the trust/institution"
        '
        'btnScheduleIE
        '
        Me.btnScheduleIE.BackColor = System.Drawing.SystemColors.Menu
        Me.btnScheduleIE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnScheduleIE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnScheduleIE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnScheduleIE.ForeColor = System.Drawing.Color.Red
        Me.btnScheduleIE.Location = New System.Drawing.Point(710, 1556)
        Me.btnScheduleIE.Margin = New System.Windows.Forms.Padding(4)
        Me.btnScheduleIE.Name = "btnScheduleIE"
        Me.btnScheduleIE.Size = New System.Drawing.Size(280, 50)
        Me.btnScheduleIE.TabIndex = 323
        Me.btnScheduleIE.Text = "Click here to fill Schedule IE Detail if exemption claimed u/s 10"
        Me.btnScheduleIE.UseVisualStyleBackColor = False
        '
        'mskDate9A
        '
        Me.mskDate9A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskDate9A.Location = New System.Drawing.Point(723, 649)
        Me.mskDate9A.Margin = New System.Windows.Forms.Padding(4)
        Me.mskDate9A.Mask = "##/##/####"
        Me.mskDate9A.Name = "mskDate9A"
        Me.mskDate9A.Size = New System.Drawing.Size(133, 26)
        Me.mskDate9A.TabIndex = 322
        '
        'Label640
        '
        Me.Label640.AutoSize = True
        Me.Label640.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label640.Location = New System.Drawing.Point(113, 651)
        Me.Label640.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label640.Name = "Label640"
        Me.Label640.Size = New System.Drawing.Size(443, 20)
        Me.Label640.TabIndex = 321
        Me.Label640.Text = "(b)   If yes, date of furnishing Form No. 9A (DD/MM/YYYY)"
        '
        'txtVolContribution
        '
        Me.txtVolContribution.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVolContribution.Location = New System.Drawing.Point(1052, 46)
        Me.txtVolContribution.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVolContribution.Name = "txtVolContribution"
        Me.txtVolContribution.Size = New System.Drawing.Size(133, 26)
        Me.txtVolContribution.TabIndex = 320
        Me.txtVolContribution.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(21, 80)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(427, 18)
        Me.Label31.TabIndex = 319
        Me.Label31.Text = "2. Voluntary contribution forming part of corpus[(A + B)]"
        '
        'txtAmtDsllwblUs111RWS40AIA
        '
        Me.txtAmtDsllwblUs111RWS40AIA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtDsllwblUs111RWS40AIA.Location = New System.Drawing.Point(1048, 1149)
        Me.txtAmtDsllwblUs111RWS40AIA.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtDsllwblUs111RWS40AIA.Name = "txtAmtDsllwblUs111RWS40AIA"
        Me.txtAmtDsllwblUs111RWS40AIA.Size = New System.Drawing.Size(133, 26)
        Me.txtAmtDsllwblUs111RWS40AIA.TabIndex = 316
        Me.txtAmtDsllwblUs111RWS40AIA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(27, 1157)
        Me.Label72.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(637, 20)
        Me.Label72.TabIndex = 315
        Me.Label72.Text = "v. Amount disallowable under section 11(1) r.w.s 40(a)(ia) or 10(23C) r.w.s  40(a)" &
            "(ia)"
        '
        'txtVoluntryCorpus
        '
        Me.txtVoluntryCorpus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVoluntryCorpus.Location = New System.Drawing.Point(1052, 78)
        Me.txtVoluntryCorpus.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVoluntryCorpus.Name = "txtVoluntryCorpus"
        Me.txtVoluntryCorpus.ReadOnly = True
        Me.txtVoluntryCorpus.Size = New System.Drawing.Size(133, 26)
        Me.txtVoluntryCorpus.TabIndex = 312
        Me.txtVoluntryCorpus.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(17, 48)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(611, 18)
        Me.Label1.TabIndex = 311
        Me.Label1.Text = "1. Voluntary Contributions other than Corpus fund [C- Ai-Bi-Diii] of Schedule VC)"
        '
        'btnAI
        '
        Me.btnAI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAI.ForeColor = System.Drawing.Color.Maroon
        Me.btnAI.Location = New System.Drawing.Point(1180, 254)
        Me.btnAI.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAI.Name = "btnAI"
        Me.btnAI.Size = New System.Drawing.Size(96, 28)
        Me.btnAI.TabIndex = 83
        Me.btnAI.Text = "Details"
        Me.btnAI.UseVisualStyleBackColor = True
        '
        'btnSchI
        '
        Me.btnSchI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSchI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSchI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSchI.ForeColor = System.Drawing.Color.Maroon
        Me.btnSchI.Location = New System.Drawing.Point(1191, 788)
        Me.btnSchI.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSchI.Name = "btnSchI"
        Me.btnSchI.Size = New System.Drawing.Size(96, 28)
        Me.btnSchI.TabIndex = 82
        Me.btnSchI.Text = "Details"
        Me.btnSchI.UseVisualStyleBackColor = True
        '
        'btnEC
        '
        Me.btnEC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEC.ForeColor = System.Drawing.Color.Maroon
        Me.btnEC.Location = New System.Drawing.Point(1186, 405)
        Me.btnEC.Margin = New System.Windows.Forms.Padding(4)
        Me.btnEC.Name = "btnEC"
        Me.btnEC.Size = New System.Drawing.Size(96, 28)
        Me.btnEC.TabIndex = 81
        Me.btnEC.Text = "Details"
        Me.btnEC.UseVisualStyleBackColor = True
        '
        'btnER
        '
        Me.btnER.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnER.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnER.ForeColor = System.Drawing.Color.Maroon
        Me.btnER.Location = New System.Drawing.Point(1183, 353)
        Me.btnER.Margin = New System.Windows.Forms.Padding(4)
        Me.btnER.Name = "btnER"
        Me.btnER.Size = New System.Drawing.Size(96, 28)
        Me.btnER.TabIndex = 80
        Me.btnER.Text = "Details"
        Me.btnER.UseVisualStyleBackColor = True
        '
        'txtAmtExemption11D2017
        '
        Me.txtAmtExemption11D2017.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtExemption11D2017.Location = New System.Drawing.Point(1048, 1181)
        Me.txtAmtExemption11D2017.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtExemption11D2017.Name = "txtAmtExemption11D2017"
        Me.txtAmtExemption11D2017.Size = New System.Drawing.Size(133, 26)
        Me.txtAmtExemption11D2017.TabIndex = 16
        Me.txtAmtExemption11D2017.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(27, 1190)
        Me.Label79.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(682, 20)
        Me.Label79.TabIndex = 79
        Me.Label79.Text = "vi. Amount disallowable under section 11(1) r.w.s 40A(3)/(3A) or 10(23C) r.w.s 40" &
            "A(3)/(3A)"
        '
        'txtPreYrAggrIncome
        '
        Me.txtPreYrAggrIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPreYrAggrIncome.Location = New System.Drawing.Point(1043, 255)
        Me.txtPreYrAggrIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPreYrAggrIncome.Name = "txtPreYrAggrIncome"
        Me.txtPreYrAggrIncome.Size = New System.Drawing.Size(133, 26)
        Me.txtPreYrAggrIncome.TabIndex = 15
        Me.txtPreYrAggrIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label78
        '
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label78.Location = New System.Drawing.Point(21, 255)
        Me.Label78.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(1029, 39)
        Me.Label78.TabIndex = 76
        Me.Label78.Text = resources.GetString("Label78.Text")
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(17, 2)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(1151, 25)
        Me.Label3.TabIndex = 71
        Me.Label3.Text = "If registered under section 12A/12AA or approved under section 10(23C)(iv)/10(23C)" &
            "(v)/ 10(23C)(vi)/10(23C)(via), fill out items  1 to 7 (as applicable)"
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.SystemColors.Control
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(17, 922)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(1151, 25)
        Me.Label43.TabIndex = 59
        Me.Label43.Text = "7. Addition To Income"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(33, 1329)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(330, 18)
        Me.Label40.TabIndex = 7
        Me.Label40.Text = "vii. Total (i + ii + iii + iv + v + vi +viia +viib )"
        '
        'txtTotalAddition
        '
        Me.txtTotalAddition.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalAddition.Location = New System.Drawing.Point(1049, 1321)
        Me.txtTotalAddition.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalAddition.Name = "txtTotalAddition"
        Me.txtTotalAddition.ReadOnly = True
        Me.txtTotalAddition.Size = New System.Drawing.Size(133, 26)
        Me.txtTotalAddition.TabIndex = 17
        Me.txtTotalAddition.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(45, 1083)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(540, 20)
        Me.Label39.TabIndex = 5
        Me.Label39.Text = "b. Disallowable u/s 13(1)(c) or 13(1)(d) (including Part E of schedule J)" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'txtTotal
        '
        Me.txtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotal.Location = New System.Drawing.Point(1053, 881)
        Me.txtTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(133, 26)
        Me.txtTotal.TabIndex = 14
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(45, 1053)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(724, 20)
        Me.Label38.TabIndex = 4
        Me.Label38.Text = "a. Being anonymous donation at Diii of schedule VC to the extent applied for cha" &
            "ritable purpose "
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(807, 887)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(183, 20)
        Me.Label37.TabIndex = 57
        Me.Label37.Text = "viii. Total  Deduction"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(28, 1116)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(321, 20)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "iv. Income chargeable under section 12(2)"
        '
        'txtOtherIncomeExemptionUs11
        '
        Me.txtOtherIncomeExemptionUs11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOtherIncomeExemptionUs11.Location = New System.Drawing.Point(1048, 1078)
        Me.txtOtherIncomeExemptionUs11.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOtherIncomeExemptionUs11.Name = "txtOtherIncomeExemptionUs11"
        Me.txtOtherIncomeExemptionUs11.Size = New System.Drawing.Size(133, 26)
        Me.txtOtherIncomeExemptionUs11.TabIndex = 13
        Me.txtOtherIncomeExemptionUs11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(28, 1026)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(750, 20)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "iii. Income in respect of which exemption u/s 11 is not available by reason of pr" &
            "ovision of Section 13"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(29, 996)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(573, 20)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "ii.   Income chargeable under section 11(3) < Total of Col 13 of Schedule I >"
        '
        'mskApprovalDate
        '
        Me.mskApprovalDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskApprovalDate.Location = New System.Drawing.Point(918, 841)
        Me.mskApprovalDate.Margin = New System.Windows.Forms.Padding(4)
        Me.mskApprovalDate.Mask = "00/00/0000"
        Me.mskApprovalDate.Name = "mskApprovalDate"
        Me.mskApprovalDate.Size = New System.Drawing.Size(113, 26)
        Me.mskApprovalDate.TabIndex = 6
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(28, 961)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(581, 20)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "i.    Income chargeable under section 11(1B) < Total of Col 6 of Schedule D>"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(774, 844)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(134, 20)
        Me.Label36.TabIndex = 55
        Me.Label36.Text = "Date of Approval"
        '
        'txtIncomeChargeableUs12
        '
        Me.txtIncomeChargeableUs12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIncomeChargeableUs12.Location = New System.Drawing.Point(1048, 1112)
        Me.txtIncomeChargeableUs12.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIncomeChargeableUs12.Name = "txtIncomeChargeableUs12"
        Me.txtIncomeChargeableUs12.Size = New System.Drawing.Size(133, 26)
        Me.txtIncomeChargeableUs12.TabIndex = 14
        Me.txtIncomeChargeableUs12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtApprovalNo
        '
        Me.txtApprovalNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtApprovalNo.Location = New System.Drawing.Point(602, 842)
        Me.txtApprovalNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtApprovalNo.Name = "txtApprovalNo"
        Me.txtApprovalNo.Size = New System.Drawing.Size(158, 26)
        Me.txtApprovalNo.TabIndex = 5
        '
        'txtIncomeExemptionUs11
        '
        Me.txtIncomeExemptionUs11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIncomeExemptionUs11.Location = New System.Drawing.Point(1048, 1047)
        Me.txtIncomeExemptionUs11.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIncomeExemptionUs11.Name = "txtIncomeExemptionUs11"
        Me.txtIncomeExemptionUs11.Size = New System.Drawing.Size(133, 26)
        Me.txtIncomeExemptionUs11.TabIndex = 12
        Me.txtIncomeExemptionUs11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIncomeChargeable113
        '
        Me.txtIncomeChargeable113.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIncomeChargeable113.Location = New System.Drawing.Point(1049, 996)
        Me.txtIncomeChargeable113.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIncomeChargeable113.Name = "txtIncomeChargeable113"
        Me.txtIncomeChargeable113.Size = New System.Drawing.Size(133, 26)
        Me.txtIncomeChargeable113.TabIndex = 11
        Me.txtIncomeChargeable113.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtAccumulated112
        '
        Me.txtAmtAccumulated112.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtAccumulated112.Location = New System.Drawing.Point(1054, 789)
        Me.txtAmtAccumulated112.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtAccumulated112.Name = "txtAmtAccumulated112"
        Me.txtAmtAccumulated112.Size = New System.Drawing.Size(133, 26)
        Me.txtAmtAccumulated112.TabIndex = 6
        Me.txtAmtAccumulated112.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIncomeChargeable11B
        '
        Me.txtIncomeChargeable11B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIncomeChargeable11B.Location = New System.Drawing.Point(1048, 961)
        Me.txtIncomeChargeable11B.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIncomeChargeable11B.Name = "txtIncomeChargeable11B"
        Me.txtIncomeChargeable11B.Size = New System.Drawing.Size(133, 26)
        Me.txtIncomeChargeable11B.TabIndex = 10
        Me.txtIncomeChargeable11B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(35, 787)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(997, 42)
        Me.Label34.TabIndex = 2
        Me.Label34.Text = resources.GetString("Label34.Text")
        '
        'cboYesno
        '
        Me.cboYesno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboYesno.FormattingEnabled = True
        Me.cboYesno.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboYesno.Location = New System.Drawing.Point(911, 624)
        Me.cboYesno.Margin = New System.Windows.Forms.Padding(4)
        Me.cboYesno.Name = "cboYesno"
        Me.cboYesno.Size = New System.Drawing.Size(99, 28)
        Me.cboYesno.TabIndex = 4
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(113, 626)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(763, 20)
        Me.Label33.TabIndex = 49
        Me.Label33.Text = "(a)    If above applicable, whether option Form No. 9A  has been  furnished to the" &
            " Assessing Officer   "
        '
        'txtAmtApplied111A
        '
        Me.txtAmtApplied111A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtApplied111A.Location = New System.Drawing.Point(1046, 406)
        Me.txtAmtApplied111A.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtApplied111A.Name = "txtAmtApplied111A"
        Me.txtAmtApplied111A.Size = New System.Drawing.Size(133, 26)
        Me.txtAmtApplied111A.TabIndex = 1
        Me.txtAmtApplied111A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblEC
        '
        Me.lblEC.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEC.Location = New System.Drawing.Point(30, 407)
        Me.lblEC.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEC.Name = "lblEC"
        Me.lblEC.Size = New System.Drawing.Size(1013, 42)
        Me.lblEC.TabIndex = 45
        Me.lblEC.Text = resources.GetString("lblEC.Text")
        '
        'sprIncUS10
        '
        Me.sprIncUS10.About = "3.0.2004.2005"
        Me.sprIncUS10.AccessibleDescription = "sprIncUS10, Sheet1, Row 0, Column 0, "
        Me.sprIncUS10.BackColor = System.Drawing.Color.Transparent
        Me.sprIncUS10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprIncUS10.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprIncUS10.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprIncUS10.EditModeReplace = True
        Me.sprIncUS10.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprIncUS10.Location = New System.Drawing.Point(107, 1556)
        Me.sprIncUS10.Margin = New System.Windows.Forms.Padding(4)
        Me.sprIncUS10.Name = "sprIncUS10"
        Me.sprIncUS10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprIncUS10.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprIncUS10_Sheet1})
        Me.sprIncUS10.Size = New System.Drawing.Size(594, 99)
        Me.sprIncUS10.TabIndex = 5
        TipAppearance6.BackColor = System.Drawing.SystemColors.Info
        TipAppearance6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance6.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprIncUS10.TextTipAppearance = TipAppearance6
        Me.sprIncUS10.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprIncUS10_Sheet1
        '
        Me.sprIncUS10_Sheet1.Reset()
        Me.sprIncUS10_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprIncUS10_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprIncUS10_Sheet1.ColumnCount = 2
        Me.sprIncUS10_Sheet1.RowCount = 2
        Me.sprIncUS10_Sheet1.Cells.Get(0, 0).Value = ""
        Me.sprIncUS10_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Description"
        Me.sprIncUS10_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount"
        Me.sprIncUS10_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprIncUS10_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprIncUS10_Sheet1.ColumnHeader.Rows.Get(0).Height = 17.0!
        ComboBoxCellType15.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType15.Editable = True
        Me.sprIncUS10_Sheet1.Columns.Get(0).CellType = ComboBoxCellType15
        Me.sprIncUS10_Sheet1.Columns.Get(0).Label = "Description"
        Me.sprIncUS10_Sheet1.Columns.Get(0).Width = 276.0!
        NumberCellType18.DecimalPlaces = 0
        NumberCellType18.MaximumValue = 99999999999999.0R
        NumberCellType18.MinimumValue = 0.0R
        Me.sprIncUS10_Sheet1.Columns.Get(1).CellType = NumberCellType18
        Me.sprIncUS10_Sheet1.Columns.Get(1).Label = "Amount"
        Me.sprIncUS10_Sheet1.Columns.Get(1).Width = 115.0!
        Me.sprIncUS10_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprIncUS10_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprIncUS10_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprIncUS10_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprIncUS10_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprIncUS10_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprIncUS10_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtBusinessTrustIncome
        '
        Me.txtBusinessTrustIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBusinessTrustIncome.Location = New System.Drawing.Point(1049, 1362)
        Me.txtBusinessTrustIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBusinessTrustIncome.Name = "txtBusinessTrustIncome"
        Me.txtBusinessTrustIncome.Size = New System.Drawing.Size(133, 26)
        Me.txtBusinessTrustIncome.TabIndex = 18
        Me.txtBusinessTrustIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(17, 1367)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(658, 18)
        Me.Label14.TabIndex = 44
        Me.Label14.Text = "8. Add Income from profit && gain of business or profession chargeable to Tax u/s " &
            "11[4]"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(945, 756)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(58, 20)
        Me.Label9.TabIndex = 42
        Me.Label9.Text = "X 15%"
        '
        'txtIncomeHeldUnderTrust
        '
        Me.txtIncomeHeldUnderTrust.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIncomeHeldUnderTrust.Location = New System.Drawing.Point(788, 753)
        Me.txtIncomeHeldUnderTrust.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIncomeHeldUnderTrust.Name = "txtIncomeHeldUnderTrust"
        Me.txtIncomeHeldUnderTrust.Size = New System.Drawing.Size(135, 26)
        Me.txtIncomeHeldUnderTrust.TabIndex = 2
        Me.txtIncomeHeldUnderTrust.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtAccumulatedAmtTotal
        '
        Me.txtAmtAccumulatedAmtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtAccumulatedAmtTotal.Location = New System.Drawing.Point(1050, 713)
        Me.txtAmtAccumulatedAmtTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtAccumulatedAmtTotal.Name = "txtAmtAccumulatedAmtTotal"
        Me.txtAmtAccumulatedAmtTotal.Size = New System.Drawing.Size(133, 26)
        Me.txtAmtAccumulatedAmtTotal.TabIndex = 5
        Me.txtAmtAccumulatedAmtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUs10ExemptAmtTotal
        '
        Me.txtUs10ExemptAmtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUs10ExemptAmtTotal.Location = New System.Drawing.Point(1053, 1548)
        Me.txtUs10ExemptAmtTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUs10ExemptAmtTotal.Name = "txtUs10ExemptAmtTotal"
        Me.txtUs10ExemptAmtTotal.ReadOnly = True
        Me.txtUs10ExemptAmtTotal.Size = New System.Drawing.Size(133, 26)
        Me.txtUs10ExemptAmtTotal.TabIndex = 9
        Me.txtUs10ExemptAmtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtExemption11C
        '
        Me.txtAmtExemption11C.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtExemption11C.Location = New System.Drawing.Point(1053, 840)
        Me.txtAmtExemption11C.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtExemption11C.Name = "txtAmtExemption11C"
        Me.txtAmtExemption11C.Size = New System.Drawing.Size(133, 26)
        Me.txtAmtExemption11C.TabIndex = 7
        Me.txtAmtExemption11C.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtDeemedToBeApplied
        '
        Me.txtAmtDeemedToBeApplied.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtDeemedToBeApplied.Location = New System.Drawing.Point(1046, 579)
        Me.txtAmtDeemedToBeApplied.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtDeemedToBeApplied.Name = "txtAmtDeemedToBeApplied"
        Me.txtAmtDeemedToBeApplied.Size = New System.Drawing.Size(133, 26)
        Me.txtAmtDeemedToBeApplied.TabIndex = 3
        Me.txtAmtDeemedToBeApplied.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtApplied
        '
        Me.txtAmtApplied.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtApplied.Location = New System.Drawing.Point(1046, 353)
        Me.txtAmtApplied.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtApplied.Name = "txtAmtApplied"
        Me.txtAmtApplied.Size = New System.Drawing.Size(133, 26)
        Me.txtAmtApplied.TabIndex = 0
        Me.txtAmtApplied.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(34, 685)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(1009, 84)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = resources.GetString("Label7.Text")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(21, 1535)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(244, 17)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "1. Income claimed exempt u/s 10"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(34, 844)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(555, 23)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "vii.  Amount eligible for exemption under section 11(1)(c) Approval No"
        '
        'lblER
        '
        Me.lblER.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblER.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblER.Location = New System.Drawing.Point(30, 354)
        Me.lblER.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblER.Name = "lblER"
        Me.lblER.Size = New System.Drawing.Size(997, 42)
        Me.lblER.TabIndex = 19
        Me.lblER.Text = resources.GetString("lblER.Text")
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.pnlInvestment)
        Me.TabPage2.Location = New System.Drawing.Point(4, 29)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Size = New System.Drawing.Size(1363, 825)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Investment (Schedule J)"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.AutoScroll = True
        Me.TabPage7.Controls.Add(Me.sprSchLNamePY)
        Me.TabPage7.Controls.Add(Me.Label519)
        Me.TabPage7.Controls.Add(Me.btnCopyTrusteeDtls)
        Me.TabPage7.Controls.Add(Me.sprSchK_PointD)
        Me.TabPage7.Controls.Add(Me.Label56)
        Me.TabPage7.Controls.Add(Me.Label58)
        Me.TabPage7.Controls.Add(Me.Label517)
        Me.TabPage7.Controls.Add(Me.Label59)
        Me.TabPage7.Controls.Add(Me.Label57)
        Me.TabPage7.Controls.Add(Me.sprSchK_PointC)
        Me.TabPage7.Controls.Add(Me.sprSchK_PointA)
        Me.TabPage7.Controls.Add(Me.sprSchK_PointB)
        Me.TabPage7.Location = New System.Drawing.Point(4, 29)
        Me.TabPage7.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(1363, 825)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Trustee Details"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'sprSchLNamePY
        '
        Me.sprSchLNamePY.About = "3.0.2004.2005"
        Me.sprSchLNamePY.AccessibleDescription = "sprSchLNamePY, Sheet1, Row 0, Column 0, "
        Me.sprSchLNamePY.BackColor = System.Drawing.Color.Transparent
        Me.sprSchLNamePY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchLNamePY.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSchLNamePY.EditModeReplace = True
        Me.sprSchLNamePY.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSchLNamePY.Location = New System.Drawing.Point(11, 470)
        Me.sprSchLNamePY.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchLNamePY.Name = "sprSchLNamePY"
        NamedStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle10.Parent = "DataAreaDefault"
        NamedStyle11.BackColor = System.Drawing.Color.White
        TextCellType18.MaxLength = 60
        NamedStyle11.CellType = TextCellType18
        NamedStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle11.Parent = "DataAreaDefault"
        TextCellType19.MaxLength = 60
        NamedStyle12.CellType = TextCellType19
        NamedStyle12.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle12.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType19.DecimalPlaces = 0
        NumberCellType19.DecimalSeparator = "."
        NumberCellType19.MaximumValue = 999999999999.0R
        NumberCellType19.MinimumValue = 0.0R
        NumberCellType19.Separator = ","
        NamedStyle13.CellType = NumberCellType19
        NamedStyle13.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle13.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSchLNamePY.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle10, NamedStyle11, NamedStyle12, NamedStyle13})
        Me.sprSchLNamePY.RetainSelectionBlock = False
        Me.sprSchLNamePY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchLNamePY.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchLNamePY_Sheet1})
        Me.sprSchLNamePY.Size = New System.Drawing.Size(1316, 110)
        Me.sprSchLNamePY.TabIndex = 330
        Me.sprSchLNamePY.TabStripRatio = 0.6R
        TipAppearance7.BackColor = System.Drawing.SystemColors.Info
        TipAppearance7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance7.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchLNamePY.TextTipAppearance = TipAppearance7
        Me.sprSchLNamePY.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSchLNamePY.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprSchLNamePY_Sheet1
        '
        Me.sprSchLNamePY_Sheet1.Reset()
        Me.sprSchLNamePY_Sheet1.SheetName = "Sheet1"
        Me.sprSchLNamePY_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSchLNamePY_Sheet1.ColumnCount = 6
        Me.sprSchLNamePY_Sheet1.RowCount = 2
        Me.sprSchLNamePY_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchLNamePY_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name"
        Me.sprSchLNamePY_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Whether Resident of India?"
        Me.sprSchLNamePY_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Unique Identification Number"
        Me.sprSchLNamePY_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "ID Code"
        Me.sprSchLNamePY_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchLNamePY_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Address"
        Me.sprSchLNamePY_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchLNamePY_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Percentage of beneficial ownership"
        CType(Me.sprSchLNamePY_Sheet1.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprSchLNamePY_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchLNamePY_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSchLNamePY_Sheet1.ColumnHeader.Rows.Get(0).Height = 39.0!
        CType(Me.sprSchLNamePY_Sheet1.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        TextCellType20.MaxLength = 500
        TextCellType20.Multiline = True
        TextCellType20.WordWrap = True
        Me.sprSchLNamePY_Sheet1.Columns.Get(0).CellType = TextCellType20
        Me.sprSchLNamePY_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSchLNamePY_Sheet1.Columns.Get(0).Label = "Name"
        Me.sprSchLNamePY_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSchLNamePY_Sheet1.Columns.Get(0).Width = 220.0!
        ComboBoxCellType16.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType16.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType16.ItemData = New String() {"Y", "N"}
        ComboBoxCellType16.Items = New String() {"Yes", "No"}
        Me.sprSchLNamePY_Sheet1.Columns.Get(1).CellType = ComboBoxCellType16
        Me.sprSchLNamePY_Sheet1.Columns.Get(1).Label = "Whether Resident of India?"
        Me.sprSchLNamePY_Sheet1.Columns.Get(1).Width = 175.0!
        Me.sprSchLNamePY_Sheet1.Columns.Get(2).CellType = TextCellType21
        Me.sprSchLNamePY_Sheet1.Columns.Get(2).Label = "Unique Identification Number"
        Me.sprSchLNamePY_Sheet1.Columns.Get(2).Width = 187.0!
        Me.sprSchLNamePY_Sheet1.Columns.Get(3).CellType = TextCellType22
        Me.sprSchLNamePY_Sheet1.Columns.Get(3).Label = "ID Code"
        Me.sprSchLNamePY_Sheet1.Columns.Get(3).Width = 153.0!
        TextCellType23.MaxLength = 500
        TextCellType23.Multiline = True
        TextCellType23.WordWrap = True
        Me.sprSchLNamePY_Sheet1.Columns.Get(4).CellType = TextCellType23
        Me.sprSchLNamePY_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSchLNamePY_Sheet1.Columns.Get(4).Label = "Address"
        Me.sprSchLNamePY_Sheet1.Columns.Get(4).Width = 220.0!
        NumberCellType20.DecimalPlaces = 2
        NumberCellType20.MaximumValue = 100.0R
        NumberCellType20.MinimumValue = 0.0R
        Me.sprSchLNamePY_Sheet1.Columns.Get(5).CellType = NumberCellType20
    End Sub

End Class
