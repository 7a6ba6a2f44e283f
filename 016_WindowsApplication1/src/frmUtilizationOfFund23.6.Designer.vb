Partial Class frmUtilizationOfFund23
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUtilizationOfFund23))
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType25 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType26 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance9 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType27 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.sprER20_Sheet1.Cells.Get(29, 0).Tag = "ER_OthInc"
        Me.sprER20_Sheet1.Cells.Get(30, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Cells.Get(30, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Cells.Get(30, 0).Value = "Total Amount applied during the previous year – Revenue Account [A12 -B - C2 - C3" & _
    " - C4 -C5 – C6 - C7]"
        Me.sprER20_Sheet1.Cells.Get(31, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Cells.Get(31, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Cells.Get(31, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(31, 0).Value = "Amount which was not actually paid during the previous year out of D"
        Me.sprER20_Sheet1.Cells.Get(32, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Cells.Get(32, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Cells.Get(32, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(32, 0).Value = "Amount actually paid during the previous year which accrued during any earlier pr" & _
    "evious year but not claimed as application of income in earlier previous year"
        Me.sprER20_Sheet1.Cells.Get(33, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Cells.Get(33, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Cells.Get(33, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(33, 0).Value = "Total amount to be allowed as application (G=D-E+F)"
        Me.sprER20_Sheet1.Cells.Get(33, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprER20_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "  "
        Me.sprER20_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Revenue"
        Me.sprER20_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Capital"
        Me.sprER20_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Total"
        TextCellType13.Multiline = True
        TextCellType13.WordWrap = True
        Me.sprER20_Sheet1.Columns.Get(0).CellType = TextCellType13
        Me.sprER20_Sheet1.Columns.Get(0).Label = "  "
        Me.sprER20_Sheet1.Columns.Get(0).Locked = False
        Me.sprER20_Sheet1.Columns.Get(0).Width = 700.0!
        NumberCellType25.DecimalPlaces = 0
        NumberCellType25.MaximumValue = 99999999999.0R
        NumberCellType25.MinimumValue = -99999999999.0R
        Me.sprER20_Sheet1.Columns.Get(1).CellType = NumberCellType25
        Me.sprER20_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Columns.Get(1).Label = "Revenue"
        Me.sprER20_Sheet1.Columns.Get(1).Width = 123.0!
        NumberCellType26.DecimalPlaces = 0
        NumberCellType26.MaximumValue = 999999999999.0R
        NumberCellType26.MinimumValue = -99999999999999.0R
        Me.sprER20_Sheet1.Columns.Get(2).CellType = NumberCellType26
        Me.sprER20_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Columns.Get(2).Label = "Capital"
        Me.sprER20_Sheet1.Columns.Get(2).Width = 111.0!
        Me.sprER20_Sheet1.Columns.Get(3).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Columns.Get(3).Label = "Total"
        Me.sprER20_Sheet1.Columns.Get(3).Locked = True
        Me.sprER20_Sheet1.Columns.Get(3).Width = 134.0!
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
        Me.sprER20_Sheet1.RowHeader.Cells.Get(13, 0).Value = "B"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(14, 0).Value = "1"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(15, 0).Value = "2"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(16, 0).Value = "3"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(17, 0).Value = "4"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(18, 0).Value = "5"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(19, 0).Value = "6"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(20, 0).Value = "7"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(21, 0).Value = "8"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(22, 0).Value = "C"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(23, 0).Value = "1"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(24, 0).Value = "2"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(25, 0).Value = "3"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(26, 0).Value = "4"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(27, 0).Value = "5"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(28, 0).Value = "6"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(29, 0).Value = "7"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(30, 0).Value = "D"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(31, 0).Value = "E"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(32, 0).Value = "F"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(33, 0).Value = "G"
        CType(Me.sprER20_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprER20_Sheet1.Rows.Get(0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Rows.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Rows.Get(0).Label = "A"
        Me.sprER20_Sheet1.Rows.Get(1).Height = 23.0!
        Me.sprER20_Sheet1.Rows.Get(1).Label = "1"
        Me.sprER20_Sheet1.Rows.Get(5).Height = 26.0!
        Me.sprER20_Sheet1.Rows.Get(5).Label = "5"
        Me.sprER20_Sheet1.Rows.Get(9).Height = 21.0!
        Me.sprER20_Sheet1.Rows.Get(9).Label = "9"
        Me.sprER20_Sheet1.Rows.Get(12).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Rows.Get(12).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER20_Sheet1.Rows.Get(12).Label = "12"
        Me.sprER20_Sheet1.Rows.Get(12).Locked = True
        Me.sprER20_Sheet1.Rows.Get(13).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Rows.Get(13).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Rows.Get(13).Height = 22.0!
        Me.sprER20_Sheet1.Rows.Get(13).Label = "B"
        Me.sprER20_Sheet1.Rows.Get(13).Locked = True
        Me.sprER20_Sheet1.Rows.Get(14).Height = 22.0!
        Me.sprER20_Sheet1.Rows.Get(14).Label = "1"
        Me.sprER20_Sheet1.Rows.Get(15).Height = 41.0!
        Me.sprER20_Sheet1.Rows.Get(15).Label = "2"
        Me.sprER20_Sheet1.Rows.Get(17).Height = 22.0!
        Me.sprER20_Sheet1.Rows.Get(17).Label = "4"
        Me.sprER20_Sheet1.Rows.Get(19).Height = 22.0!
        Me.sprER20_Sheet1.Rows.Get(19).Label = "6"
        Me.sprER20_Sheet1.Rows.Get(22).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Rows.Get(22).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Rows.Get(22).Label = "C"
        Me.sprER20_Sheet1.Rows.Get(22).Locked = True
        Me.sprER20_Sheet1.Rows.Get(24).Height = 26.0!
        Me.sprER20_Sheet1.Rows.Get(24).Label = "2"
        Me.sprER20_Sheet1.Rows.Get(25).Height = 38.0!
        Me.sprER20_Sheet1.Rows.Get(25).Label = "3"
        Me.sprER20_Sheet1.Rows.Get(30).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Rows.Get(30).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER20_Sheet1.Rows.Get(30).Height = 42.0!
        Me.sprER20_Sheet1.Rows.Get(30).Label = "D"
        Me.sprER20_Sheet1.Rows.Get(32).Height = 42.0!
        Me.sprER20_Sheet1.Rows.Get(32).Label = "F"
        Me.sprER20_Sheet1.Rows.Get(33).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Rows.Get(33).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER20_Sheet1.Rows.Get(33).Height = 31.0!
        Me.sprER20_Sheet1.Rows.Get(33).Label = "G"
        Me.sprER20_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.btnERClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnERClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnERClose.Location = New System.Drawing.Point(516, 1085)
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
        Me.Label27.ForeColor = System.Drawing.Color.Red
        Me.Label27.Location = New System.Drawing.Point(16, 10)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(1105, 36)
        Me.Label27.TabIndex = 20
        Me.Label27.Text = resources.GetString("Label27.Text")
        '
        'txt7Total
        '
        Me.txt7Total.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt7Total.Location = New System.Drawing.Point(1101, 1256)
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
        Me.Label41.Location = New System.Drawing.Point(21, 367)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(910, 20)
        Me.Label41.TabIndex = 325
        Me.Label41.Text = "6. Application of income for charitable or religious purposes or for the stated o" & _
    "bjects of the trust/institution"
        '
        'btnScheduleIE
        '
        Me.btnScheduleIE.BackColor = System.Drawing.SystemColors.Menu
        Me.btnScheduleIE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnScheduleIE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnScheduleIE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnScheduleIE.ForeColor = System.Drawing.Color.Red
        Me.btnScheduleIE.Location = New System.Drawing.Point(755, 1387)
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
        Me.mskDate9A.Location = New System.Drawing.Point(723, 646)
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
        Me.Label640.Location = New System.Drawing.Point(113, 648)
        Me.Label640.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label640.Name = "Label640"
        Me.Label640.Size = New System.Drawing.Size(443, 20)
        Me.Label640.TabIndex = 321
        Me.Label640.Text = "(b)   If yes, date of furnishing Form No. 9A (DD/MM/YYYY)"
        '
        'txtVolContribution
        '
        Me.txtVolContribution.BackColor = System.Drawing.SystemColors.Control
        Me.txtVolContribution.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVolContribution.Location = New System.Drawing.Point(1099, 46)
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
        Me.Label31.Location = New System.Drawing.Point(17, 74)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(831, 54)
        Me.Label31.TabIndex = 319
        Me.Label31.Text = resources.GetString("Label31.Text")
        '
        'txtAmtDsllwblUs111RWS40AIA
        '
        Me.txtAmtDsllwblUs111RWS40AIA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtDsllwblUs111RWS40AIA.Location = New System.Drawing.Point(1100, 1004)
        Me.txtAmtDsllwblUs111RWS40AIA.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtDsllwblUs111RWS40AIA.Name = "txtAmtDsllwblUs111RWS40AIA"
        Me.txtAmtDsllwblUs111RWS40AIA.Size = New System.Drawing.Size(133, 26)
        Me.txtAmtDsllwblUs111RWS40AIA.TabIndex = 316
        Me.txtAmtDsllwblUs111RWS40AIA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(41, 1004)
        Me.Label72.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(641, 20)
        Me.Label72.TabIndex = 315
        Me.Label72.Text = "iv. Amount disallowable under section 11(1) r.w.s 40(a)(ia) or 10(23C) r.w.s  40(a" & _
    ")(ia)"
        '
        'txtVoluntryCorpus
        '
        Me.txtVoluntryCorpus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVoluntryCorpus.Location = New System.Drawing.Point(1101, 91)
        Me.txtVoluntryCorpus.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVoluntryCorpus.Name = "txtVoluntryCorpus"
        Me.txtVoluntryCorpus.ReadOnly = True
        Me.txtVoluntryCorpus.Size = New System.Drawing.Size(131, 26)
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
        Me.Label1.Size = New System.Drawing.Size(581, 18)
        Me.Label1.TabIndex = 311
        Me.Label1.Text = "1. Voluntary Contributions other than Corpus fund [C- Ai-Bi] of Schedule VC)"
        '
        'txtAmtExemption11D2017
        '
        Me.txtAmtExemption11D2017.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtExemption11D2017.Location = New System.Drawing.Point(1100, 1043)
        Me.txtAmtExemption11D2017.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtExemption11D2017.Name = "txtAmtExemption11D2017"
        Me.txtAmtExemption11D2017.Size = New System.Drawing.Size(133, 26)
        Me.txtAmtExemption11D2017.TabIndex = 16
        Me.txtAmtExemption11D2017.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(41, 1043)
        Me.Label79.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(678, 20)
        Me.Label79.TabIndex = 79
        Me.Label79.Text = "v. Amount disallowable under section 11(1) r.w.s 40A(3)/(3A) or 10(23C) r.w.s 40A(" & _
    "3)/(3A)"
        '
        'txtPreYrAggrIncome
        '
        Me.txtPreYrAggrIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPreYrAggrIncome.Location = New System.Drawing.Point(1099, 212)
        Me.txtPreYrAggrIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPreYrAggrIncome.Name = "txtPreYrAggrIncome"
        Me.txtPreYrAggrIncome.ReadOnly = True
        Me.txtPreYrAggrIncome.Size = New System.Drawing.Size(133, 26)
        Me.txtPreYrAggrIncome.TabIndex = 15
        Me.txtPreYrAggrIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label78
        '
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.ForeColor = System.Drawing.Color.Black
        Me.Label78.Location = New System.Drawing.Point(21, 212)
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
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(17, 2)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(1151, 25)
        Me.Label3.TabIndex = 71
        Me.Label3.Text = "Part B1 – Applicable if exemption is being claimed u/s 11 and 12 or 10(23C)(iv)/1" & _
    "0(23C)(v)/ 10(23C)(vi)/10(23C)(via) and where Part B3 is not applicable."
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.SystemColors.Control
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(17, 871)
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
        Me.Label40.Location = New System.Drawing.Point(41, 1186)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(280, 18)
        Me.Label40.TabIndex = 7
        Me.Label40.Text = "viii. Total (i + ii + iii + iv + v + vi +vii)"
        '
        'txtTotalAddition
        '
        Me.txtTotalAddition.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalAddition.Location = New System.Drawing.Point(1101, 1183)
        Me.txtTotalAddition.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalAddition.Name = "txtTotalAddition"
        Me.txtTotalAddition.ReadOnly = True
        Me.txtTotalAddition.Size = New System.Drawing.Size(133, 26)
        Me.txtTotalAddition.TabIndex = 17
        Me.txtTotalAddition.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotal
        '
        Me.txtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotal.Location = New System.Drawing.Point(1099, 838)
        Me.txtTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(133, 26)
        Me.txtTotal.TabIndex = 14
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(626, 844)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(377, 20)
        Me.Label37.TabIndex = 57
        Me.Label37.Text = "viii. Total Deduction [6i+6ii+6iii+6iv+6v+6vi]"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(41, 975)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(321, 20)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "iii. Income chargeable under section 12(2)"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(41, 937)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(853, 20)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "ii. Income in respect of which exemption u/s 11 is not available Being anonymous " & _
    "donation at Diii of schedule VC "
        '
        'mskApprovalDate
        '
        Me.mskApprovalDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskApprovalDate.Location = New System.Drawing.Point(931, 257)
        Me.mskApprovalDate.Margin = New System.Windows.Forms.Padding(4)
        Me.mskApprovalDate.Mask = "00/00/0000"
        Me.mskApprovalDate.Name = "mskApprovalDate"
        Me.mskApprovalDate.Size = New System.Drawing.Size(113, 26)
        Me.mskApprovalDate.TabIndex = 6
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Maroon
        Me.Label10.Location = New System.Drawing.Point(41, 905)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(645, 18)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "i.    Income chargeable under section 115BBI < Total of SI.No 7 of Schedule 115B" & _
    "BI>"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(746, 265)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(150, 20)
        Me.Label36.TabIndex = 55
        Me.Label36.Text = "Date of Approval"
        '
        'txtIncomeChargeableUs12
        '
        Me.txtIncomeChargeableUs12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIncomeChargeableUs12.Location = New System.Drawing.Point(1099, 969)
        Me.txtIncomeChargeableUs12.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIncomeChargeableUs12.Name = "txtIncomeChargeableUs12"
        Me.txtIncomeChargeableUs12.Size = New System.Drawing.Size(133, 26)
        Me.txtIncomeChargeableUs12.TabIndex = 14
        Me.txtIncomeChargeableUs12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtApprovalNo
        '
        Me.txtApprovalNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtApprovalNo.Location = New System.Drawing.Point(562, 261)
        Me.txtApprovalNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtApprovalNo.Name = "txtApprovalNo"
        Me.txtApprovalNo.Size = New System.Drawing.Size(158, 26)
        Me.txtApprovalNo.TabIndex = 5
        '
        'txtIncomeExemptionUs11
        '
        Me.txtIncomeExemptionUs11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIncomeExemptionUs11.Location = New System.Drawing.Point(1099, 933)
        Me.txtIncomeExemptionUs11.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIncomeExemptionUs11.Name = "txtIncomeExemptionUs11"
        Me.txtIncomeExemptionUs11.Size = New System.Drawing.Size(133, 26)
        Me.txtIncomeExemptionUs11.TabIndex = 12
        Me.txtIncomeExemptionUs11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtAccumulated112
        '
        Me.txtAmtAccumulated112.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtAccumulated112.Location = New System.Drawing.Point(1099, 791)
        Me.txtAmtAccumulated112.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtAccumulated112.Name = "txtAmtAccumulated112"
        Me.txtAmtAccumulated112.ReadOnly = True
        Me.txtAmtAccumulated112.Size = New System.Drawing.Size(133, 26)
        Me.txtAmtAccumulated112.TabIndex = 6
        Me.txtAmtAccumulated112.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIncomeChargeable11B
        '
        Me.txtIncomeChargeable11B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIncomeChargeable11B.Location = New System.Drawing.Point(1099, 897)
        Me.txtIncomeChargeable11B.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIncomeChargeable11B.Name = "txtIncomeChargeable11B"
        Me.txtIncomeChargeable11B.ReadOnly = True
        Me.txtIncomeChargeable11B.Size = New System.Drawing.Size(133, 26)
        Me.txtIncomeChargeable11B.TabIndex = 10
        Me.txtIncomeChargeable11B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Maroon
        Me.Label34.Location = New System.Drawing.Point(35, 795)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(1026, 42)
        Me.Label34.TabIndex = 2
        Me.Label34.Text = resources.GetString("Label34.Text")
        '
        'cboYesno
        '
        Me.cboYesno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboYesno.FormattingEnabled = True
        Me.cboYesno.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboYesno.Location = New System.Drawing.Point(951, 620)
        Me.cboYesno.Margin = New System.Windows.Forms.Padding(4)
        Me.cboYesno.Name = "cboYesno"
        Me.cboYesno.Size = New System.Drawing.Size(99, 28)
        Me.cboYesno.TabIndex = 4
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(113, 623)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(763, 20)
        Me.Label33.TabIndex = 49
        Me.Label33.Text = "(a)    If above applicable, whether option Form No. 9A  has been  furnished to " & _
    "the Assessing Officer   "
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
        Me.sprIncUS10.Location = New System.Drawing.Point(152, 1387)
        Me.sprIncUS10.Margin = New System.Windows.Forms.Padding(4)
        Me.sprIncUS10.Name = "sprIncUS10"
        Me.sprIncUS10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprIncUS10.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprIncUS10_Sheet1})
        Me.sprIncUS10.Size = New System.Drawing.Size(594, 133)
        Me.sprIncUS10.TabIndex = 5
        TipAppearance9.BackColor = System.Drawing.SystemColors.Info
        TipAppearance9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance9.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprIncUS10.TextTipAppearance = TipAppearance9
        Me.sprIncUS10.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprIncUS10_Sheet1
        '
        Me.sprIncUS10_Sheet1.Reset()
        Me.sprIncUS10_Sheet1.SheetName = "Sheet1"
        Me.sprIncUS10_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprIncUS10_Sheet1.ColumnCount = 2
        Me.sprIncUS10_Sheet1.RowCount = 2
        Me.sprIncUS10_Sheet1.Cells.Get(0, 0).Value = ""
        Me.sprIncUS10_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Description"
        Me.sprIncUS10_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount"
        Me.sprIncUS10_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprIncUS10_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprIncUS10_Sheet1.ColumnHeader.Rows.Get(0).Height = 17.0!
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.Editable = True
        Me.sprIncUS10_Sheet1.Columns.Get(0).CellType = ComboBoxCellType3
        Me.sprIncUS10_Sheet1.Columns.Get(0).Label = "Description"
        Me.sprIncUS10_Sheet1.Columns.Get(0).Width = 276.0!
        NumberCellType27.DecimalPlaces = 0
        NumberCellType27.MaximumValue = 99999999999999.0R
        NumberCellType27.MinimumValue = 0.0R
        Me.sprIncUS10_Sheet1.Columns.Get(1).CellType = NumberCellType27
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
        Me.txtBusinessTrustIncome.Location = New System.Drawing.Point(1101, 1221)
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
        Me.Label14.Location = New System.Drawing.Point(20, 1229)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(658, 18)
        Me.Label14.TabIndex = 44
        Me.Label14.Text = "8. Add Income from profit && gain of business or profession chargeable to Tax u/s" & _
    " 11[4]"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(945, 759)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(58, 20)
        Me.Label9.TabIndex = 42
        Me.Label9.Text = "X 15%"
        '
        'txtIncomeHeldUnderTrust
        '
        Me.txtIncomeHeldUnderTrust.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIncomeHeldUnderTrust.Location = New System.Drawing.Point(788, 756)
        Me.txtIncomeHeldUnderTrust.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIncomeHeldUnderTrust.Name = "txtIncomeHeldUnderTrust"
        Me.txtIncomeHeldUnderTrust.Size = New System.Drawing.Size(135, 26)
        Me.txtIncomeHeldUnderTrust.TabIndex = 2
        Me.txtIncomeHeldUnderTrust.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtAccumulatedAmtTotal
        '
        Me.txtAmtAccumulatedAmtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtAccumulatedAmtTotal.Location = New System.Drawing.Point(1099, 710)
        Me.txtAmtAccumulatedAmtTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtAccumulatedAmtTotal.Name = "txtAmtAccumulatedAmtTotal"
        Me.txtAmtAccumulatedAmtTotal.Size = New System.Drawing.Size(133, 26)
        Me.txtAmtAccumulatedAmtTotal.TabIndex = 5
        Me.txtAmtAccumulatedAmtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUs10ExemptAmtTotal
        '
        Me.txtUs10ExemptAmtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUs10ExemptAmtTotal.Location = New System.Drawing.Point(1099, 1387)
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
        Me.txtAmtExemption11C.Location = New System.Drawing.Point(1099, 257)
        Me.txtAmtExemption11C.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtExemption11C.Name = "txtAmtExemption11C"
        Me.txtAmtExemption11C.Size = New System.Drawing.Size(133, 26)
        Me.txtAmtExemption11C.TabIndex = 7
        Me.txtAmtExemption11C.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtDeemedToBeApplied
        '
        Me.txtAmtDeemedToBeApplied.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtDeemedToBeApplied.Location = New System.Drawing.Point(1099, 575)
        Me.txtAmtDeemedToBeApplied.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtDeemedToBeApplied.Name = "txtAmtDeemedToBeApplied"
        Me.txtAmtDeemedToBeApplied.ReadOnly = True
        Me.txtAmtDeemedToBeApplied.Size = New System.Drawing.Size(133, 26)
        Me.txtAmtDeemedToBeApplied.TabIndex = 3
        Me.txtAmtDeemedToBeApplied.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtApplied
        '
        Me.txtAmtApplied.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtApplied.Location = New System.Drawing.Point(1099, 403)
        Me.txtAmtApplied.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtApplied.Name = "txtAmtApplied"
        Me.txtAmtApplied.ReadOnly = True
        Me.txtAmtApplied.Size = New System.Drawing.Size(133, 26)
        Me.txtAmtApplied.TabIndex = 0
        Me.txtAmtApplied.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(34, 688)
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
        Me.Label6.Location = New System.Drawing.Point(20, 1352)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(244, 17)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "1. Income claimed exempt u/s 10"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Maroon
        Me.Label4.Location = New System.Drawing.Point(21, 261)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(488, 55)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "4.  Amount eligible for exemption under section 11(1)(c)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "     Approval No" & _
    " given by board"
        '
        'lblER
        '
        Me.lblER.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblER.ForeColor = System.Drawing.Color.Maroon
        Me.lblER.Location = New System.Drawing.Point(33, 403)
        Me.lblER.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblER.Name = "lblER"
        Me.lblER.Size = New System.Drawing.Size(996, 42)
        Me.lblER.TabIndex = 19
        Me.lblER.Text = resources.GetString("lblER.Text")
        '
        'TabPage11
        '
        Me.TabPage11.AutoScroll = True
        Me.TabPage11.Controls.Add(Me.pnlPartB3)
        Me.TabPage11.Controls.Add(Me.cbo22provisionFlag)
        Me.TabPage11.Controls.Add(Me.Label89)
        Me.TabPage11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabPage11.Location = New System.Drawing.Point(124, 4)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(1693, 1008)
        Me.TabPage11.TabIndex = 10
        Me.TabPage11.Text = "Part B3"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'pnlPartB3
        '
        Me.pnlPartB3.AutoScroll = True
        Me.pnlPartB3.Controls.Add(Me.Label65)
        Me.pnlPartB3.Controls.Add(Me.Label55)
        Me.pnlPartB3.Controls.Add(Me.txtPartB34v)
        Me.pnlPartB3.Controls.Add(Me.SchVC2)
        Me.pnlPartB3.Controls.Add(Me.txtPartB34iv)
        Me.pnlPartB3.Controls.Add(Me.Label107)
        Me.pnlPartB3.Controls.Add(Me.txttotalPartB34vi)
        Me.pnlPartB3.Controls.Add(Me.Label71)
        Me.pnlPartB3.Controls.Add(Me.Label108)
        Me.pnlPartB3.Controls.Add(Me.btn115BBI)
        Me.pnlPartB3.Controls.Add(Me.Label109)
        Me.pnlPartB3.Controls.Add(Me.Label113)
        Me.pnlPartB3.Controls.Add(Me.Label73)
        Me.pnlPartB3.Controls.Add(Me.Label114)
        Me.pnlPartB3.Controls.Add(Me.txtSumPartB36)
        Me.pnlPartB3.Controls.Add(Me.Label118)
        Me.pnlPartB3.Controls.Add(Me.Label76)
        Me.pnlPartB3.Controls.Add(Me.txtPartB35)
        Me.pnlPartB3.Controls.Add(Me.Label77)
        Me.pnlPartB3.Controls.Add(Me.cboPartB3Id)
        Me.pnlPartB3.Controls.Add(Me.cboPartB3Ic)
        Me.pnlPartB3.Controls.Add(Me.txtPartB34iii)
        Me.pnlPartB3.Controls.Add(Me.cboPartB3Ib)
        Me.pnlPartB3.Controls.Add(Me.Label117)
        Me.pnlPartB3.Controls.Add(Me.txtPartB34ii)
        Me.pnlPartB3.Controls.Add(Me.cboPartB3Ia)
        Me.pnlPartB3.Controls.Add(Me.txtPartB34i)
        Me.pnlPartB3.Controls.Add(Me.Label93)
        Me.pnlPartB3.Controls.Add(Me.Label94)
        Me.pnlPartB3.Controls.Add(Me.txttotalPartB33x)
        Me.pnlPartB3.Controls.Add(Me.Label95)
        Me.pnlPartB3.Controls.Add(Me.Label112)
        Me.pnlPartB3.Controls.Add(Me.txtPartB33ix)
        Me.pnlPartB3.Controls.Add(Me.txtPartB31)
        Me.pnlPartB3.Controls.Add(Me.txtPartB33viii)
        Me.pnlPartB3.Controls.Add(Me.Label115)
        Me.pnlPartB3.Controls.Add(Me.txtPartB33ii)
        Me.pnlPartB3.Controls.Add(Me.Label116)
        Me.pnlPartB3.Controls.Add(Me.txtPartB33vi)
        Me.pnlPartB3.Controls.Add(Me.txtPartB32)
        Me.pnlPartB3.Controls.Add(Me.txtPartB33vii)
        Me.pnlPartB3.Controls.Add(Me.Label96)
        Me.pnlPartB3.Controls.Add(Me.txtPartB33v)
        Me.pnlPartB3.Controls.Add(Me.Label99)
        Me.pnlPartB3.Controls.Add(Me.Label100)
        Me.pnlPartB3.Controls.Add(Me.txtPartB33iii)
        Me.pnlPartB3.Controls.Add(Me.Label101)
        Me.pnlPartB3.Controls.Add(Me.Label103)
        Me.pnlPartB3.Controls.Add(Me.txtPartB33iv)
        Me.pnlPartB3.Controls.Add(Me.txtPartB33i)
        Me.pnlPartB3.Controls.Add(Me.Label106)
        Me.pnlPartB3.Controls.Add(Me.Label98)
        Me.pnlPartB3.Controls.Add(Me.Label105)
        Me.pnlPartB3.Controls.Add(Me.Label97)
        Me.pnlPartB3.Controls.Add(Me.Label102)
        Me.pnlPartB3.Location = New System.Drawing.Point(12, 43)
        Me.pnlPartB3.Name = "pnlPartB3"
        Me.pnlPartB3.Size = New System.Drawing.Size(1434, 1212)
        Me.pnlPartB3.TabIndex = 449
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(34, 49)
        Me.Label65.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(1386, 18)
        Me.Label65.TabIndex = 312
        Me.Label65.Text = "I. If yes in Sl. No. (E) of Part A-General, specify the reason why the provision" & _
    "s of twenty-second proviso to Clause (23C) of section 10 or sub-section (10) of " & _
    "section 13 are applicable?"
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.SystemColors.Control
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.Maroon
        Me.Label55.Location = New System.Drawing.Point(9, 11)
        Me.Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(948, 25)
        Me.Label55.TabIndex = 72
        Me.Label55.Text = "Part B3- Applicable if total income chargeable to tax u/s twenty-second proviso t" & _
    "o section 10(23C) or section 13(10)"
        '
        'txtPartB34v
        '
        Me.txtPartB34v.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPartB34v.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPartB34v.Location = New System.Drawing.Point(1047, 1022)
        Me.txtPartB34v.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPartB34v.Name = "txtPartB34v"
        Me.txtPartB34v.Size = New System.Drawing.Size(134, 24)
        Me.txtPartB34v.TabIndex = 444
        Me.txtPartB34v.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPartB34iv
        '
        Me.txtPartB34iv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPartB34iv.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPartB34iv.Location = New System.Drawing.Point(1047, 985)
        Me.txtPartB34iv.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPartB34iv.Name = "txtPartB34iv"
        Me.txtPartB34iv.Size = New System.Drawing.Size(134, 24)
        Me.txtPartB34iv.TabIndex = 443
        Me.txtPartB34iv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.Location = New System.Drawing.Point(34, 1163)
        Me.Label107.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(243, 18)
        Me.Label107.TabIndex = 445
        Me.Label107.Text = "6.   Sum Total[(1-2+3x)+4vi+5)]"
        '
        'txttotalPartB34vi
        '
        Me.txttotalPartB34vi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txttotalPartB34vi.Location = New System.Drawing.Point(1048, 1068)
        Me.txttotalPartB34vi.Margin = New System.Windows.Forms.Padding(4)
        Me.txttotalPartB34vi.Name = "txttotalPartB34vi"
        Me.txttotalPartB34vi.ReadOnly = True
        Me.txttotalPartB34vi.Size = New System.Drawing.Size(133, 24)
        Me.txttotalPartB34vi.TabIndex = 433
        Me.txttotalPartB34vi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label71.Location = New System.Drawing.Point(33, 204)
        Me.Label71.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(910, 18)
        Me.Label71.TabIndex = 391
        Me.Label71.Text = "(d) Condition specified in twentieth proviso to 10(23C)/ clause (ba) of sub-sect" & _
    "ion (1) of section 12A have been violated)"
        '
        'Label108
        '
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.Location = New System.Drawing.Point(45, 1031)
        Me.Label108.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(889, 48)
        Me.Label108.TabIndex = 442
        Me.Label108.Text = "v. Income as per Explanation 1B in case of violation of clause (a) or (b) or (c) " & _
    "or (d) of Explanation 1A to section 10(23C) read with section 80G(2)(b)"
        '
        'Label109
        '
        Me.Label109.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.Location = New System.Drawing.Point(44, 987)
        Me.Label109.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(856, 84)
        Me.Label109.TabIndex = 441
        Me.Label109.Text = "iv. Income as per Explanation 3B in case of violation of clause (a) or (b) or (c)" & _
    " or (d) of Explanation 3A to section 11(1) read with section 80G(2)(b)"
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label113.Location = New System.Drawing.Point(48, 1078)
        Me.Label113.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(214, 18)
        Me.Label113.TabIndex = 428
        Me.Label113.Text = "vi. Total (i + ii + iii + iv + v )"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label73.Location = New System.Drawing.Point(33, 169)
        Me.Label73.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(1102, 18)
        Me.Label73.TabIndex = 392
        Me.Label73.Text = "(c) Condition specified in clause (b) of tenth proviso to 10 (23C)/ sub-clause (" & _
    "ii) of clause (b) of sub-section (1) of section 12A have been violated"
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label114.Location = New System.Drawing.Point(44, 955)
        Me.Label114.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(321, 20)
        Me.Label114.TabIndex = 427
        Me.Label114.Text = "iii. Income chargeable under section 12(2)"
        '
        'txtSumPartB36
        '
        Me.txtSumPartB36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSumPartB36.Location = New System.Drawing.Point(1048, 1160)
        Me.txtSumPartB36.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSumPartB36.Name = "txtSumPartB36"
        Me.txtSumPartB36.ReadOnly = True
        Me.txtSumPartB36.Size = New System.Drawing.Size(133, 24)
        Me.txtSumPartB36.TabIndex = 440
        Me.txtSumPartB36.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label118
        '
        Me.Label118.BackColor = System.Drawing.SystemColors.Control
        Me.Label118.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label118.ForeColor = System.Drawing.Color.Black
        Me.Label118.Location = New System.Drawing.Point(26, 343)
        Me.Label118.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(1151, 25)
        Me.Label118.TabIndex = 446
        Me.Label118.Text = " 3.  Expenditure to be disallowed"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label76.Location = New System.Drawing.Point(33, 134)
        Me.Label76.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(1103, 18)
        Me.Label76.TabIndex = 393
        Me.Label76.Text = "(b) Condition specified in clause (a) of tenth proviso to 10 (23C) / sub-clause " & _
    "(i) of clause (b) of sub-section (1) of section 12A have been violated"
        '
        'txtPartB35
        '
        Me.txtPartB35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPartB35.Location = New System.Drawing.Point(1050, 1115)
        Me.txtPartB35.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPartB35.Name = "txtPartB35"
        Me.txtPartB35.Size = New System.Drawing.Size(133, 24)
        Me.txtPartB35.TabIndex = 434
        Me.txtPartB35.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label77.Location = New System.Drawing.Point(33, 94)
        Me.Label77.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(487, 18)
        Me.Label77.TabIndex = 394
        Me.Label77.Text = "(a) Provision of proviso to clause (15) of section 2 is applicable"
        '
        'cboPartB3Id
        '
        Me.cboPartB3Id.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPartB3Id.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPartB3Id.FormattingEnabled = True
        Me.cboPartB3Id.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboPartB3Id.Location = New System.Drawing.Point(1291, 209)
        Me.cboPartB3Id.Margin = New System.Windows.Forms.Padding(4)
    End Sub

End Class
