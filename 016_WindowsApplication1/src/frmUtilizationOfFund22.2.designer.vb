Partial Class frmUtilizationOfFund22
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUtilizationOfFund22))
        Dim NamedStyle8 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyle9 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle10 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle11 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance14 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType20 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType21 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType22 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType3 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType23 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType4 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType24 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType25 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType26 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance15 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType5 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance16 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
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
        Dim NumberCellType28 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType29 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType30 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType31 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType32 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType33 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyle12 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyle13 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle14 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle15 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType34 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(14, 619)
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
        Me.sprSchLA.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSchLA.Location = New System.Drawing.Point(15, 645)
        Me.sprSchLA.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchLA.Name = "sprSchLA"
        NamedStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle8.Parent = "DataAreaDefault"
        NamedStyle9.BackColor = System.Drawing.Color.White
        TextCellType2.MaxLength = 60
        NamedStyle9.CellType = TextCellType2
        NamedStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle9.Parent = "DataAreaDefault"
        TextCellType3.MaxLength = 60
        NamedStyle10.CellType = TextCellType3
        NamedStyle10.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle10.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NumberCellType11.DecimalPlaces = 0
        NumberCellType11.DecimalSeparator = "."
        NumberCellType11.MaximumValue = 999999999999.0R
        NumberCellType11.MinimumValue = 0R
        NumberCellType11.Separator = ","
        NamedStyle11.CellType = NumberCellType11
        NamedStyle11.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle11.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSchLA.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle8, NamedStyle9, NamedStyle10, NamedStyle11})
        Me.sprSchLA.RetainSelectionBlock = False
        Me.sprSchLA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchLA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchLA_Sheet1})
        Me.sprSchLA.Size = New System.Drawing.Size(1306, 969)
        Me.sprSchLA.TabIndex = 66
        Me.sprSchLA.TabStripRatio = 0.6R
        TipAppearance14.BackColor = System.Drawing.SystemColors.Info
        TipAppearance14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance14.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchLA.TextTipAppearance = TipAppearance14
        Me.sprSchLA.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSchLA.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprSchLA_Sheet1
        '
        sprSchLA_Sheet1.Reset()
        sprSchLA_Sheet1.SheetName = "Sheet1"
        sprSchLA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        sprSchLA_Sheet1.ColumnCount = 3
        sprSchLA_Sheet1.RowCount = 25
        sprSchLA_Sheet1.RowHeader.ColumnCount = 0
        sprSchLA_Sheet1.Cells.Get(0, 0).Value = "1"
        sprSchLA_Sheet1.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        sprSchLA_Sheet1.Cells.Get(0, 1).Locked = False
        sprSchLA_Sheet1.Cells.Get(0, 1).Tag = "Act1951"
        sprSchLA_Sheet1.Cells.Get(0, 1).Value = "Whether the report under sub-section (3) of section 29C of the Representation of the" &
    " People Act, 1951 for the financial year has been submitted?"
        ComboBoxCellType20.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType20.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType20.ItemData = New String() {"Y", "N"}
        ComboBoxCellType20.Items = New String() {"Yes", "No"}
        sprSchLA_Sheet1.Cells.Get(0, 2).CellType = ComboBoxCellType20
        sprSchLA_Sheet1.Cells.Get(1, 1).Tag = "Act1951Yes"
        sprSchLA_Sheet1.Cells.Get(1, 1).Value = "a. If yes, please enter registration number"
        sprSchLA_Sheet1.Cells.Get(2, 1).Tag = "Act1951Date"
        sprSchLA_Sheet1.Cells.Get(2, 1).Value = "b. Date of Registration"
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "##/##/####"
        sprSchLA_Sheet1.Cells.Get(2, 2).CellType = MaskCellType1
        sprSchLA_Sheet1.Cells.Get(3, 0).Value = "2"
        sprSchLA_Sheet1.Cells.Get(3, 1).Locked = True
        sprSchLA_Sheet1.Cells.Get(3, 1).Tag = "BookMaintained"
        sprSchLA_Sheet1.Cells.Get(3, 1).Value = "Whether books of account were maintained ?"
        ComboBoxCellType21.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType21.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType21.ItemData = New String() {"Y", "N"}
        ComboBoxCellType21.Items = New String() {"Yes", "No"}
        sprSchLA_Sheet1.Cells.Get(3, 2).CellType = ComboBoxCellType21
        sprSchLA_Sheet1.Cells.Get(4, 0).Value = "3"
        sprSchLA_Sheet1.Cells.Get(4, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        sprSchLA_Sheet1.Cells.Get(4, 1).Locked = True
        sprSchLA_Sheet1.Cells.Get(4, 1).Tag = "BookAudited"
        sprSchLA_Sheet1.Cells.Get(4, 1).Value = "Whether the accounts have been audited?"
        ComboBoxCellType22.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType22.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType22.ItemData = New String() {"Y", "N"}
        ComboBoxCellType22.Items = New String() {"Yes", "No"}
        sprSchLA_Sheet1.Cells.Get(4, 2).CellType = ComboBoxCellType22
        sprSchLA_Sheet1.Cells.Get(5, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        sprSchLA_Sheet1.Cells.Get(5, 1).Value = "if yes furnish the following information:-"
        sprSchLA_Sheet1.Cells.Get(5, 2).BackColor = System.Drawing.Color.Transparent
        sprSchLA_Sheet1.Cells.Get(6, 1).Locked = True
        sprSchLA_Sheet1.Cells.Get(6, 1).Tag = "AuditedDate"
        sprSchLA_Sheet1.Cells.Get(6, 1).Value = "a. Date of audit (DD/MM/YYYY)"
        MaskCellType2.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType2.Mask = "##/##/####"
        sprSchLA_Sheet1.Cells.Get(6, 2).CellType = MaskCellType2
        sprSchLA_Sheet1.Cells.Get(6, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        sprSchLA_Sheet1.Cells.Get(7, 1).Tag = "AuditedName"
        sprSchLA_Sheet1.Cells.Get(7, 1).Value = "b. Name of the auditor signing the audit report"
        TextCellType4.MaxLength = 1000
        TextCellType4.Multiline = True
        TextCellType4.WordWrap = True
        sprSchLA_Sheet1.Cells.Get(7, 2).CellType = TextCellType4
        sprSchLA_Sheet1.Cells.Get(7, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        sprSchLA_Sheet1.Cells.Get(7, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        sprSchLA_Sheet1.Cells.Get(8, 1).Tag = "AuditedMemberShip"
        sprSchLA_Sheet1.Cells.Get(8, 1).Value = "c. Membership No. of the auditor"
        TextCellType5.MaxLength = 6
        TextCellType5.Multiline = True
        TextCellType5.WordWrap = True
        sprSchLA_Sheet1.Cells.Get(8, 2).CellType = TextCellType5
        sprSchLA_Sheet1.Cells.Get(8, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        sprSchLA_Sheet1.Cells.Get(9, 1).Tag = "AuditorName"
        sprSchLA_Sheet1.Cells.Get(9, 1).Value = "d. Name of the auditor (proprietorship/ firm)"
        TextCellType6.MaxLength = 1000
        TextCellType6.Multiline = True
        TextCellType6.WordWrap = True
        sprSchLA_Sheet1.Cells.Get(9, 2).CellType = TextCellType6
        sprSchLA_Sheet1.Cells.Get(9, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        sprSchLA_Sheet1.Cells.Get(10, 1).Tag = "AuditorReg"
        sprSchLA_Sheet1.Cells.Get(10, 1).Value = "e. Proprietorship/firm registration No."
        TextCellType7.MaxLength = 8
        TextCellType7.Multiline = True
        TextCellType7.WordWrap = True
        sprSchLA_Sheet1.Cells.Get(10, 2).CellType = TextCellType7
        sprSchLA_Sheet1.Cells.Get(10, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        sprSchLA_Sheet1.Cells.Get(11, 1).Tag = "AuditorPAN"
        sprSchLA_Sheet1.Cells.Get(11, 1).Value = "f. Permanent Account Number (PAN) of the auditor (proprietorship/ firm)"
        TextCellType8.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        TextCellType8.MaxLength = 10
        TextCellType8.Multiline = True
        TextCellType8.WordWrap = True
        sprSchLA_Sheet1.Cells.Get(11, 2).CellType = TextCellType8
        sprSchLA_Sheet1.Cells.Get(11, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        sprSchLA_Sheet1.Cells.Get(12, 1).Tag = "AuditorAadhar"
        sprSchLA_Sheet1.Cells.Get(12, 1).Value = "g. Aadhar No"
        sprSchLA_Sheet1.Cells.Get(13, 1).Tag = "AuditorDate"
        sprSchLA_Sheet1.Cells.Get(13, 1).Value = "h. Date of audit report"
        MaskCellType3.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType3.Mask = "##/##/####"
        sprSchLA_Sheet1.Cells.Get(13, 2).CellType = MaskCellType3
        sprSchLA_Sheet1.Cells.Get(13, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        sprSchLA_Sheet1.Cells.Get(14, 0).Value = "4"
        sprSchLA_Sheet1.Cells.Get(14, 1).Locked = False
        sprSchLA_Sheet1.Cells.Get(14, 1).Tag = "Report29C"
        sprSchLA_Sheet1.Cells.Get(14, 1).Value = "Whether the report under sub-section (3) of section 29C of the Representation of the" &
    " People Act, 1951 for the financial year has been submitted?"
        ComboBoxCellType23.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType23.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType23.ItemData = New String() {"Y", "N"}
        ComboBoxCellType23.Items = New String() {"Yes", "No"}
        sprSchLA_Sheet1.Cells.Get(14, 2).CellType = ComboBoxCellType23
        sprSchLA_Sheet1.Cells.Get(15, 1).Locked = False
        sprSchLA_Sheet1.Cells.Get(15, 1).Tag = "Report29CDate"
        sprSchLA_Sheet1.Cells.Get(15, 1).Value = "If yes, then date of submission of the report (DD/MM/YYYY)"
        MaskCellType4.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType4.Mask = "##/##/####"
        sprSchLA_Sheet1.Cells.Get(15, 2).CellType = MaskCellType4
        sprSchLA_Sheet1.Cells.Get(15, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        sprSchLA_Sheet1.Cells.Get(16, 0).Value = "5"
        sprSchLA_Sheet1.Cells.Get(16, 1).Locked = False
        sprSchLA_Sheet1.Cells.Get(16, 1).Tag = "VCReceived"
        sprSchLA_Sheet1.Cells.Get(16, 1).Value = "a. Whether any voluntary contribution from any person in excess of twenty thousand ru" &
    "pees was received during the year ?"
        ComboBoxCellType24.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType24.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType24.ItemData = New String() {"Y", "N"}
        ComboBoxCellType24.Items = New String() {"Yes", "No"}
        sprSchLA_Sheet1.Cells.Get(16, 2).CellType = ComboBoxCellType24
        sprSchLA_Sheet1.Cells.Get(17, 1).Locked = False
        sprSchLA_Sheet1.Cells.Get(17, 1).Tag = "VCReceivedYes"
        sprSchLA_Sheet1.Cells.Get(17, 1).Value = resources.GetString("resource.Value")
        ComboBoxCellType25.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType25.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType25.ItemData = New String() {"Y", "N"}
        ComboBoxCellType25.Items = New String() {"Yes", "No"}
        sprSchLA_Sheet1.Cells.Get(17, 2).CellType = ComboBoxCellType25
        sprSchLA_Sheet1.Cells.Get(18, 0).Value = "6"
        sprSchLA_Sheet1.Cells.Get(18, 1).Tag = "Donation"
        sprSchLA_Sheet1.Cells.Get(18, 1).Value = resources.GetString("resource.Value1")
        ComboBoxCellType26.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType26.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType26.ItemData = New String() {"Y", "N"}
        ComboBoxCellType26.Items = New String() {"Yes", "No"}
        sprSchLA_Sheet1.Cells.Get(18, 2).CellType = ComboBoxCellType26
        sprSchLA_Sheet1.Cells.Get(19, 0).Value = "7"
        sprSchLA_Sheet1.Cells.Get(19, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        sprSchLA_Sheet1.Cells.Get(19, 1).Value = "Please furnish the following information:-"
        sprSchLA_Sheet1.Cells.Get(19, 2).BackColor = System.Drawing.Color.Transparent
        sprSchLA_Sheet1.Cells.Get(20, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        sprSchLA_Sheet1.Cells.Get(20, 1).Tag = "TotVCReceive"
        sprSchLA_Sheet1.Cells.Get(20, 1).Value = "a. Total voluntary contributions received by the party during the F.Y. (b+d)"
        NumberCellType12.DecimalPlaces = 0
        NumberCellType12.MaximumValue = 99999999999999.0R
        NumberCellType12.MinimumValue = 0R
        sprSchLA_Sheet1.Cells.Get(20, 2).CellType = NumberCellType12
        sprSchLA_Sheet1.Cells.Get(21, 1).Tag = "AggVCb"
        sprSchLA_Sheet1.Cells.Get(21, 1).Value = "b. Aggregate value of all the voluntary contributions received upto Rs. 20,000 during" &
    " the F.Y."
        NumberCellType13.DecimalPlaces = 0
        NumberCellType13.MaximumValue = 99999999999999.0R
        NumberCellType13.MinimumValue = 0R
        sprSchLA_Sheet1.Cells.Get(21, 2).CellType = NumberCellType13
        sprSchLA_Sheet1.Cells.Get(22, 1).Tag = "AggVCc"
        sprSchLA_Sheet1.Cells.Get(22, 1).Value = "c. Aggregate value of all the voluntary contributions received upto Rs. 2,000 in cash " &
    "during the F.Y."
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.MaximumValue = 99999999999999.0R
        NumberCellType14.MinimumValue = 0R
        sprSchLA_Sheet1.Cells.Get(22, 2).CellType = NumberCellType14
        sprSchLA_Sheet1.Cells.Get(23, 1).Tag = "AggVCd"
        sprSchLA_Sheet1.Cells.Get(23, 1).Value = "d. Aggregate value of all the voluntary contributions received upto Rs. 2,000 other t" &
    "han in cash during the F.Y."
        NumberCellType15.DecimalPlaces = 0
        NumberCellType15.MaximumValue = 99999999999999.0R
        NumberCellType15.MinimumValue = 0R
        sprSchLA_Sheet1.Cells.Get(23, 2).CellType = NumberCellType15
        sprSchLA_Sheet1.Cells.Get(24, 1).Tag = "AggVCbe"
        sprSchLA_Sheet1.Cells.Get(24, 1).Value = "e. Aggregate value of all the voluntary contributions received more than Rs. 20,000/-" &
    " during the F.Y."
        NumberCellType16.DecimalPlaces = 0
        NumberCellType16.MaximumValue = 99999999999999.0R
        NumberCellType16.MinimumValue = 0R
        sprSchLA_Sheet1.Cells.Get(24, 2).CellType = NumberCellType16
        sprSchLA_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        sprSchLA_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        sprSchLA_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        sprSchLA_Sheet1.ColumnHeader.Rows.Get(0).Height = 34.0!
        sprSchLA_Sheet1.ColumnHeader.Visible = False
        sprSchLA_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        sprSchLA_Sheet1.Columns.Get(0).BackColor = System.Drawing.SystemColors.Control
        sprSchLA_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        sprSchLA_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        sprSchLA_Sheet1.Columns.Get(0).Locked = True
        sprSchLA_Sheet1.Columns.Get(0).Width = 37.0!
        sprSchLA_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.Transparent
        TextCellType9.Multiline = True
        TextCellType9.WordWrap = True
        sprSchLA_Sheet1.Columns.Get(1).CellType = TextCellType9
        sprSchLA_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sprSchLA_Sheet1.Columns.Get(1).Locked = True
        sprSchLA_Sheet1.Columns.Get(1).Width = 726.0!
        sprSchLA_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sprSchLA_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        sprSchLA_Sheet1.Columns.Get(2).Width = 181.0!
        sprSchLA_Sheet1.DefaultStyleName = "Text407"
        sprSchLA_Sheet1.Protect = False
        sprSchLA_Sheet1.RowHeader.Columns.Default.Resizable = True
        sprSchLA_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        sprSchLA_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        sprSchLA_Sheet1.RowHeader.Visible = False
        sprSchLA_Sheet1.Rows.Get(0).Height = 45.0!
        sprSchLA_Sheet1.Rows.Get(1).Height = 27.0!
        sprSchLA_Sheet1.Rows.Get(2).Height = 27.0!
        sprSchLA_Sheet1.Rows.Get(3).Height = 27.0!
        sprSchLA_Sheet1.Rows.Get(4).Height = 27.0!
        sprSchLA_Sheet1.Rows.Get(5).Height = 27.0!
        sprSchLA_Sheet1.Rows.Get(6).Height = 27.0!
        sprSchLA_Sheet1.Rows.Get(7).Height = 27.0!
        sprSchLA_Sheet1.Rows.Get(8).Height = 27.0!
        sprSchLA_Sheet1.Rows.Get(9).Height = 27.0!
        sprSchLA_Sheet1.Rows.Get(10).Height = 27.0!
        sprSchLA_Sheet1.Rows.Get(11).Height = 27.0!
        sprSchLA_Sheet1.Rows.Get(13).Height = 27.0!
        sprSchLA_Sheet1.Rows.Get(14).Height = 43.0!
        sprSchLA_Sheet1.Rows.Get(15).Height = 27.0!
        sprSchLA_Sheet1.Rows.Get(16).Height = 46.0!
        sprSchLA_Sheet1.Rows.Get(17).Height = 64.0!
        sprSchLA_Sheet1.Rows.Get(18).Height = 62.0!
        sprSchLA_Sheet1.Rows.Get(19).Height = 27.0!
        sprSchLA_Sheet1.Rows.Get(19).Locked = True
        sprSchLA_Sheet1.Rows.Get(20).Height = 27.0!
        sprSchLA_Sheet1.Rows.Get(21).Height = 27.0!
        sprSchLA_Sheet1.Rows.Get(22).Height = 27.0!
        sprSchLA_Sheet1.Rows.Get(23).Height = 40.0!
        sprSchLA_Sheet1.Rows.Get(24).Height = 27.0!
        sprSchLA_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        sprSchLA_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        sprSchLA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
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
        'spr115TDDetails
        '
        Me.spr115TDDetails.About = "3.0.2004.2005"
        Me.spr115TDDetails.AccessibleDescription = "spr115TDDetails, Sheet1, Row 0, Column 0, "
        Me.spr115TDDetails.BackColor = System.Drawing.Color.Transparent
        Me.spr115TDDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr115TDDetails.ContextMenuStrip = Me.ContextMenuStrip1
        Me.spr115TDDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr115TDDetails.Location = New System.Drawing.Point(44, 442)
        Me.spr115TDDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.spr115TDDetails.Name = "spr115TDDetails"
        Me.spr115TDDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr115TDDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr115TDDetails_Sheet1})
        Me.spr115TDDetails.Size = New System.Drawing.Size(1121, 129)
        Me.spr115TDDetails.TabIndex = 32
        TipAppearance15.BackColor = System.Drawing.SystemColors.Info
        TipAppearance15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance15.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr115TDDetails.TextTipAppearance = TipAppearance15
        Me.spr115TDDetails.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr115TDDetails.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'spr115TDDetails_Sheet1
        '
        spr115TDDetails_Sheet1.Reset()
        spr115TDDetails_Sheet1.SheetName = "Sheet1"
        spr115TDDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        spr115TDDetails_Sheet1.ColumnCount = 5
        spr115TDDetails_Sheet1.RowCount = 2
        spr115TDDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of Bank and Branch"
        spr115TDDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "BSR Code"
        spr115TDDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Challan"
        spr115TDDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Date"
        spr115TDDetails_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Amount Deposited"
        spr115TDDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 39.0!
        spr115TDDetails_Sheet1.Columns.Get(0).CellType = TextCellType10
        spr115TDDetails_Sheet1.Columns.Get(0).Label = "Name of Bank and Branch"
        spr115TDDetails_Sheet1.Columns.Get(0).Width = 194.0!
        TextCellType11.MaxLength = 7
        spr115TDDetails_Sheet1.Columns.Get(1).CellType = TextCellType11
        spr115TDDetails_Sheet1.Columns.Get(1).Label = "BSR Code"
        spr115TDDetails_Sheet1.Columns.Get(1).Width = 112.0!
        TextCellType12.MaxLength = 7
        spr115TDDetails_Sheet1.Columns.Get(2).CellType = TextCellType12
        spr115TDDetails_Sheet1.Columns.Get(2).Label = "Challan"
        spr115TDDetails_Sheet1.Columns.Get(2).Width = 73.0!
        MaskCellType5.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType5.Mask = "##/##/####"
        spr115TDDetails_Sheet1.Columns.Get(3).CellType = MaskCellType5
        spr115TDDetails_Sheet1.Columns.Get(3).Label = "Date"
        spr115TDDetails_Sheet1.Columns.Get(3).Width = 103.0!
        NumberCellType17.DecimalPlaces = 0
        NumberCellType17.MaximumValue = 9999999999999.0R
        NumberCellType17.MinimumValue = -9999999999999.0R
        spr115TDDetails_Sheet1.Columns.Get(4).CellType = NumberCellType17
        spr115TDDetails_Sheet1.Columns.Get(4).Label = "Amount Deposited"
        spr115TDDetails_Sheet1.Columns.Get(4).Width = 195.0!
        spr115TDDetails_Sheet1.RowHeader.Columns.Default.Resizable = False
        spr115TDDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'spr115TD
        '
        Me.spr115TD.About = "3.0.2004.2005"
        Me.spr115TD.AccessibleDescription = "spr115TD, Sheet1, Row 0, Column 0, 1. Aggregate Fair Market Value (FMV) of total " &
    "assets of trust/institution"
        Me.spr115TD.BackColor = System.Drawing.Color.Transparent
        Me.spr115TD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr115TD.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr115TD.Location = New System.Drawing.Point(41, 47)
        Me.spr115TD.Margin = New System.Windows.Forms.Padding(4)
        Me.spr115TD.Name = "spr115TD"
        Me.spr115TD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr115TD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr115TD_Sheet1})
        Me.spr115TD.Size = New System.Drawing.Size(1124, 387)
        Me.spr115TD.TabIndex = 28
        TipAppearance16.BackColor = System.Drawing.SystemColors.Info
        TipAppearance16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance16.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr115TD.TextTipAppearance = TipAppearance16
        Me.spr115TD.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'spr115TD_Sheet1
        '
        spr115TD_Sheet1.Reset()
        spr115TD_Sheet1.SheetName = "Sheet1"
        spr115TD_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        spr115TD_Sheet1.ColumnCount = 2
        spr115TD_Sheet1.RowCount = 14
        spr115TD_Sheet1.Cells.Get(0, 0).Locked = True
        spr115TD_Sheet1.Cells.Get(0, 0).Value = "1. Aggregate Fair Market Value (FMV) of total assets of trust/institution"
        NumberCellType18.DecimalPlaces = 0
        NumberCellType18.MaximumValue = 10000000000000.0R
        NumberCellType18.MinimumValue = -10000000000000.0R
        spr115TD_Sheet1.Cells.Get(0, 1).CellType = NumberCellType18
        spr115TD_Sheet1.Cells.Get(1, 0).Locked = True
        spr115TD_Sheet1.Cells.Get(1, 0).Value = "2. Less: Total liability of trust/institution"
        NumberCellType19.DecimalPlaces = 0
        NumberCellType19.MaximumValue = 10000000000000.0R
        NumberCellType19.MinimumValue = -10000000000000.0R
        spr115TD_Sheet1.Cells.Get(1, 1).CellType = NumberCellType19
        spr115TD_Sheet1.Cells.Get(2, 0).Locked = True
        spr115TD_Sheet1.Cells.Get(2, 0).Value = "3. Net value of assets (1 – 2)"
        NumberCellType20.DecimalPlaces = 0
        NumberCellType20.MaximumValue = 10000000000000.0R
        NumberCellType20.MinimumValue = -10000000000000.0R
        spr115TD_Sheet1.Cells.Get(2, 1).CellType = NumberCellType20
        spr115TD_Sheet1.Cells.Get(2, 1).Formula = "R[-2]C-R[-1]C"
        spr115TD_Sheet1.Cells.Get(2, 1).Locked = True
        spr115TD_Sheet1.Cells.Get(2, 1).Value = 0.0R
        spr115TD_Sheet1.Cells.Get(3, 0).Locked = True
        spr115TD_Sheet1.Cells.Get(3, 0).Value = " 4 (i)  FMV of assets directly acquired out of income referred to in section 10(1)"
        NumberCellType21.DecimalPlaces = 0
        NumberCellType21.MaximumValue = 10000000000000.0R
        NumberCellType21.MinimumValue = -10000000000000.0R
        spr115TD_Sheet1.Cells.Get(3, 1).CellType = NumberCellType21
        spr115TD_Sheet1.Cells.Get(4, 0).Locked = True
        spr115TD_Sheet1.Cells.Get(4, 0).Value = "  (ii)   FMV of assets acquired during the period from the date of creation or esta" &
    "blishment to the effective date of registration u/s 12AA, if benefit u/s 11 and " &
    "12 not claimed during the said period"
        NumberCellType22.DecimalPlaces = 0
        NumberCellType22.MaximumValue = 10000000000000.0R
        NumberCellType22.MinimumValue = -10000000000000.0R
        spr115TD_Sheet1.Cells.Get(4, 1).CellType = NumberCellType22
        spr115TD_Sheet1.Cells.Get(5, 0).Locked = True
        spr115TD_Sheet1.Cells.Get(5, 0).Value = "  (iii)  FMV of assets transferred in accordance with third proviso to section 115TD" &
    "(2)"
        NumberCellType23.DecimalPlaces = 0
        NumberCellType23.MaximumValue = 10000000000000.0R
        NumberCellType23.MinimumValue = -10000000000000.0R
        spr115TD_Sheet1.Cells.Get(5, 1).CellType = NumberCellType23
        spr115TD_Sheet1.Cells.Get(6, 0).Locked = True
        spr115TD_Sheet1.Cells.Get(6, 0).Value = "  (iv)  Total (4i + 4ii + 4iii)"
        NumberCellType24.DecimalPlaces = 0
        NumberCellType24.MaximumValue = 10000000000000.0R
        NumberCellType24.MinimumValue = -10000000000000.0R
        spr115TD_Sheet1.Cells.Get(6, 1).CellType = NumberCellType24
        spr115TD_Sheet1.Cells.Get(6, 1).Formula = "SUM(R[-3]C:R[-1]C)"
        spr115TD_Sheet1.Cells.Get(6, 1).Locked = True
        spr115TD_Sheet1.Cells.Get(6, 1).Value = 0.0R
        spr115TD_Sheet1.Cells.Get(7, 0).Locked = True
        spr115TD_Sheet1.Cells.Get(7, 0).Value = "5. Liability in respect of assets at 4 above"
        NumberCellType25.DecimalPlaces = 0
        NumberCellType25.MaximumValue = 10000000000000.0R
        NumberCellType25.MinimumValue = -10000000000000.0R
        spr115TD_Sheet1.Cells.Get(7, 1).CellType = NumberCellType25
        spr115TD_Sheet1.Cells.Get(8, 0).Locked = True
        spr115TD_Sheet1.Cells.Get(8, 0).Value = "6. Accreted income as per section 115TD [3 – (4 – 5)]"
        NumberCellType26.DecimalPlaces = 0
        NumberCellType26.MaximumValue = 10000000000000.0R
        NumberCellType26.MinimumValue = -10000000000000.0R
        spr115TD_Sheet1.Cells.Get(8, 1).CellType = NumberCellType26
        spr115TD_Sheet1.Cells.Get(8, 1).Formula = "R[-6]C-R[-2]C-R[-1]C"
        spr115TD_Sheet1.Cells.Get(8, 1).Locked = True
        spr115TD_Sheet1.Cells.Get(8, 1).Value = 0.0R
        spr115TD_Sheet1.Cells.Get(9, 0).Locked = True
        spr115TD_Sheet1.Cells.Get(9, 0).Value = "7. Additional income-tax payable u/s 115TD at maximum marginal rate"
        NumberCellType27.DecimalPlaces = 0
        NumberCellType27.MaximumValue = 10000000000000.0R
        NumberCellType27.MinimumValue = -10000000000000.0R
        spr115TD_Sheet1.Cells.Get(9, 1).CellType = NumberCellType27
        spr115TD_Sheet1.Cells.Get(10, 0).Locked = True
        spr115TD_Sheet1.Cells.Get(10, 0).Value = "8. Interest payable u/s 115TE"
        NumberCellType28.DecimalPlaces = 0
        NumberCellType28.MaximumValue = 10000000000000.0R
        NumberCellType28.MinimumValue = -10000000000000.0R
        spr115TD_Sheet1.Cells.Get(10, 1).CellType = NumberCellType28
        spr115TD_Sheet1.Cells.Get(11, 0).Locked = True
        spr115TD_Sheet1.Cells.Get(11, 0).Value = "9. Additional income-tax and interest payable"
        NumberCellType29.DecimalPlaces = 0
        NumberCellType29.MaximumValue = 10000000000000.0R
        NumberCellType29.MinimumValue = -10000000000000.0R
        spr115TD_Sheet1.Cells.Get(11, 1).CellType = NumberCellType29
        spr115TD_Sheet1.Cells.Get(11, 1).Formula = "R[-2]C+R[-1]C"
        spr115TD_Sheet1.Cells.Get(11, 1).Locked = True
        spr115TD_Sheet1.Cells.Get(11, 1).Value = 0.0R
        spr115TD_Sheet1.Cells.Get(12, 0).Locked = True
        spr115TD_Sheet1.Cells.Get(12, 0).Value = "10. Tax and interest paid"
        NumberCellType30.DecimalPlaces = 0
        NumberCellType30.MaximumValue = 10000000000000.0R
        NumberCellType30.MinimumValue = -10000000000000.0R
        spr115TD_Sheet1.Cells.Get(12, 1).CellType = NumberCellType30
        spr115TD_Sheet1.Cells.Get(13, 0).Locked = True
        spr115TD_Sheet1.Cells.Get(13, 0).Value = "11. Net payable/refundable (9 – 10)"
        NumberCellType31.DecimalPlaces = 0
        NumberCellType31.MaximumValue = 10000000000000.0R
        NumberCellType31.MinimumValue = -10000000000000.0R
        spr115TD_Sheet1.Cells.Get(13, 1).CellType = NumberCellType31
        spr115TD_Sheet1.Cells.Get(13, 1).Formula = "R[-2]C-R[-1]C"
        spr115TD_Sheet1.Cells.Get(13, 1).Locked = True
        spr115TD_Sheet1.Cells.Get(13, 1).Value = 0.0R
        spr115TD_Sheet1.ColumnHeader.Visible = False
        spr115TD_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        spr115TD_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        spr115TD_Sheet1.Columns.Get(0).Locked = True
        spr115TD_Sheet1.Columns.Get(0).Width = 651.0!
        spr115TD_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        spr115TD_Sheet1.Columns.Get(1).Width = 151.0!
        spr115TD_Sheet1.RowHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        spr115TD_Sheet1.RowHeader.Columns.Default.Resizable = False
        spr115TD_Sheet1.RowHeader.Visible = False
        spr115TD_Sheet1.Rows.Get(2).Locked = True
        spr115TD_Sheet1.Rows.Get(7).Locked = False
        spr115TD_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(38, 17)
        Me.Label75.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(416, 17)
        Me.Label75.TabIndex = 27
        Me.Label75.Text = "Schedule 115TD- Accreted income under section 115TD"
        '
        'pnlOtherDetails
        '
        Me.pnlOtherDetails.AutoScroll = True
        Me.pnlOtherDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlOtherDetails.Controls.Add(Me.Label709)
        Me.pnlOtherDetails.Controls.Add(Me.cboFreshRegSec12A)
        Me.pnlOtherDetails.Controls.Add(Me.cboChangeInActivitiesDuringYr)
        Me.pnlOtherDetails.Controls.Add(Me.mskDateOfFreshReg)
        Me.pnlOtherDetails.Controls.Add(Me.mskDateOfChange)
        Me.pnlOtherDetails.Controls.Add(Me.cboMarginalRateUs164)
        Me.pnlOtherDetails.Controls.Add(Me.cboFirstReturnFlag)
        Me.pnlOtherDetails.Controls.Add(Me.cboFreshRegGrantedUs12AA)
        Me.pnlOtherDetails.Controls.Add(Me.Label70)
        Me.pnlOtherDetails.Controls.Add(Me.Label69)
        Me.pnlOtherDetails.Controls.Add(Me.Label68)
        Me.pnlOtherDetails.Controls.Add(Me.Label66)
        Me.pnlOtherDetails.Controls.Add(Me.Label51)
        Me.pnlOtherDetails.Controls.Add(Me.Label50)
        Me.pnlOtherDetails.Controls.Add(Me.Label28)
        Me.pnlOtherDetails.Controls.Add(Me.Label24)
        Me.pnlOtherDetails.Controls.Add(Me.Label67)
        Me.pnlOtherDetails.Controls.Add(Me.sprOtherDetails1)
        Me.pnlOtherDetails.Controls.Add(Me.Label25)
        Me.pnlOtherDetails.Controls.Add(Me.Label26)
        Me.pnlOtherDetails.Controls.Add(Me.Label91)
        Me.pnlOtherDetails.Controls.Add(Me.cboCharitable)
        Me.pnlOtherDetails.Controls.Add(Me.cboSecExemptionClaimed)
        Me.pnlOtherDetails.Controls.Add(Me.cboCommercialUs215)
        Me.pnlOtherDetails.Controls.Add(Me.Label710)
        Me.pnlOtherDetails.Controls.Add(Me.cboAggregate)
        Me.pnlOtherDetails.Controls.Add(Me.txtPercntNatOfTrade)
        Me.pnlOtherDetails.Controls.Add(Me.sprRegApprUnderOthITADtls)
        Me.pnlOtherDetails.Controls.Add(Me.Label216)
        Me.pnlOtherDetails.Controls.Add(Me.txtPercntAnyTrade)
        Me.pnlOtherDetails.Controls.Add(Me.lblRegApprUnderITADtls)
        Me.pnlOtherDetails.Controls.Add(Me.sprRegApprUnderITADtls)
        Me.pnlOtherDetails.Controls.Add(Me.btnImportXML)
        Me.pnlOtherDetails.Controls.Add(Me.Label623)
        Me.pnlOtherDetails.Controls.Add(Me.cboReturnFurnished)
        Me.pnlOtherDetails.Controls.Add(Me.Label42)
        Me.pnlOtherDetails.Controls.Add(Me.sprProjectDetails)
        Me.pnlOtherDetails.Controls.Add(Me.Label61)
        Me.pnlOtherDetails.Controls.Add(Me.Label53)
        Me.pnlOtherDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlOtherDetails.Location = New System.Drawing.Point(0, 0)
        Me.pnlOtherDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlOtherDetails.Name = "pnlOtherDetails"
        Me.pnlOtherDetails.Size = New System.Drawing.Size(1363, 825)
        Me.pnlOtherDetails.TabIndex = 5
        '
        'Label709
        '
        Me.Label709.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label709.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label709.Location = New System.Drawing.Point(27, 456)
        Me.Label709.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label709.Name = "Label709"
        Me.Label709.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label709.Size = New System.Drawing.Size(1227, 49)
        Me.Label709.TabIndex = 427
        Me.Label709.Text = resources.GetString("Label709.Text")
        '
        'cboFreshRegSec12A
        '
        Me.cboFreshRegSec12A.FormattingEnabled = True
        Me.cboFreshRegSec12A.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboFreshRegSec12A.Location = New System.Drawing.Point(895, 1078)
        Me.cboFreshRegSec12A.Margin = New System.Windows.Forms.Padding(4)
        Me.cboFreshRegSec12A.Name = "cboFreshRegSec12A"
        Me.cboFreshRegSec12A.Size = New System.Drawing.Size(77, 28)
        Me.cboFreshRegSec12A.TabIndex = 426
        '
        'cboChangeInActivitiesDuringYr
        '
        Me.cboChangeInActivitiesDuringYr.FormattingEnabled = True
        Me.cboChangeInActivitiesDuringYr.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboChangeInActivitiesDuringYr.Location = New System.Drawing.Point(1007, 1013)
        Me.cboChangeInActivitiesDuringYr.Margin = New System.Windows.Forms.Padding(4)
        Me.cboChangeInActivitiesDuringYr.Name = "cboChangeInActivitiesDuringYr"
        Me.cboChangeInActivitiesDuringYr.Size = New System.Drawing.Size(77, 28)
        Me.cboChangeInActivitiesDuringYr.TabIndex = 425
        '
        'mskDateOfFreshReg
        '
        Me.mskDateOfFreshReg.Location = New System.Drawing.Point(522, 1158)
        Me.mskDateOfFreshReg.Margin = New System.Windows.Forms.Padding(4)
        Me.mskDateOfFreshReg.Mask = "00/00/0000"
        Me.mskDateOfFreshReg.Name = "mskDateOfFreshReg"
        Me.mskDateOfFreshReg.Size = New System.Drawing.Size(132, 26)
        Me.mskDateOfFreshReg.TabIndex = 415
        Me.mskDateOfFreshReg.ValidatingType = GetType(Date)
        '
        'mskDateOfChange
        '
        Me.mskDateOfChange.Location = New System.Drawing.Point(522, 1049)
        Me.mskDateOfChange.Margin = New System.Windows.Forms.Padding(4)
        Me.mskDateOfChange.Mask = "00/00/0000"
        Me.mskDateOfChange.Name = "mskDateOfChange"
        Me.mskDateOfChange.Size = New System.Drawing.Size(132, 26)
        Me.mskDateOfChange.TabIndex = 414
        Me.mskDateOfChange.ValidatingType = GetType(Date)
        '
        'cboMarginalRateUs164
        '
        Me.cboMarginalRateUs164.FormattingEnabled = True
        Me.cboMarginalRateUs164.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboMarginalRateUs164.Location = New System.Drawing.Point(732, 1197)
        Me.cboMarginalRateUs164.Margin = New System.Windows.Forms.Padding(4)
        Me.cboMarginalRateUs164.Name = "cboMarginalRateUs164"
        Me.cboMarginalRateUs164.Size = New System.Drawing.Size(77, 28)
        Me.cboMarginalRateUs164.TabIndex = 412
        '
        'cboFirstReturnFlag
        '
        Me.cboFirstReturnFlag.FormattingEnabled = True
        Me.cboFirstReturnFlag.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboFirstReturnFlag.Location = New System.Drawing.Point(732, 1233)
        Me.cboFirstReturnFlag.Margin = New System.Windows.Forms.Padding(4)
        Me.cboFirstReturnFlag.Name = "cboFirstReturnFlag"
        Me.cboFirstReturnFlag.Size = New System.Drawing.Size(77, 28)
        Me.cboFirstReturnFlag.TabIndex = 411
        '
        'cboFreshRegGrantedUs12AA
        '
        Me.cboFreshRegGrantedUs12AA.FormattingEnabled = True
        Me.cboFreshRegGrantedUs12AA.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboFreshRegGrantedUs12AA.Location = New System.Drawing.Point(720, 1130)
        Me.cboFreshRegGrantedUs12AA.Margin = New System.Windows.Forms.Padding(4)
        Me.cboFreshRegGrantedUs12AA.Name = "cboFreshRegGrantedUs12AA"
        Me.cboFreshRegGrantedUs12AA.Size = New System.Drawing.Size(103, 28)
        Me.cboFreshRegGrantedUs12AA.TabIndex = 410
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(95, 1130)
        Me.Label70.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(523, 20)
        Me.Label70.TabIndex = 405
        Me.Label70.Text = "ii(c). whether fresh registration has been granted under section 12AA"
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(95, 1078)
        Me.Label69.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(815, 48)
        Me.Label69.TabIndex = 404
        Me.Label69.Text = "ii (b). whether an application for fresh registration has been made in the prescribed form and manner within the stipulated period of thirty days as p" &
    "er Clause (ab) of sub-section (1) of section 12A"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(95, 1049)
        Me.Label68.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(373, 20)
        Me.Label68.TabIndex = 403
        Me.Label68.Text = "ii (a). If yes, date of such change (DD/MM/YYYY)"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(26, 1016)
        Me.Label66.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(900, 20)
        Me.Label66.TabIndex = 402
        Me.Label66.Text = "B.  Is there any change in the objects/activities during the Year on the basis of" &
    " which approval/registration was granted?"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(36, 1242)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(216, 20)
        Me.Label51.TabIndex = 398
        Me.Label51.Text = "D. Is this your First Return?"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(36, 1204)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(529, 20)
        Me.Label50.TabIndex = 397
        Me.Label50.Text = "C. Whether liable to tax at maximum marginal rate under section 164?"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(95, 1161)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(396, 20)
        Me.Label28.TabIndex = 391
        Me.Label28.Text = "ii(d). Date of such fresh registration (DD/MM/YYYY)"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(26, 652)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(787, 20)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "A.  i. Whether one of the charitable purposes is advancement of any other object " &
    "of general public utility?"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(56, 794)
        Me.Label67.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(767, 20)
        Me.Label67.TabIndex = 249
        Me.Label67.Text = "iii.    If ‘a’ or ‘b’ is YES, the aggregate annual receipts from such activitie" &
    "s in respect of that institution "
        '
        'sprOtherDetails1
        '
        Me.sprOtherDetails1.About = "3.0.2004.2005"
        Me.sprOtherDetails1.AccessibleDescription = "sprOtherDetails1, Sheet1, Row 0, Column 0, "
        Me.sprOtherDetails1.BackColor = System.Drawing.Color.Transparent
        Me.sprOtherDetails1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprOtherDetails1.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprOtherDetails1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprOtherDetails1.EditModeReplace = True
        Me.sprOtherDetails1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprOtherDetails1.Location = New System.Drawing.Point(60, 823)
        Me.sprOtherDetails1.Margin = New System.Windows.Forms.Padding(4)
        Me.sprOtherDetails1.Name = "sprOtherDetails1"
        NamedStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle12.Parent = "DataAreaDefault"
        TextCellType13.MaxLength = 60
        NamedStyle13.CellType = TextCellType13
        NamedStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle13.Parent = "DataAreaDefault"
        TextCellType14.MaxLength = 60
        NamedStyle14.CellType = TextCellType14
        NamedStyle14.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle14.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NumberCellType34.DecimalPlaces = 0
        NumberCellType34.DecimalSeparator = "."
        NumberCellType34.MaximumValue = 999999999999.0R
        NumberCellType34.MinimumValue = 0R
        NumberCellType34.Separator = ","
        NamedStyle15.CellType = NumberCellType34
        NamedStyle15.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle15.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprOtherDetails1.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle12, NamedStyle13, NamedStyle14, NamedStyle15})
        Me.sprOtherDetails1.RetainSelectionBlock = False
    End Sub

End Class
