Partial Class frmUtilizationOfFund23
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart10()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUtilizationOfFund23))
        Dim TextTipAppearance28 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType24 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType24 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType25 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType26 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType25 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType25 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType26 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType27 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType28 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType26 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType27 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType27 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType28 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType29 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType30 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ComboBoxCellType31 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType28 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType29 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextTipAppearance29 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType20 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType21 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType22 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType23 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType24 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType25 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType26 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType27 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim MaskCellType29 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType28 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType29 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType30 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType31 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextTipAppearance30 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType30 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType31 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType32 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType30 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType32 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextTipAppearance31 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType33 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType34 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType33 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.sprET_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprET_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprET_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprET_Sheet1.Columns.Get(0).Locked = True
        Me.sprET_Sheet1.Columns.Get(0).Width = 42.0!
        Me.sprET_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.Transparent
        Me.sprET_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprET_Sheet1.Columns.Get(1).Locked = True
        Me.sprET_Sheet1.Columns.Get(1).Width = 644.0!
        Me.sprET_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprET_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprET_Sheet1.Columns.Get(2).Width = 168.0!
        Me.sprET_Sheet1.DefaultStyleName = "Text407"
        Me.sprET_Sheet1.RowHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprET_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprET_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprET_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprET_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprET_Sheet1.Rows.Get(0).Height = 28.0!
        Me.sprET_Sheet1.Rows.Get(1).Height = 40.0!
        Me.sprET_Sheet1.Rows.Get(2).Height = 40.0!
        Me.sprET_Sheet1.Rows.Get(3).Height = 28.0!
        Me.sprET_Sheet1.Rows.Get(4).Height = 23.0!
        Me.sprET_Sheet1.Rows.Get(5).Height = 40.0!
        Me.sprET_Sheet1.Rows.Get(6).BackColor = System.Drawing.Color.Transparent
        Me.sprET_Sheet1.Rows.Get(6).Height = 23.0!
        Me.sprET_Sheet1.Rows.Get(6).Locked = True
        Me.sprET_Sheet1.Rows.Get(7).Height = 26.0!
        Me.sprET_Sheet1.Rows.Get(8).Height = 26.0!
        Me.sprET_Sheet1.Rows.Get(9).Height = 26.0!
        Me.sprET_Sheet1.Rows.Get(10).Height = 26.0!
        Me.sprET_Sheet1.Rows.Get(11).Height = 26.0!
        Me.sprET_Sheet1.Rows.Get(12).Height = 26.0!
        Me.sprET_Sheet1.Rows.Get(13).Height = 26.0!
        Me.sprET_Sheet1.Rows.Get(14).Height = 26.0!
        Me.sprET_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprET_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprET_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(12, 27)
        Me.Label63.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(223, 17)
        Me.Label63.TabIndex = 65
        Me.Label63.Text = "Schedule ET - Electoral Trust"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(14, 572)
        Me.Label62.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(215, 17)
        Me.Label62.TabIndex = 63
        Me.Label62.Text = "Schedule LA - Political Party"
        '
        'sprSchLA
        '
        Me.sprSchLA.About = "3.0.2004.2005"
        Me.sprSchLA.AccessibleDescription = "sprSchLA, Sheet1, Row 0, Column 0, 1"
        Me.sprSchLA.BackColor = System.Drawing.Color.Transparent
        Me.sprSchLA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchLA.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSchLA.EditModeReplace = True
        Me.sprSchLA.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSchLA.Location = New System.Drawing.Point(15, 621)
        Me.sprSchLA.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchLA.Name = "sprSchLA"
        Me.sprSchLA.RetainSelectionBlock = False
        Me.sprSchLA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchLA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchLA_Sheet1})
        Me.sprSchLA.Size = New System.Drawing.Size(1306, 993)
        Me.sprSchLA.TabIndex = 66
        Me.sprSchLA.TabStripRatio = 0.6R
        TextTipAppearance28.BackColor = System.Drawing.SystemColors.Info
        TextTipAppearance28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TextTipAppearance28.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchLA.TextTipAppearance = TextTipAppearance28
        Me.sprSchLA.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSchLA.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprSchLA_Sheet1
        '
        Me.sprSchLA_Sheet1.Reset()
        Me.sprSchLA_Sheet1.SheetName = "Sheet1"
        Me.sprSchLA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSchLA_Sheet1.ColumnCount = 3
        Me.sprSchLA_Sheet1.RowCount = 27
        Me.sprSchLA_Sheet1.RowHeader.ColumnCount = 0
        Me.sprSchLA_Sheet1.Cells.Get(0, 0).Value = "1"
        Me.sprSchLA_Sheet1.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.sprSchLA_Sheet1.Cells.Get(0, 1).Locked = False
        Me.sprSchLA_Sheet1.Cells.Get(0, 1).Tag = "Act1951"
        Me.sprSchLA_Sheet1.Cells.Get(0, 1).Value = "Whether the report under sub-section (3) of section 29C of the Representation of the " &
    "People Act, 1951 for the financial year has been submitted?"
        ComboBoxCellType24.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType24.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType24.ItemData = New String() {"Y", "N"}
        ComboBoxCellType24.Items = New String() {"Yes", "No"}
        Me.sprSchLA_Sheet1.Cells.Get(0, 2).CellType = ComboBoxCellType24
        Me.sprSchLA_Sheet1.Cells.Get(1, 1).Tag = "Act1951Yes"
        Me.sprSchLA_Sheet1.Cells.Get(1, 1).Value = "a. If yes, please enter registration number"
        Me.sprSchLA_Sheet1.Cells.Get(2, 1).Tag = "Act1951Date"
        Me.sprSchLA_Sheet1.Cells.Get(2, 1).Value = "b. Date of Registration"
        MaskCellType24.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType24.Mask = "##/##/####"
        Me.sprSchLA_Sheet1.Cells.Get(2, 2).CellType = MaskCellType24
        Me.sprSchLA_Sheet1.Cells.Get(3, 0).Value = "2"
        Me.sprSchLA_Sheet1.Cells.Get(3, 1).Locked = True
        Me.sprSchLA_Sheet1.Cells.Get(3, 1).Tag = "BookMaintained"
        Me.sprSchLA_Sheet1.Cells.Get(3, 1).Value = "Whether books of account were maintained ?"
        ComboBoxCellType25.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType25.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType25.ItemData = New String() {"Y", "N"}
        ComboBoxCellType25.Items = New String() {"Yes", "No"}
        Me.sprSchLA_Sheet1.Cells.Get(3, 2).CellType = ComboBoxCellType25
        Me.sprSchLA_Sheet1.Cells.Get(4, 0).Value = "3"
        Me.sprSchLA_Sheet1.Cells.Get(4, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.sprSchLA_Sheet1.Cells.Get(4, 1).Locked = True
        Me.sprSchLA_Sheet1.Cells.Get(4, 1).Tag = "BookAudited"
        Me.sprSchLA_Sheet1.Cells.Get(4, 1).Value = "Whether the accounts have been audited?"
        ComboBoxCellType26.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType26.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType26.ItemData = New String() {"Y", "N"}
        ComboBoxCellType26.Items = New String() {"Yes", "No"}
        Me.sprSchLA_Sheet1.Cells.Get(4, 2).CellType = ComboBoxCellType26
        Me.sprSchLA_Sheet1.Cells.Get(5, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.sprSchLA_Sheet1.Cells.Get(5, 1).Value = "if yes furnish the following information:-"
        Me.sprSchLA_Sheet1.Cells.Get(5, 2).BackColor = System.Drawing.Color.Transparent
        Me.sprSchLA_Sheet1.Cells.Get(6, 1).Locked = True
        Me.sprSchLA_Sheet1.Cells.Get(6, 1).Tag = "AuditedDate"
        Me.sprSchLA_Sheet1.Cells.Get(6, 1).Value = "a. Date of audit (DD/MM/YYYY)"
        MaskCellType25.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType25.Mask = "##/##/####"
        Me.sprSchLA_Sheet1.Cells.Get(6, 2).CellType = MaskCellType25
        Me.sprSchLA_Sheet1.Cells.Get(6, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSchLA_Sheet1.Cells.Get(7, 1).Tag = "AuditedName"
        Me.sprSchLA_Sheet1.Cells.Get(7, 1).Value = "b. Name of the auditor signing the audit report"
        TextCellType24.MaxLength = 1000
        TextCellType24.Multiline = True
        TextCellType24.WordWrap = True
        Me.sprSchLA_Sheet1.Cells.Get(7, 2).CellType = TextCellType24
        Me.sprSchLA_Sheet1.Cells.Get(7, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSchLA_Sheet1.Cells.Get(7, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSchLA_Sheet1.Cells.Get(8, 1).Tag = "AuditedMemberShip"
        Me.sprSchLA_Sheet1.Cells.Get(8, 1).Value = "c. Membership No. of the auditor"
        TextCellType25.MaxLength = 6
        TextCellType25.Multiline = True
        TextCellType25.WordWrap = True
        Me.sprSchLA_Sheet1.Cells.Get(8, 2).CellType = TextCellType25
        Me.sprSchLA_Sheet1.Cells.Get(8, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSchLA_Sheet1.Cells.Get(9, 1).Tag = "AuditorName"
        Me.sprSchLA_Sheet1.Cells.Get(9, 1).Value = "d. Name of the auditor (proprietorship/ firm)"
        TextCellType26.MaxLength = 1000
        TextCellType26.Multiline = True
        TextCellType26.WordWrap = True
        Me.sprSchLA_Sheet1.Cells.Get(9, 2).CellType = TextCellType26
        Me.sprSchLA_Sheet1.Cells.Get(9, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSchLA_Sheet1.Cells.Get(10, 1).Tag = "AuditorReg"
        Me.sprSchLA_Sheet1.Cells.Get(10, 1).Value = "e. Proprietorship/firm registration No."
        TextCellType27.MaxLength = 8
        TextCellType27.Multiline = True
        TextCellType27.WordWrap = True
        Me.sprSchLA_Sheet1.Cells.Get(10, 2).CellType = TextCellType27
        Me.sprSchLA_Sheet1.Cells.Get(10, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSchLA_Sheet1.Cells.Get(11, 1).Tag = "AuditorPAN"
        Me.sprSchLA_Sheet1.Cells.Get(11, 1).Value = "f. Permanent Account Number (PAN) of the auditor (proprietorship/ firm)"
        TextCellType28.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        TextCellType28.MaxLength = 10
        TextCellType28.Multiline = True
        TextCellType28.WordWrap = True
        Me.sprSchLA_Sheet1.Cells.Get(11, 2).CellType = TextCellType28
        Me.sprSchLA_Sheet1.Cells.Get(11, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSchLA_Sheet1.Cells.Get(12, 1).Tag = "AuditorAadhar"
        Me.sprSchLA_Sheet1.Cells.Get(12, 1).Value = "g. Aadhar No"
        Me.sprSchLA_Sheet1.Cells.Get(13, 1).Tag = "AuditorDate"
        Me.sprSchLA_Sheet1.Cells.Get(13, 1).Value = "h. Date of audit report"
        MaskCellType26.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType26.Mask = "##/##/####"
        Me.sprSchLA_Sheet1.Cells.Get(13, 2).CellType = MaskCellType26
        Me.sprSchLA_Sheet1.Cells.Get(13, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSchLA_Sheet1.Cells.Get(14, 0).Value = "4"
        Me.sprSchLA_Sheet1.Cells.Get(14, 1).Locked = False
        Me.sprSchLA_Sheet1.Cells.Get(14, 1).Tag = "Report29C"
        Me.sprSchLA_Sheet1.Cells.Get(14, 1).Value = "Whether the report under sub-section (3) of section 29C of the Representation of the " &
    "People Act, 1951 for the financial year has been submitted?"
        ComboBoxCellType27.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType27.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType27.ItemData = New String() {"Y", "N"}
        ComboBoxCellType27.Items = New String() {"Yes", "No"}
        Me.sprSchLA_Sheet1.Cells.Get(14, 2).CellType = ComboBoxCellType27
        Me.sprSchLA_Sheet1.Cells.Get(15, 1).Locked = False
        Me.sprSchLA_Sheet1.Cells.Get(15, 1).Tag = "Report29CDate"
        Me.sprSchLA_Sheet1.Cells.Get(15, 1).Value = "If yes, then date of submission of the report (DD/MM/YYYY)"
        MaskCellType27.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType27.Mask = "##/##/####"
        Me.sprSchLA_Sheet1.Cells.Get(15, 2).CellType = MaskCellType27
        Me.sprSchLA_Sheet1.Cells.Get(15, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSchLA_Sheet1.Cells.Get(16, 0).Value = "5"
        Me.sprSchLA_Sheet1.Cells.Get(16, 1).Locked = False
        Me.sprSchLA_Sheet1.Cells.Get(16, 1).Tag = "VCReceived"
        Me.sprSchLA_Sheet1.Cells.Get(16, 1).Value = "a. Whether any voluntary contribution from any person in excess of twenty thousand ru" &
    "pees was received during the year ?"
        ComboBoxCellType28.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType28.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType28.ItemData = New String() {"Y", "N"}
        ComboBoxCellType28.Items = New String() {"Yes", "No"}
        Me.sprSchLA_Sheet1.Cells.Get(16, 2).CellType = ComboBoxCellType28
        Me.sprSchLA_Sheet1.Cells.Get(17, 1).Locked = False
        Me.sprSchLA_Sheet1.Cells.Get(17, 1).Tag = "VCReceivedYes"
        Me.sprSchLA_Sheet1.Cells.Get(17, 1).Value = resources.GetString("resource.Value")
        ComboBoxCellType29.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType29.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType29.ItemData = New String() {"Y", "N"}
        ComboBoxCellType29.Items = New String() {"Yes", "No"}
        Me.sprSchLA_Sheet1.Cells.Get(17, 2).CellType = ComboBoxCellType29
        Me.sprSchLA_Sheet1.Cells.Get(18, 0).Value = "6"
        Me.sprSchLA_Sheet1.Cells.Get(18, 1).Tag = "Donation"
        Me.sprSchLA_Sheet1.Cells.Get(18, 1).Value = resources.GetString("resource.Value1")
        ComboBoxCellType30.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType30.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType30.ItemData = New String() {"Y", "N"}
        ComboBoxCellType30.Items = New String() {"Yes", "No"}
        Me.sprSchLA_Sheet1.Cells.Get(18, 2).CellType = ComboBoxCellType30
        Me.sprSchLA_Sheet1.Cells.Get(19, 0).Value = "7"
        Me.sprSchLA_Sheet1.Cells.Get(19, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.sprSchLA_Sheet1.Cells.Get(19, 1).Value = "Please furnish the following information:-"
        Me.sprSchLA_Sheet1.Cells.Get(19, 2).BackColor = System.Drawing.Color.Transparent
        Me.sprSchLA_Sheet1.Cells.Get(20, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.sprSchLA_Sheet1.Cells.Get(20, 1).Tag = "TotVCReceive"
        Me.sprSchLA_Sheet1.Cells.Get(20, 1).Value = "a. Total voluntary contributions received by the party during the F.Y. (b+d)"
        NumberCellType12.DecimalPlaces = 0
        NumberCellType12.MaximumValue = 9.9999999999999E+13R
        NumberCellType12.MinimumValue = 0R
        Me.sprSchLA_Sheet1.Cells.Get(20, 2).CellType = NumberCellType12
        Me.sprSchLA_Sheet1.Cells.Get(21, 1).Tag = "AggVCb"
        Me.sprSchLA_Sheet1.Cells.Get(21, 1).Value = "b. Aggregate value of all the voluntary contributions received upto Rs. 20,000 during" &
    " the F.Y."
        NumberCellType13.DecimalPlaces = 0
        NumberCellType13.MaximumValue = 9.9999999999999E+13R
        NumberCellType13.MinimumValue = 0R
        Me.sprSchLA_Sheet1.Cells.Get(21, 2).CellType = NumberCellType13
        Me.sprSchLA_Sheet1.Cells.Get(22, 1).Tag = "AggVCc"
        Me.sprSchLA_Sheet1.Cells.Get(22, 1).Value = "c. Aggregate value of all the voluntary contributions received upto Rs. 2,000 in cash d" &
    "uring the F.Y."
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.MaximumValue = 9.9999999999999E+13R
        NumberCellType14.MinimumValue = 0R
        Me.sprSchLA_Sheet1.Cells.Get(22, 2).CellType = NumberCellType14
        Me.sprSchLA_Sheet1.Cells.Get(23, 1).Tag = "AggVCd"
        Me.sprSchLA_Sheet1.Cells.Get(23, 1).Value = "d. Aggregate value of all the voluntary contributions received upto Rs. 2,000 other than" &
    " in cash during the F.Y."
        NumberCellType15.DecimalPlaces = 0
        NumberCellType15.MaximumValue = 9.9999999999999E+13R
        NumberCellType15.MinimumValue = 0R
        Me.sprSchLA_Sheet1.Cells.Get(23, 2).CellType = NumberCellType15
        Me.sprSchLA_Sheet1.Cells.Get(24, 1).Tag = "AggVCbe"
        Me.sprSchLA_Sheet1.Cells.Get(24, 1).Value = "e. Aggregate value of all the voluntary contributions received more than Rs. 20,000/- d" &
    "uring the F.Y."
        NumberCellType16.DecimalPlaces = 0
        NumberCellType16.MaximumValue = 9.9999999999999E+13R
        NumberCellType16.MinimumValue = 0R
        Me.sprSchLA_Sheet1.Cells.Get(24, 2).CellType = NumberCellType16
        Me.sprSchLA_Sheet1.Cells.Get(25, 0).Value = "1B"
        Me.sprSchLA_Sheet1.Cells.Get(25, 1).Value = "Whether recognised by the Election Commission of India"
        ComboBoxCellType31.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType31.Items = New String() {"Yes", "No"}
        Me.sprSchLA_Sheet1.Cells.Get(25, 2).CellType = ComboBoxCellType31
        Me.sprSchLA_Sheet1.Cells.Get(26, 0).Value = "a"
        Me.sprSchLA_Sheet1.Cells.Get(26, 1).Value = "If yes, date of recognition"
        MaskCellType28.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType28.Mask = "##/##/####"
        Me.sprSchLA_Sheet1.Cells.Get(26, 2).CellType = MaskCellType28
        Me.sprSchLA_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprSchLA_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchLA_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSchLA_Sheet1.ColumnHeader.Rows.Get(0).Height = 34.0!
        Me.sprSchLA_Sheet1.ColumnHeader.Visible = False
        Me.sprSchLA_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprSchLA_Sheet1.Columns.Get(0).BackColor = System.Drawing.SystemColors.Control
        Me.sprSchLA_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.sprSchLA_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSchLA_Sheet1.Columns.Get(0).Locked = True
        Me.sprSchLA_Sheet1.Columns.Get(0).Width = 37.0!
        Me.sprSchLA_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.Transparent
        TextCellType29.Multiline = True
        TextCellType29.WordWrap = True
        Me.sprSchLA_Sheet1.Columns.Get(1).CellType = TextCellType29
        Me.sprSchLA_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchLA_Sheet1.Columns.Get(1).Locked = True
        Me.sprSchLA_Sheet1.Columns.Get(1).Width = 726.0!
        Me.sprSchLA_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchLA_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSchLA_Sheet1.Columns.Get(2).Width = 181.0!
        Me.sprSchLA_Sheet1.DefaultStyleName = "Text407"
        Me.sprSchLA_Sheet1.Protect = False
        Me.sprSchLA_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprSchLA_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchLA_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSchLA_Sheet1.RowHeader.Visible = False
        Me.sprSchLA_Sheet1.Rows.Get(0).Height = 45.0!
        Me.sprSchLA_Sheet1.Rows.Get(1).Height = 27.0!
        Me.sprSchLA_Sheet1.Rows.Get(2).Height = 27.0!
        Me.sprSchLA_Sheet1.Rows.Get(3).Height = 27.0!
        Me.sprSchLA_Sheet1.Rows.Get(4).Height = 27.0!
        Me.sprSchLA_Sheet1.Rows.Get(5).Height = 27.0!
        Me.sprSchLA_Sheet1.Rows.Get(6).Height = 27.0!
        Me.sprSchLA_Sheet1.Rows.Get(7).Height = 27.0!
        Me.sprSchLA_Sheet1.Rows.Get(8).Height = 27.0!
        Me.sprSchLA_Sheet1.Rows.Get(9).Height = 27.0!
        Me.sprSchLA_Sheet1.Rows.Get(10).Height = 27.0!
        Me.sprSchLA_Sheet1.Rows.Get(11).Height = 27.0!
        Me.sprSchLA_Sheet1.Rows.Get(13).Height = 27.0!
        Me.sprSchLA_Sheet1.Rows.Get(14).Height = 43.0!
        Me.sprSchLA_Sheet1.Rows.Get(15).Height = 27.0!
        Me.sprSchLA_Sheet1.Rows.Get(16).Height = 46.0!
        Me.sprSchLA_Sheet1.Rows.Get(17).Height = 64.0!
        Me.sprSchLA_Sheet1.Rows.Get(18).Height = 62.0!
        Me.sprSchLA_Sheet1.Rows.Get(19).Height = 27.0!
        Me.sprSchLA_Sheet1.Rows.Get(19).Locked = True
        Me.sprSchLA_Sheet1.Rows.Get(20).Height = 27.0!
        Me.sprSchLA_Sheet1.Rows.Get(21).Height = 27.0!
        Me.sprSchLA_Sheet1.Rows.Get(22).Height = 27.0!
        Me.sprSchLA_Sheet1.Rows.Get(23).Height = 40.0!
        Me.sprSchLA_Sheet1.Rows.Get(24).Height = 27.0!
        Me.sprSchLA_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchLA_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSchLA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'TabPage8
        '
        Me.TabPage8.AutoScroll = True
        Me.TabPage8.Controls.Add(Me.cboIsReportSubmittedYes)
        Me.TabPage8.Controls.Add(Me.Label75)
        Me.TabPage8.Controls.Add(Me.cboIsAuditedYes)
        Me.TabPage8.Controls.Add(Me.spr115TD)
        Me.TabPage8.Controls.Add(Me.spr115TDDetails)
        Me.TabPage8.Controls.Add(Me.cboIsRecordExcessYes)
        Me.TabPage8.Controls.Add(Me.Label15)
        Me.TabPage8.Controls.Add(Me.cboIsBooksMaintainedYes)
        Me.TabPage8.Controls.Add(Me.Label18)
        Me.TabPage8.Controls.Add(Me.mskAuditDate)
        Me.TabPage8.Controls.Add(Me.Label17)
        Me.TabPage8.Controls.Add(Me.Label19)
        Me.TabPage8.Controls.Add(Me.Label16)
        Me.TabPage8.Location = New System.Drawing.Point(124, 4)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(1693, 1008)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Schedule 115TD"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'cboIsReportSubmittedYes
        '
        Me.cboIsReportSubmittedYes.FormattingEnabled = True
        Me.cboIsReportSubmittedYes.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboIsReportSubmittedYes.Location = New System.Drawing.Point(820, 767)
        Me.cboIsReportSubmittedYes.Margin = New System.Windows.Forms.Padding(4)
        Me.cboIsReportSubmittedYes.Name = "cboIsReportSubmittedYes"
        Me.cboIsReportSubmittedYes.Size = New System.Drawing.Size(87, 28)
        Me.cboIsReportSubmittedYes.TabIndex = 70
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ForeColor = System.Drawing.Color.Maroon
        Me.Label75.Location = New System.Drawing.Point(38, 17)
        Me.Label75.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(1137, 17)
        Me.Label75.TabIndex = 27
        Me.Label75.Text = "Schedule 115TD- Accreted income under section 115TD (Applicable if exemption clai" &
    "med u/s 11 and 12 or 10(23C)(iv)/10(23C)(v)/ 10(23C)(vi)/10(23C)(via)"
        '
        'cboIsAuditedYes
        '
        Me.cboIsAuditedYes.FormattingEnabled = True
        Me.cboIsAuditedYes.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboIsAuditedYes.Location = New System.Drawing.Point(820, 720)
        Me.cboIsAuditedYes.Margin = New System.Windows.Forms.Padding(4)
        Me.cboIsAuditedYes.Name = "cboIsAuditedYes"
        Me.cboIsAuditedYes.Size = New System.Drawing.Size(87, 28)
        Me.cboIsAuditedYes.TabIndex = 69
        '
        'spr115TD
        '
        Me.spr115TD.About = "3.0.2004.2005"
        Me.spr115TD.AccessibleDescription = "spr115TD, Sheet1, Row 0, Column 0, 1. Aggregate Fair Market Value (FMV) of total " &
    "assets of trust/institution"
        Me.spr115TD.BackColor = System.Drawing.Color.Transparent
        Me.spr115TD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr115TD.EditModeReplace = True
        Me.spr115TD.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spr115TD.Location = New System.Drawing.Point(41, 47)
        Me.spr115TD.Margin = New System.Windows.Forms.Padding(4)
        Me.spr115TD.Name = "spr115TD"
        Me.spr115TD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr115TD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr115TD_Sheet1})
        Me.spr115TD.Size = New System.Drawing.Size(1124, 387)
        Me.spr115TD.TabIndex = 28
        TextTipAppearance29.BackColor = System.Drawing.SystemColors.Info
        TextTipAppearance29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextTipAppearance29.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr115TD.TextTipAppearance = TextTipAppearance29
        Me.spr115TD.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'spr115TD_Sheet1
        '
        Me.spr115TD_Sheet1.Reset()
        Me.spr115TD_Sheet1.SheetName = "Sheet1"
        Me.spr115TD_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr115TD_Sheet1.ColumnCount = 2
        Me.spr115TD_Sheet1.RowCount = 15
        Me.spr115TD_Sheet1.Cells.Get(0, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(0, 0).Value = "1. Aggregate Fair Market Value (FMV) of total assets of trust/institution"
        NumberCellType17.DecimalPlaces = 0
        NumberCellType17.MaximumValue = 10000000000000.0R
        NumberCellType17.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(0, 1).CellType = NumberCellType17
        Me.spr115TD_Sheet1.Cells.Get(1, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(1, 0).Value = "2. Less: Total liability of trust/institution"
        NumberCellType18.DecimalPlaces = 0
        NumberCellType18.MaximumValue = 10000000000000.0R
        NumberCellType18.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(1, 1).CellType = NumberCellType18
        Me.spr115TD_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr115TD_Sheet1.Cells.Get(2, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(2, 0).Value = "3. Net value of assets (1 – 2)"
        Me.spr115TD_Sheet1.Cells.Get(2, 1).BackColor = System.Drawing.SystemColors.Control
        NumberCellType19.DecimalPlaces = 0
        NumberCellType19.MaximumValue = 10000000000000.0R
        NumberCellType19.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(2, 1).CellType = NumberCellType19
        Me.spr115TD_Sheet1.Cells.Get(2, 1).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(3, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(3, 0).Value = " 4 (i)  FMV of assets directly acquired out of income referred to in section 10(1)"
        NumberCellType20.DecimalPlaces = 0
        NumberCellType20.MaximumValue = 10000000000000.0R
        NumberCellType20.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(3, 1).CellType = NumberCellType20
        Me.spr115TD_Sheet1.Cells.Get(4, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(4, 0).Value = "  (ii)   FMV of assets acquired during the period from the date of creation or esta" &
    "blishment to the effective date of registration u/s 12AA, if benefit u/s 11 and 1" &
    "2 not claimed during the said period"
        NumberCellType21.DecimalPlaces = 0
        NumberCellType21.MaximumValue = 10000000000000.0R
        NumberCellType21.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(4, 1).CellType = NumberCellType21
        Me.spr115TD_Sheet1.Cells.Get(5, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(5, 0).Value = "  (iii)  FMV of assets transferred in accordance with third proviso to section 115TD" &
    "(2)"
        NumberCellType22.DecimalPlaces = 0
        NumberCellType22.MaximumValue = 10000000000000.0R
        NumberCellType22.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(5, 1).CellType = NumberCellType22
        Me.spr115TD_Sheet1.Cells.Get(6, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr115TD_Sheet1.Cells.Get(6, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(6, 0).Value = "  (iv)  Total (4i + 4ii + 4iii)"
        Me.spr115TD_Sheet1.Cells.Get(6, 1).BackColor = System.Drawing.SystemColors.Control
        NumberCellType23.DecimalPlaces = 0
        NumberCellType23.MaximumValue = 10000000000000.0R
        NumberCellType23.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(6, 1).CellType = NumberCellType23
        Me.spr115TD_Sheet1.Cells.Get(6, 1).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(7, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(7, 0).Value = "5. Liability in respect of assets at 4 above"
        NumberCellType24.DecimalPlaces = 0
        NumberCellType24.MaximumValue = 10000000000000.0R
        NumberCellType24.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(7, 1).CellType = NumberCellType24
        Me.spr115TD_Sheet1.Cells.Get(8, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr115TD_Sheet1.Cells.Get(8, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(8, 0).Value = "6. Accreted income as per section 115TD [3 – (4 – 5)]"
        Me.spr115TD_Sheet1.Cells.Get(8, 1).BackColor = System.Drawing.SystemColors.Control
        NumberCellType25.DecimalPlaces = 0
        NumberCellType25.MaximumValue = 10000000000000.0R
        NumberCellType25.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(8, 1).CellType = NumberCellType25
        Me.spr115TD_Sheet1.Cells.Get(8, 1).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(9, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(9, 0).Value = "7. Additional income-tax payable u/s 115TD at maximum marginal rate"
        NumberCellType26.DecimalPlaces = 0
        NumberCellType26.MaximumValue = 10000000000000.0R
        NumberCellType26.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(9, 1).CellType = NumberCellType26
        Me.spr115TD_Sheet1.Cells.Get(10, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(10, 0).Value = "8. Interest payable u/s 115TE"
        NumberCellType27.DecimalPlaces = 0
        NumberCellType27.MaximumValue = 10000000000000.0R
        NumberCellType27.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(10, 1).CellType = NumberCellType27
        Me.spr115TD_Sheet1.Cells.Get(11, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(11, 0).Value = "9.Specified date u/s 115TD"
        MaskCellType29.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType29.Mask = "##/##/####"
        Me.spr115TD_Sheet1.Cells.Get(11, 1).CellType = MaskCellType29
        Me.spr115TD_Sheet1.Cells.Get(12, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(12, 0).Value = "10. Additional income-tax and interest payable"
        Me.spr115TD_Sheet1.Cells.Get(12, 1).BackColor = System.Drawing.SystemColors.Control
        NumberCellType28.DecimalPlaces = 0
        NumberCellType28.MaximumValue = 10000000000000.0R
        NumberCellType28.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(12, 1).CellType = NumberCellType28
        Me.spr115TD_Sheet1.Cells.Get(12, 1).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(13, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(13, 0).Value = "11. Tax and interest paid"
        Me.spr115TD_Sheet1.Cells.Get(13, 1).BackColor = System.Drawing.SystemColors.Control
        NumberCellType29.DecimalPlaces = 0
        NumberCellType29.MaximumValue = 10000000000000.0R
        NumberCellType29.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(13, 1).CellType = NumberCellType29
        Me.spr115TD_Sheet1.Cells.Get(13, 1).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(14, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr115TD_Sheet1.Cells.Get(14, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(14, 0).Value = "12. Net payable/refundable (10 – 11)"
        Me.spr115TD_Sheet1.Cells.Get(14, 1).BackColor = System.Drawing.SystemColors.Control
        NumberCellType30.DecimalPlaces = 0
        NumberCellType30.MaximumValue = 10000000000000.0R
        NumberCellType30.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(14, 1).CellType = NumberCellType30
        Me.spr115TD_Sheet1.Cells.Get(14, 1).Locked = True
        Me.spr115TD_Sheet1.ColumnHeader.Visible = False
        Me.spr115TD_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.spr115TD_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr115TD_Sheet1.Columns.Get(0).Locked = True
        Me.spr115TD_Sheet1.Columns.Get(0).Width = 651.0!
        NumberCellType31.DecimalPlaces = 0
        NumberCellType31.MaximumValue = 99999999999999.0R
        NumberCellType31.MinimumValue = -99999999999999.0R
        Me.spr115TD_Sheet1.Columns.Get(1).CellType = NumberCellType31
        Me.spr115TD_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr115TD_Sheet1.Columns.Get(1).Width = 151.0!
        Me.spr115TD_Sheet1.RowHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.spr115TD_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr115TD_Sheet1.RowHeader.Visible = False
        Me.spr115TD_Sheet1.Rows.Get(2).Locked = True
        Me.spr115TD_Sheet1.Rows.Get(7).Locked = False
        Me.spr115TD_Sheet1.Rows.Get(8).Locked = True
        Me.spr115TD_Sheet1.Rows.Get(14).Locked = True
        Me.spr115TD_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'spr115TDDetails
        '
        Me.spr115TDDetails.About = "3.0.2004.2005"
        Me.spr115TDDetails.AccessibleDescription = "spr115TDDetails, Sheet1, Row 0, Column 0, "
        Me.spr115TDDetails.BackColor = System.Drawing.Color.Transparent
        Me.spr115TDDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr115TDDetails.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.spr115TDDetails.ContextMenuStrip = Me.ContextMenuStrip1
        Me.spr115TDDetails.EditModeReplace = True
        Me.spr115TDDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spr115TDDetails.Location = New System.Drawing.Point(44, 442)
        Me.spr115TDDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.spr115TDDetails.Name = "spr115TDDetails"
        Me.spr115TDDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr115TDDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr115TDDetails_Sheet1})
        Me.spr115TDDetails.Size = New System.Drawing.Size(1121, 129)
        Me.spr115TDDetails.TabIndex = 32
        TextTipAppearance30.BackColor = System.Drawing.SystemColors.Info
        TextTipAppearance30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextTipAppearance30.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr115TDDetails.TextTipAppearance = TextTipAppearance30
        Me.spr115TDDetails.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spr115TDDetails.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'spr115TDDetails_Sheet1
        '
        Me.spr115TDDetails_Sheet1.Reset()
        Me.spr115TDDetails_Sheet1.SheetName = "Sheet1"
        Me.spr115TDDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr115TDDetails_Sheet1.ColumnCount = 5
        Me.spr115TDDetails_Sheet1.RowCount = 2
        Me.spr115TDDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of Bank and Branch"
        Me.spr115TDDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "BSR Code"
        Me.spr115TDDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Challan"
        Me.spr115TDDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Date"
        Me.spr115TDDetails_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Amount Deposited"
        Me.spr115TDDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 39.0!
        Me.spr115TDDetails_Sheet1.Columns.Get(0).CellType = TextCellType30
        Me.spr115TDDetails_Sheet1.Columns.Get(0).Label = "Name of Bank and Branch"
        Me.spr115TDDetails_Sheet1.Columns.Get(0).Width = 194.0!
        TextCellType31.MaxLength = 7
        Me.spr115TDDetails_Sheet1.Columns.Get(1).CellType = TextCellType31
        Me.spr115TDDetails_Sheet1.Columns.Get(1).Label = "BSR Code"
        Me.spr115TDDetails_Sheet1.Columns.Get(1).Width = 112.0!
        TextCellType32.MaxLength = 7
        Me.spr115TDDetails_Sheet1.Columns.Get(2).CellType = TextCellType32
        Me.spr115TDDetails_Sheet1.Columns.Get(2).Label = "Challan"
        Me.spr115TDDetails_Sheet1.Columns.Get(2).Width = 73.0!
        MaskCellType30.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType30.Mask = "##/##/####"
        Me.spr115TDDetails_Sheet1.Columns.Get(3).CellType = MaskCellType30
        Me.spr115TDDetails_Sheet1.Columns.Get(3).Label = "Date"
        Me.spr115TDDetails_Sheet1.Columns.Get(3).Width = 103.0!
        NumberCellType32.DecimalPlaces = 0
        NumberCellType32.MaximumValue = 9999999999999.0R
        NumberCellType32.MinimumValue = -9999999999999.0R
        Me.spr115TDDetails_Sheet1.Columns.Get(4).CellType = NumberCellType32
        Me.spr115TDDetails_Sheet1.Columns.Get(4).Label = "Amount Deposited"
        Me.spr115TDDetails_Sheet1.Columns.Get(4).Width = 195.0!
        Me.spr115TDDetails_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr115TDDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'cboIsRecordExcessYes
        '
        Me.cboIsRecordExcessYes.FormattingEnabled = True
        Me.cboIsRecordExcessYes.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboIsRecordExcessYes.Location = New System.Drawing.Point(820, 673)
        Me.cboIsRecordExcessYes.Margin = New System.Windows.Forms.Padding(4)
        Me.cboIsRecordExcessYes.Name = "cboIsRecordExcessYes"
        Me.cboIsRecordExcessYes.Size = New System.Drawing.Size(87, 28)
        Me.cboIsRecordExcessYes.TabIndex = 68
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(38, 597)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(200, 17)
        Me.Label15.TabIndex = 17
        Me.Label15.Text = "In Case of a Political Party"
        '
        'cboIsBooksMaintainedYes
        '
        Me.cboIsBooksMaintainedYes.FormattingEnabled = True
        Me.cboIsBooksMaintainedYes.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboIsBooksMaintainedYes.Location = New System.Drawing.Point(820, 622)
        Me.cboIsBooksMaintainedYes.Margin = New System.Windows.Forms.Padding(4)
        Me.cboIsBooksMaintainedYes.Name = "cboIsBooksMaintainedYes"
        Me.cboIsBooksMaintainedYes.Size = New System.Drawing.Size(87, 28)
        Me.cboIsBooksMaintainedYes.TabIndex = 67
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(51, 720)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(556, 22)
        Me.Label18.TabIndex = 20
        Me.Label18.Text = "3. Wheather the accounts have been audited.if yes date of audit"
        '
        'mskAuditDate
        '
        Me.mskAuditDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskAuditDate.Location = New System.Drawing.Point(689, 720)
        Me.mskAuditDate.Margin = New System.Windows.Forms.Padding(4)
        Me.mskAuditDate.Mask = "00/00/0000"
        Me.mskAuditDate.Name = "mskAuditDate"
        Me.mskAuditDate.Size = New System.Drawing.Size(118, 26)
        Me.mskAuditDate.TabIndex = 26
        Me.mskAuditDate.ValidatingType = GetType(Date)
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(51, 661)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(735, 40)
        Me.Label17.TabIndex = 19
        Me.Label17.Text = "2. Wheather record of each voluntary contribution in excess of twenty thousend ru" &
    "pees (including " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "     name and address of the person who has made such contribution) was mai" &
    "ntained"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(51, 767)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(718, 40)
        Me.Label19.TabIndex = 21
        Me.Label19.Text = "4. Wheather the report under sub-section[3] of section 29C of the Representation " &
    "of the people " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    Act. 1951 for the financial year has been submitted "
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(51, 625)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(358, 20)
        Me.Label16.TabIndex = 18
        Me.Label16.Text = "1. Wheather book of account were maintained?"
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.btn115B1)
        Me.TabPage12.Controls.Add(Me.Label110)
        Me.TabPage12.Controls.Add(Me.spr115BBI)
        Me.TabPage12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabPage12.Location = New System.Drawing.Point(124, 4)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(1693, 1008)
        Me.TabPage12.TabIndex = 11
        Me.TabPage12.Text = "Schedule 115BBI"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'btn115B1
        '
        Me.btn115B1.BackColor = System.Drawing.Color.LightGray
        Me.btn115B1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn115B1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn115B1.ForeColor = System.Drawing.Color.Black
        Me.btn115B1.Location = New System.Drawing.Point(677, 12)
        Me.btn115B1.Margin = New System.Windows.Forms.Padding(4)
        Me.btn115B1.Name = "btn115B1"
        Me.btn115B1.Size = New System.Drawing.Size(127, 31)
        Me.btn115B1.TabIndex = 71
        Me.btn115B1.Text = "&Close"
        Me.btn115B1.UseVisualStyleBackColor = False
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.ForeColor = System.Drawing.Color.Maroon
        Me.Label110.Location = New System.Drawing.Point(15, 19)
        Me.Label110.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(578, 17)
        Me.Label110.TabIndex = 29
        Me.Label110.Text = "Schedule 115BBI-Specified income of certain institutions under section 115BBI"
        '
        'spr115BBI
        '
        Me.spr115BBI.About = "3.0.2004.2005"
        Me.spr115BBI.AccessibleDescription = "spr115BBI, Sheet1, Row 0, Column 0,                                     Particulars"
        Me.spr115BBI.BackColor = System.Drawing.Color.Transparent
        Me.spr115BBI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr115BBI.EditModeReplace = True
        Me.spr115BBI.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spr115BBI.Location = New System.Drawing.Point(18, 49)
        Me.spr115BBI.Margin = New System.Windows.Forms.Padding(4)
        Me.spr115BBI.Name = "spr115BBI"
        Me.spr115BBI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr115BBI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr115BBI_Sheet1})
        Me.spr115BBI.Size = New System.Drawing.Size(1124, 481)
        Me.spr115BBI.TabIndex = 30
        TextTipAppearance31.BackColor = System.Drawing.SystemColors.Info
        TextTipAppearance31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextTipAppearance31.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr115BBI.TextTipAppearance = TextTipAppearance31
        Me.spr115BBI.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'spr115BBI_Sheet1
        '
        Me.spr115BBI_Sheet1.Reset()
        Me.spr115BBI_Sheet1.SheetName = "Sheet1"
        Me.spr115BBI_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr115BBI_Sheet1.ColumnCount = 2
        Me.spr115BBI_Sheet1.RowCount = 8
        Me.spr115BBI_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr115BBI_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr115BBI_Sheet1.Cells.Get(0, 0).Locked = True
        Me.spr115BBI_Sheet1.Cells.Get(0, 0).Value = "                                    Particulars"
        Me.spr115BBI_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr115BBI_Sheet1.Cells.Get(0, 1).BackColor = System.Drawing.Color.Transparent
        Me.spr115BBI_Sheet1.Cells.Get(0, 1).CellType = TextCellType33
        Me.spr115BBI_Sheet1.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr115BBI_Sheet1.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr115BBI_Sheet1.Cells.Get(0, 1).Locked = True
        Me.spr115BBI_Sheet1.Cells.Get(0, 1).Value = "Amount"
        TextCellType34.WordWrap = True
        Me.spr115BBI_Sheet1.Cells.Get(1, 0).CellType = TextCellType34
        Me.spr115BBI_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr115BBI_Sheet1.Cells.Get(1, 0).ForeColor = System.Drawing.Color.Red
        Me.spr115BBI_Sheet1.Cells.Get(1, 0).Locked = True
        Me.spr115BBI_Sheet1.Cells.Get(1, 0).Value = "1. Deemed income referred in Explanation 4 to the third proviso to section 10(23C)" &
    " or section 11(3)<Total of Col 15 of Schedule I>"
        Me.spr115BBI_Sheet1.Cells.Get(1, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType33.DecimalPlaces = 0
        NumberCellType33.FixedPoint = False
        NumberCellType33.MaximumValue = 99999999999999.0R
        NumberCellType33.MinimumValue = -99999999999999.0R
        Me.spr115BBI_Sheet1.Cells.Get(1, 1).CellType = NumberCellType33
        Me.spr115BBI_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
