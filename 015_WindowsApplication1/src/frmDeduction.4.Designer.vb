Partial Class frmDeduction
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDeduction))
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim CellType18 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim CellType19 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim CellType20 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim CellType21 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim CellType22 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim CellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType24 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim CellType25 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim CellType26 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim CellType27 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType28 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType29 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim CellType30 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim CellType31 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim CellType32 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType33 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim CellType34 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim CellType35 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType36 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim CellType37 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType38 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType39 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TipAppearance6 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim CellType40 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim CellType41 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType42 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType43 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType44 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType45 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType46 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.txtsch80LATotal.ReadOnly = True
        Me.txtsch80LATotal.Size = New System.Drawing.Size(127, 24)
        Me.txtsch80LATotal.TabIndex = 251
        Me.txtsch80LATotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sprsch80LA
        '
        Me.sprsch80LA.About = "3.0.2004.2005"
        Me.sprsch80LA.AccessibleDescription = "sprsch80LA, Sheet1, Row 0, Column 0, "
        Me.sprsch80LA.BackColor = System.Drawing.Color.Transparent
        Me.sprsch80LA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprsch80LA.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprsch80LA.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprsch80LA.EditModeReplace = True
        Me.sprsch80LA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprsch80LA.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprsch80LA.Location = New System.Drawing.Point(23, 50)
        Me.sprsch80LA.Margin = New System.Windows.Forms.Padding(4)
        Me.sprsch80LA.Name = "sprsch80LA"
        Me.sprsch80LA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprsch80LA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprsch80LA_Sheet1})
        Me.sprsch80LA.Size = New System.Drawing.Size(1299, 181)
        Me.sprsch80LA.TabIndex = 248
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprsch80LA.TextTipAppearance = TipAppearance3
        Me.sprsch80LA.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprsch80LA.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprsch80LA_Sheet1
        '
        Me.sprsch80LA_Sheet1.Reset()
        Me.sprsch80LA_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style.
        Me.sprsch80LA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprsch80LA_Sheet1.ColumnCount = 8
        Me.sprsch80LA_Sheet1.RowCount = 4
        Me.sprsch80LA_Sheet1.Cells.Get(0, 4).Note = "Date on or after 2024-04-01"
        Me.sprsch80LA_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Sub-section in which deduction is claimed"
        Me.sprsch80LA_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Type of entity"
        Me.sprsch80LA_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Type of income of the unit"
        Me.sprsch80LA_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Authority granting registration"
        Me.sprsch80LA_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Date of registration"
        Me.sprsch80LA_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Registration number"
        Me.sprsch80LA_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "First AY during which deduction is claimed"
        Me.sprsch80LA_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Amount of deduction claimed for current AY"
        Me.sprsch80LA_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprsch80LA_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprsch80LA_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprsch80LA_Sheet1.ColumnHeader.Rows.Get(0).Height = 62.0!
        CellType18.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType18.Items = New String() {"80LA(1)", "80LA(1A)"}
        Me.sprsch80LA_Sheet1.Columns.Get(0).CellType = CellType18
        Me.sprsch80LA_Sheet1.Columns.Get(0).Label = "Sub-section in which deduction is claimed"
        Me.sprsch80LA_Sheet1.Columns.Get(0).Width = 128.0!
        CellType19.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType19.ItemData = New String() {"SchdBankSEZ", "FrgnBankSEZ", "UntIFSC"}
        CellType19.Items = New String() {"Scheduled bank having Overseas Banking Unit in SEZ", "Any foreign bank having Overseas Banking Unit in SEZ", "A Unit of IFSC"}
        Me.sprsch80LA_Sheet1.Columns.Get(1).CellType = CellType19
        Me.sprsch80LA_Sheet1.Columns.Get(1).Label = "Type of entity"
        Me.sprsch80LA_Sheet1.Columns.Get(1).Width = 136.0!
        CellType20.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType20.ItemData = New String() {"OffshoreBnkng", "Sec10Of1949", "IFSCSplEcoZone", "TnfrAsst1949"}
        CellType20.Items = New String() {"From an Offshore Banking Unit in a SEZ", resources.GetString("ComboBoxCellType5.Items"), "From any Unit of the International Financial Services Centre from its business for which it has been approved for setting up in such a Centre in a SEZ", resources.GetString("ComboBoxCellType5.Items1")}
        Me.sprsch80LA_Sheet1.Columns.Get(2).CellType = CellType20
        Me.sprsch80LA_Sheet1.Columns.Get(2).Label = "Type of income of the unit"
        Me.sprsch80LA_Sheet1.Columns.Get(2).Width = 120.0!
        CellType21.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType21.Items = New String() {"SEBI", "IFSCA", "RBI"}
        Me.sprsch80LA_Sheet1.Columns.Get(3).CellType = CellType21
        Me.sprsch80LA_Sheet1.Columns.Get(3).Label = "Authority granting registration"
        Me.sprsch80LA_Sheet1.Columns.Get(3).Width = 117.0!
        CellType22.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        CellType22.Mask = "##/##/####"
        Me.sprsch80LA_Sheet1.Columns.Get(4).CellType = CellType22
        Me.sprsch80LA_Sheet1.Columns.Get(4).Label = "Date of registration"
        Me.sprsch80LA_Sheet1.Columns.Get(4).Width = 115.0!
        CellType23.MaxLength = 30
        Me.sprsch80LA_Sheet1.Columns.Get(5).CellType = CellType23
        Me.sprsch80LA_Sheet1.Columns.Get(5).Label = "Registration number"
        Me.sprsch80LA_Sheet1.Columns.Get(5).Width = 105.0!
        CellType24.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        CellType24.Mask = "####-##"
        Me.sprsch80LA_Sheet1.Columns.Get(6).CellType = CellType24
        Me.sprsch80LA_Sheet1.Columns.Get(6).Label = "First AY during which deduction is claimed"
        Me.sprsch80LA_Sheet1.Columns.Get(6).Width = 164.0!
        CellType25.DecimalPlaces = 0
        CellType25.FixedPoint = False
        CellType25.MaximumValue = 99999999999999.0R
        CellType25.MinimumValue = 0R
        Me.sprsch80LA_Sheet1.Columns.Get(7).CellType = CellType25
        Me.sprsch80LA_Sheet1.Columns.Get(7).Label = "Amount of deduction claimed for current AY"
        Me.sprsch80LA_Sheet1.Columns.Get(7).Width = 115.0!
        Me.sprsch80LA_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprsch80LA_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprsch80LA_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprsch80LA_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprsch80LA_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprsch80LA_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        '  Formulas and custom names must be loaded with R1C1 reference style.
        Me.sprsch80LA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnclose80LA
        '
        Me.btnclose80LA.Location = New System.Drawing.Point(527, 238)
        Me.btnclose80LA.Name = "btnclose80LA"
        Me.btnclose80LA.Size = New System.Drawing.Size(75, 23)
        Me.btnclose80LA.TabIndex = 21
        Me.btnclose80LA.Text = "&Close"
        Me.btnclose80LA.UseVisualStyleBackColor = True
        '
        'Btnsave80LADetails
        '
        Me.Btnsave80LADetails.Location = New System.Drawing.Point(378, 238)
        Me.Btnsave80LADetails.Name = "Btnsave80LADetails"
        Me.Btnsave80LADetails.Size = New System.Drawing.Size(75, 23)
        Me.Btnsave80LADetails.TabIndex = 20
        Me.Btnsave80LADetails.Text = "&Save"
        Me.Btnsave80LADetails.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(19, 13)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(1096, 37)
        Me.Label20.TabIndex = 18
        Me.Label20.Text = "SCHEDULE 80LA-Deduction in respect of offshore banking unit or IFSC(Sub-section i" & _
    "n which deduction is claimed)"
        Me.ToolTip1.SetToolTip(Me.Label20, "SCHEDULE 80LA-Deduction in respect of offshore banking unit or IFSC(Sub-section i" & _
        "n which deduction is claimed)")
        '
        'pnlsch80IAC
        '
        Me.pnlsch80IAC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlsch80IAC.Controls.Add(Me.sprSch80IAC)
        Me.pnlsch80IAC.Controls.Add(Me.btnclose80IAC)
        Me.pnlsch80IAC.Controls.Add(Me.btnsave80IAC)
        Me.pnlsch80IAC.Controls.Add(Me.Label19)
        Me.pnlsch80IAC.Location = New System.Drawing.Point(178, 395)
        Me.pnlsch80IAC.Name = "pnlsch80IAC"
        Me.pnlsch80IAC.Size = New System.Drawing.Size(170, 266)
        Me.pnlsch80IAC.TabIndex = 304
        Me.pnlsch80IAC.Visible = False
        '
        'sprSch80IAC
        '
        Me.sprSch80IAC.About = "3.0.2004.2005"
        Me.sprSch80IAC.AccessibleDescription = "sprSch80IAC, Sheet1, Row 0, Column 0, "
        Me.sprSch80IAC.BackColor = System.Drawing.Color.Transparent
        Me.sprSch80IAC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSch80IAC.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSch80IAC.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprSch80IAC.EditModeReplace = True
        Me.sprSch80IAC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSch80IAC.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSch80IAC.Location = New System.Drawing.Point(10, 49)
        Me.sprSch80IAC.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSch80IAC.Name = "sprSch80IAC"
        Me.sprSch80IAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSch80IAC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSch80IAC_Sheet1})
        Me.sprSch80IAC.Size = New System.Drawing.Size(1117, 171)
        Me.sprSch80IAC.TabIndex = 246
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSch80IAC.TextTipAppearance = TipAppearance4
        Me.sprSch80IAC.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSch80IAC.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprSch80IAC_Sheet1
        '
        Me.sprSch80IAC_Sheet1.Reset()
        Me.sprSch80IAC_Sheet1.SheetName = "Sheet1"
        Me.sprSch80IAC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSch80IAC_Sheet1.ColumnCount = 5
        Me.sprSch80IAC_Sheet1.RowCount = 4
        Me.sprSch80IAC_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Date of incorporation of startup"
        Me.sprSch80IAC_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Nature of business"
        Me.sprSch80IAC_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Certificate number as obtained from Inter Ministerial Board of Certification"
        Me.sprSch80IAC_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "First AY in which deduction was claimed"
        Me.sprSch80IAC_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Amount of deduction claimed for current AY"
        Me.sprSch80IAC_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSch80IAC_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSch80IAC_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSch80IAC_Sheet1.ColumnHeader.Rows.Get(0).Height = 62.0!
        CellType26.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        CellType26.Mask = "##/##/####"
        Me.sprSch80IAC_Sheet1.Columns.Get(0).CellType = CellType26
        Me.sprSch80IAC_Sheet1.Columns.Get(0).Label = "Date of incorporation of startup"
        Me.sprSch80IAC_Sheet1.Columns.Get(0).Width = 136.0!
        Me.sprSch80IAC_Sheet1.Columns.Get(1).CellType = CellType27
        Me.sprSch80IAC_Sheet1.Columns.Get(1).Label = "Nature of business"
        Me.sprSch80IAC_Sheet1.Columns.Get(1).Width = 120.0!
        CellType28.MaxLength = 30
        Me.sprSch80IAC_Sheet1.Columns.Get(2).CellType = CellType28
        Me.sprSch80IAC_Sheet1.Columns.Get(2).Label = "Certificate number as obtained from Inter Ministerial Board of Certification"
        Me.sprSch80IAC_Sheet1.Columns.Get(2).Width = 147.0!
        CellType29.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType29.Items = New String() {"2017-18", "2018-19", "2019-20", "2020-21", "2021-22", "2022-23", "2023-24", "2024-25"}
        Me.sprSch80IAC_Sheet1.Columns.Get(3).CellType = CellType29
        Me.sprSch80IAC_Sheet1.Columns.Get(3).Label = "First AY in which deduction was claimed"
        Me.sprSch80IAC_Sheet1.Columns.Get(3).Width = 139.0!
        CellType30.DecimalPlaces = 0
        CellType30.FixedPoint = False
        CellType30.MaximumValue = 99999999999999.0R
        CellType30.MinimumValue = 0R
        Me.sprSch80IAC_Sheet1.Columns.Get(4).CellType = CellType30
        Me.sprSch80IAC_Sheet1.Columns.Get(4).Label = "Amount of deduction claimed for current AY"
        Me.sprSch80IAC_Sheet1.Columns.Get(4).Width = 105.0!
        Me.sprSch80IAC_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprSch80IAC_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprSch80IAC_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSch80IAC_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSch80IAC_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSch80IAC_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        '  Formulas and custom names must be loaded with R1C1 reference style.
        Me.sprSch80IAC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnclose80IAC
        '
        Me.btnclose80IAC.Location = New System.Drawing.Point(527, 238)
        Me.btnclose80IAC.Name = "btnclose80IAC"
        Me.btnclose80IAC.Size = New System.Drawing.Size(75, 23)
        Me.btnclose80IAC.TabIndex = 21
        Me.btnclose80IAC.Text = "&Close"
        Me.btnclose80IAC.UseVisualStyleBackColor = True
        '
        'btnsave80IAC
        '
        Me.btnsave80IAC.Location = New System.Drawing.Point(378, 238)
        Me.btnsave80IAC.Name = "btnsave80IAC"
        Me.btnsave80IAC.Size = New System.Drawing.Size(75, 23)
        Me.btnsave80IAC.TabIndex = 20
        Me.btnsave80IAC.Text = "&Save"
        Me.btnsave80IAC.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(19, 13)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(1157, 37)
        Me.Label19.TabIndex = 18
        Me.Label19.Text = "SCHEDULE 80IAC -  Deduction in respect of eligible start-up [to be filled only i" & _
    "f answer to Whether you are recognized as start up by DPIIT is ‘Yes’]"
        Me.ToolTip1.SetToolTip(Me.Label19, "SCHEDULE 80IAC -  Deduction in respect of eligible start-up [to be filled only i" & _
        "f answer to Whether you are recognized as start up by DPIIT is ‘Yes’]")
        '
        'btnShow80DDDetails
        '
        Me.btnShow80DDDetails.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnShow80DDDetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShow80DDDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShow80DDDetails.ForeColor = System.Drawing.Color.Black
        Me.btnShow80DDDetails.Location = New System.Drawing.Point(13, 300)
        Me.btnShow80DDDetails.Name = "btnShow80DDDetails"
        Me.btnShow80DDDetails.Size = New System.Drawing.Size(154, 35)
        Me.btnShow80DDDetails.TabIndex = 303
        Me.btnShow80DDDetails.Text = "&80DD-Details"
        Me.ToolTip1.SetToolTip(Me.btnShow80DDDetails, "Details of deduct ion in respect of maintenance including medical treatment of a d" & _
        "ependent who is a person with disability")
        Me.btnShow80DDDetails.UseVisualStyleBackColor = True
        Me.btnShow80DDDetails.Visible = False
        '
        'pnl80DDDetails
        '
        Me.pnl80DDDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl80DDDetails.Controls.Add(Me.btnclose80DDDetails)
        Me.pnl80DDDetails.Controls.Add(Me.btnSave80DDDetails)
        Me.pnl80DDDetails.Controls.Add(Me.Label18)
        Me.pnl80DDDetails.Controls.Add(Me.spr80DDDetails)
        Me.pnl80DDDetails.Location = New System.Drawing.Point(13, 395)
        Me.pnl80DDDetails.Name = "pnl80DDDetails"
        Me.pnl80DDDetails.Size = New System.Drawing.Size(159, 266)
        Me.pnl80DDDetails.TabIndex = 302
        Me.pnl80DDDetails.Visible = False
        '
        'btnclose80DDDetails
        '
        Me.btnclose80DDDetails.Location = New System.Drawing.Point(539, 268)
        Me.btnclose80DDDetails.Name = "btnclose80DDDetails"
        Me.btnclose80DDDetails.Size = New System.Drawing.Size(100, 31)
        Me.btnclose80DDDetails.TabIndex = 21
        Me.btnclose80DDDetails.Text = "&Close"
        Me.btnclose80DDDetails.UseVisualStyleBackColor = True
        '
        'btnSave80DDDetails
        '
        Me.btnSave80DDDetails.Location = New System.Drawing.Point(390, 268)
        Me.btnSave80DDDetails.Name = "btnSave80DDDetails"
        Me.btnSave80DDDetails.Size = New System.Drawing.Size(100, 31)
        Me.btnSave80DDDetails.TabIndex = 20
        Me.btnSave80DDDetails.Text = "&Save"
        Me.btnSave80DDDetails.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(7, 13)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(1306, 37)
        Me.Label18.TabIndex = 18
        Me.Label18.Text = "Schedule 80DD-Details of deduction in respect of maintenance including medical tr" & _
    "eatment of a dependent who is a person with disability"
        '
        'spr80DDDetails
        '
        Me.spr80DDDetails.About = "3.0.2004.2005"
        Me.spr80DDDetails.AccessibleDescription = "spr80DDDetails, Sheet1, Row 0, Column 0, "
        Me.spr80DDDetails.BackColor = System.Drawing.Color.Transparent
        Me.spr80DDDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr80DDDetails.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.spr80DDDetails.ContextMenuStrip = Me.ContextMenuStrip1
        Me.spr80DDDetails.EditModeReplace = True
        Me.spr80DDDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80DDDetails.Location = New System.Drawing.Point(4, 54)
        Me.spr80DDDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.spr80DDDetails.Name = "spr80DDDetails"
        Me.spr80DDDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr80DDDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80DDDetails_Sheet1})
        Me.spr80DDDetails.Size = New System.Drawing.Size(1546, 174)
        Me.spr80DDDetails.TabIndex = 17
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr80DDDetails.TextTipAppearance = TipAppearance5
        Me.spr80DDDetails.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'spr80DDDetails_Sheet1
        '
        Me.spr80DDDetails_Sheet1.Reset()
        Me.spr80DDDetails_Sheet1.SheetName = "Sheet1"
        Me.spr80DDDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr80DDDetails_Sheet1.ColumnCount = 9
        Me.spr80DDDetails_Sheet1.RowCount = 3
        Me.spr80DDDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Nature of disability"
        Me.spr80DDDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount of Deduction"
        Me.spr80DDDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Type of dependent"
        Me.spr80DDDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "PAN of the dependent"
        Me.spr80DDDetails_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Aadhaar of the dependent"
        Me.spr80DDDetails_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Date of filing of Form 10IA"
        Me.spr80DDDetails_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Ack No.of Form 10IA Filed"
        Me.spr80DDDetails_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "UDID Number(If available)"
        Me.spr80DDDetails_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Type of disability"
        Me.spr80DDDetails_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80DDDetails_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80DDDetails_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.spr80DDDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 62.0!
        CellType31.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType31.Editable = True
        CellType31.Items = New String() {"Dependent person with disability", "Dependent person with sever disablility"}
        Me.spr80DDDetails_Sheet1.Columns.Get(0).CellType = CellType31
        Me.spr80DDDetails_Sheet1.Columns.Get(0).Label = "Nature of disability"
        Me.spr80DDDetails_Sheet1.Columns.Get(0).Width = 255.0!
        CellType32.DecimalPlaces = 0
        CellType32.MaximumValue = 99999999999999.0R
        CellType32.MinimumValue = 0R
        Me.spr80DDDetails_Sheet1.Columns.Get(1).CellType = CellType32
        Me.spr80DDDetails_Sheet1.Columns.Get(1).Label = "Amount of Deduction"
        Me.spr80DDDetails_Sheet1.Columns.Get(1).Width = 91.0!
        CellType33.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType33.Editable = True
        CellType33.ItemData = New String() {"1", "2", "3", "4", "5", "6", "7", "8"}
        CellType33.Items = New String() {"Spouse", "Son", "Daughter", "Father", "Mother", "Brother", "Sister", "Member of the HUF(in case of H" & _
            "UF)"}
        Me.spr80DDDetails_Sheet1.Columns.Get(2).CellType = CellType33
        Me.spr80DDDetails_Sheet1.Columns.Get(2).Label = "Type of dependent"
        Me.spr80DDDetails_Sheet1.Columns.Get(2).Width = 125.0!
        CellType34.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        CellType34.Mask = "UUUUU####U"
        Me.spr80DDDetails_Sheet1.Columns.Get(3).CellType = CellType34
        Me.spr80DDDetails_Sheet1.Columns.Get(3).Label = "PAN of the dependent"
        Me.spr80DDDetails_Sheet1.Columns.Get(3).Width = 131.0!
        CellType35.DecimalPlaces = 0
        CellType35.MaximumValue = 999999999999.0R
        CellType35.MinimumValue = 0R
        Me.spr80DDDetails_Sheet1.Columns.Get(4).CellType = CellType35
        Me.spr80DDDetails_Sheet1.Columns.Get(4).Label = "Aadhaar of the dependent"
        Me.spr80DDDetails_Sheet1.Columns.Get(4).Locked = False
        Me.spr80DDDetails_Sheet1.Columns.Get(4).Width = 131.0!
        CellType36.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        CellType36.Mask = "##/##/####"
        Me.spr80DDDetails_Sheet1.Columns.Get(5).CellType = CellType36
        Me.spr80DDDetails_Sheet1.Columns.Get(5).Label = "Date of filing of Form 10IA"
        Me.spr80DDDetails_Sheet1.Columns.Get(5).Width = 129.0!
        CellType37.MaxLength = 15
        Me.spr80DDDetails_Sheet1.Columns.Get(6).CellType = CellType37
        Me.spr80DDDetails_Sheet1.Columns.Get(6).Label = "Ack No.of Form 10IA Filed"
        Me.spr80DDDetails_Sheet1.Columns.Get(6).Width = 158.0!
        CellType38.MaxLength = 18
        Me.spr80DDDetails_Sheet1.Columns.Get(7).CellType = CellType38
        Me.spr80DDDetails_Sheet1.Columns.Get(7).Label = "UDID Number(If available)"
        Me.spr80DDDetails_Sheet1.Columns.Get(7).Width = 144.0!
        CellType39.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType39.Items = New String() {"(i) autism, cerebral palsy, or multiple disabilities", "(ii) others"}
        CellType39.ListWidth = 0
        Me.spr80DDDetails_Sheet1.Columns.Get(8).CellType = CellType39
        Me.spr80DDDetails_Sheet1.Columns.Get(8).Label = "Type of disability"
        Me.spr80DDDetails_Sheet1.Columns.Get(8).Width = 151.0!
        Me.spr80DDDetails_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.spr80DDDetails_Sheet1.Protect = False
        Me.spr80DDDetails_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr80DDDetails_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80DDDetails_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.spr80DDDetails_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80DDDetails_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        '  Formulas and custom names must be loaded with R1C1 reference style.
        Me.spr80DDDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnDed10AA
        '
        Me.btnDed10AA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDed10AA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDed10AA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnDed10AA.Location = New System.Drawing.Point(613, 353)
        Me.btnDed10AA.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDed10AA.Name = "btnDed10AA"
        Me.btnDed10AA.Size = New System.Drawing.Size(48, 31)
        Me.btnDed10AA.TabIndex = 300
        Me.btnDed10AA.Text = "...."
        Me.btnDed10AA.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btnDed10AA, "Click here to build customise nature of business")
        Me.btnDed10AA.UseVisualStyleBackColor = True
        '
        'lblNewTaxRegime
        '
        Me.lblNewTaxRegime.AutoSize = True
        Me.lblNewTaxRegime.Location = New System.Drawing.Point(907, 303)
        Me.lblNewTaxRegime.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNewTaxRegime.Name = "lblNewTaxRegime"
        Me.lblNewTaxRegime.Size = New System.Drawing.Size(220, 17)
        Me.lblNewTaxRegime.TabIndex = 299
        Me.lblNewTaxRegime.Text = "Deduction for Income u/s 115BAC"
        Me.lblNewTaxRegime.Visible = False
        '
        'txtNewTaxRegime
        '
        Me.txtNewTaxRegime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNewTaxRegime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewTaxRegime.Location = New System.Drawing.Point(1139, 298)
        Me.txtNewTaxRegime.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNewTaxRegime.Name = "txtNewTaxRegime"
        Me.txtNewTaxRegime.ReadOnly = True
        Me.txtNewTaxRegime.Size = New System.Drawing.Size(109, 24)
        Me.txtNewTaxRegime.TabIndex = 298
        Me.txtNewTaxRegime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtNewTaxRegime.Visible = False
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Maroon
        Me.Label15.Location = New System.Drawing.Point(799, 326)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(641, 150)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = resources.GetString("Label15.Text")
        '
        'txtDed10A
        '
        Me.txtDed10A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDed10A.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDed10A.Location = New System.Drawing.Point(475, 353)
        Me.txtDed10A.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDed10A.Name = "txtDed10A"
        Me.txtDed10A.ReadOnly = True
        Me.txtDed10A.Size = New System.Drawing.Size(133, 26)
        Me.txtDed10A.TabIndex = 11
        Me.txtDed10A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(12, 345)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(451, 44)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "Deduction in respect of units located in Special Economic Zone (u/s 10A or 10AA)"
        '
        'lblNote
        '
        Me.lblNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote.Location = New System.Drawing.Point(20, 521)
        Me.lblNote.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(1253, 206)
        Me.lblNote.TabIndex = 8
        Me.lblNote.Text = "Note :-"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Location = New System.Drawing.Point(20, 522)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(806, 18)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Note :- Input deductions u/s 80G after all deductions are entered for correct work" & _
    "ing of deductible amount."
        '
        'txtDeductibleAmtTotal
        '
        Me.txtDeductibleAmtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDeductibleAmtTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeductibleAmtTotal.Location = New System.Drawing.Point(736, 298)
        Me.txtDeductibleAmtTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDeductibleAmtTotal.Name = "txtDeductibleAmtTotal"
        Me.txtDeductibleAmtTotal.ReadOnly = True
        Me.txtDeductibleAmtTotal.Size = New System.Drawing.Size(158, 24)
        Me.txtDeductibleAmtTotal.TabIndex = 3
        Me.txtDeductibleAmtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(672, 300)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 18)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Total"
        '
        'sprDeduction
        '
        Me.sprDeduction.About = "3.0.2004.2005"
        Me.sprDeduction.AccessibleDescription = "sprDeduction, Sheet1, Row 0, Column 0, "
        Me.sprDeduction.BackColor = System.Drawing.Color.Transparent
        Me.sprDeduction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDeduction.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDeduction.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprDeduction.EditModeReplace = True
        Me.sprDeduction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDeduction.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDeduction.Location = New System.Drawing.Point(11, 5)
        Me.sprDeduction.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDeduction.Name = "sprDeduction"
        Me.sprDeduction.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDeduction.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduction_Sheet1})
        Me.sprDeduction.Size = New System.Drawing.Size(1253, 288)
        Me.sprDeduction.TabIndex = 1
        TipAppearance6.BackColor = System.Drawing.SystemColors.Info
        TipAppearance6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance6.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDeduction.TextTipAppearance = TipAppearance6
        Me.sprDeduction.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDeduction.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprDeduction_Sheet1
        '
        Me.sprDeduction_Sheet1.Reset()
        Me.sprDeduction_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style.
        Me.sprDeduction_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDeduction_Sheet1.ColumnCount = 7
        Me.sprDeduction_Sheet1.RowCount = 10
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Section"
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Deduction For "
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Gross Amount"
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Deductible Amount"
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Other Info"
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Deduction attributable to investment/expenditure made between 01.04.2020 to 31.07" & _
    ".2020 (included in Deductible Amount)"
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 6).ForeColor = System.Drawing.Color.Maroon
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Name of the Specified Disease(80DDB) /10BA ACK No(80GG)"
        Me.sprDeduction_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeduction_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDeduction_Sheet1.ColumnHeader.Rows.Get(0).Height = 54.0!
        CellType40.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType40.Items = New String() {"80CCE - Investments and Deposits", "80CCD(2) - Employer Contribution to New Pension Scheme", "80CCD1B - Contribution to NPS by Individual", "80CCG - Investment made under any equit" & _
        "y saving scheme", "80D - Mediclaim Insurance Premium", "80DD - Maintenance & Treatment of Handicapped Dependent", "80DDB - Medical Treatment of Specified Disease", "80E - Interest on Loan taken for Higher" & _
        " Education", "80EE - Deduction in respect of interest on loan taken for residential properties", "80EEA - Deduction in respect of interest on loan taken for affordable house property", "8" & _
        "0EEB - Deduction in respect of interest on loan taken for purchase of electric vehicle", "80G - Donations to Certain Funds, Charitable Institutions", "80GG - Rent Paid for Residential Accomo" & _
        "dtion", "80GGA - Donations for Scientific Research or Rural Development", "80GGB - Deduction in respect of contributions given to political parties by companies.", "80GGC - Deduction " & _
        "in respect of contributions given to political parties by any Person.", "80IA - Profits from industrial undertakings engaged in Infrastructure development, etc", "80IAB- Deduction in " & _
        "respect of profit and gains by an undertaking or enterprise engaged in development of Special  Economic Zone", "80IB - Profits from industrial undertakings other than Infrastructure development", "8" & _
        "0IBA -Deductions in respect of profits and gains from Housing projects", "80IAC - Special provision in respect of specified business", "80IC - Deduction in respect of certain undertakings" & _
        " in Himachal Pradesh, Sikkim, Uttaranchal and North-Eastern States", "80ID- Deduction in respect of profit and gains from business of hotels/convention centres in NCR area", "80JJA - Ded" & _
        "uction in Respect of Profit and Gain from Business of collecting and Processing of bio-degradable waste", "80JJAA - Deduction for additional wages", "80L - Interest on Investments & Deposites", "8" & _
        "0LA(1A) - Certain Income Of International Financial Services Centre", "80LA(1) - Certain income of Offshore Banking Units", "80M - Deduction in respect of certain inter corporate dividends" & _
        "", "80P - Deduction in Respect of Income of Co-Operative Society", "80PA - Deduction in respect of certain income of producer companies", "80QQB - Royalty income of aurthors of book" & _
        "s other than text books", "80RRB - Royalty on patents", "80TTA - Interest on deposites in Saving account.", "80TTB - Interest on deposites in case of senior citizen", "80U - Perma" & _
        "nent Physical Disability", "80CCH(1)-Deduction pertaining to contribution by the assessee", "80CCH(2)-Deduction pertaining to contribution by the Central Government"}
        CellType40.ListWidth = 0
        CellType40.MaxDrop = 15
        CellType40.MaxLength = 500
        Me.sprDeduction_Sheet1.Columns.Get(0).CellType = CellType40
        Me.sprDeduction_Sheet1.Columns.Get(0).Label = "Section"
        Me.sprDeduction_Sheet1.Columns.Get(0).Width = 157.0!
        CellType41.MaxLength = 0
        CellType41.Multiline = True
        CellType41.WordWrap = True
        Me.sprDeduction_Sheet1.Columns.Get(1).CellType = CellType41
        Me.sprDeduction_Sheet1.Columns.Get(1).Label = "Deduction For "
        Me.sprDeduction_Sheet1.Columns.Get(1).Width = 157.0!
        CellType42.DecimalPlaces = 0
        CellType42.MaximumValue = 99999999999999.0R
        CellType42.MinimumValue = -99999999999999.0R
        CellType42.ShowSeparator = True
        Me.sprDeduction_Sheet1.Columns.Get(2).CellType = CellType42
        Me.sprDeduction_Sheet1.Columns.Get(2).Label = "Gross Amount"
        Me.sprDeduction_Sheet1.Columns.Get(2).Width = 157.0!
        CellType43.DecimalPlaces = 0
        CellType43.MaximumValue = 99999999999999.0R
        CellType43.MinimumValue = -99999999999999.0R
        CellType43.ShowSeparator = True
        Me.sprDeduction_Sheet1.Columns.Get(3).CellType = CellType43
        Me.sprDeduction_Sheet1.Columns.Get(3).Label = "Deductible Amount"
        Me.sprDeduction_Sheet1.Columns.Get(3).Width = 157.0!
        CellType44.MaxLength = 0
        CellType44.Multiline = True
        CellType44.WordWrap = True
        Me.sprDeduction_Sheet1.Columns.Get(4).CellType = CellType44
        Me.sprDeduction_Sheet1.Columns.Get(4).Label = "Other Info"
        Me.sprDeduction_Sheet1.Columns.Get(4).Width = 157.0!
        CellType45.DecimalPlaces = 0
        CellType45.MaximumValue = 99999999999999.0R
        CellType45.MinimumValue = 0R
        CellType45.ShowSeparator = True
        Me.sprDeduction_Sheet1.Columns.Get(5).CellType = CellType45
        Me.sprDeduction_Sheet1.Columns.Get(5).Label = "Deduction attributable to investment/expenditure made between 01.04.2020 to 31.07" & _
    ".2020 (included in Deductible Amount)"
        Me.sprDeduction_Sheet1.Columns.Get(5).Visible = False
        Me.sprDeduction_Sheet1.Columns.Get(5).Width = 157.0!
        Me.sprDeduction_Sheet1.Columns.Get(6).CellType = CellType46
        Me.sprDeduction_Sheet1.Columns.Get(6).Label = "Name of the Specified Disease(80DDB) /10BA ACK No(80GG)"
        Me.sprDeduction_Sheet1.Columns.Get(6).Visible = False
        Me.sprDeduction_Sheet1.Columns.Get(6).Width = 198.0!
        Me.sprDeduction_Sheet1.FrozenColumnCount = 1
        Me.sprDeduction_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprDeduction_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprDeduction_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeduction_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDeduction_Sheet1.Rows.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDeduction_Sheet1.Rows.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDeduction_Sheet1.Rows.Get(2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDeduction_Sheet1.Rows.Get(3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDeduction_Sheet1.Rows.Get(4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDeduction_Sheet1.Rows.Get(5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDeduction_Sheet1.Rows.Get(6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDeduction_Sheet1.Rows.Get(7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDeduction_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeduction_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        '  Formulas and custom names must be loaded with R1C1 reference style.
        Me.sprDeduction_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprDeduction.SetViewportLeftColumn(0, 0, 1)
        Me.sprDeduction.SetActiveViewport(0, 0, -1)
        '
        'pnlBfLosses
        '
        Me.pnlBfLosses.AutoScroll = True
        Me.pnlBfLosses.BackColor = System.Drawing.SystemColors.Control
        Me.pnlBfLosses.Controls.Add(Me.txtAll115BAA)
        Me.pnlBfLosses.Controls.Add(Me.txtDep115BAA)
        Me.pnlBfLosses.Controls.Add(Me.pnlNewRegime)
        Me.pnlBfLosses.Controls.Add(Me.Label13)
        Me.pnlBfLosses.Controls.Add(Me.btnNewTaxRegime)
        Me.pnlBfLosses.Controls.Add(Me.txtCurAllowSetoff)
        Me.pnlBfLosses.Controls.Add(Me.txtCurDepSetoff)
        Me.pnlBfLosses.Controls.Add(Me.Label11)
        Me.pnlBfLosses.Controls.Add(Me.txtAllBalance)
        Me.pnlBfLosses.Controls.Add(Me.txtAllSetoff)
        Me.pnlBfLosses.Controls.Add(Me.txtAllBf)
        Me.pnlBfLosses.Controls.Add(Me.txtDepBalance)
        Me.pnlBfLosses.Controls.Add(Me.txtDepSetOff)
        Me.pnlBfLosses.Controls.Add(Me.txtDepBF)
        Me.pnlBfLosses.Controls.Add(Me.btnFillFromDep)
        Me.pnlBfLosses.Controls.Add(Me.Label4)
        Me.pnlBfLosses.Controls.Add(Me.sprDepreciation)
        Me.pnlBfLosses.Controls.Add(Me.txtTotalBuss)
        Me.pnlBfLosses.Controls.Add(Me.txtDep)
        Me.pnlBfLosses.Controls.Add(Me.txtCapital)
        Me.pnlBfLosses.Controls.Add(Me.Label10)
        Me.pnlBfLosses.Controls.Add(Me.Label9)
        Me.pnlBfLosses.Controls.Add(Me.Label8)
        Me.pnlBfLosses.Controls.Add(Me.Label7)
        Me.pnlBfLosses.Controls.Add(Me.txtGrossTotalIncome)
        Me.pnlBfLosses.Controls.Add(Me.Label5)
        Me.pnlBfLosses.Controls.Add(Me.sprCurrLosses)
        Me.pnlBfLosses.Controls.Add(Me.txtOtherLossCF)
        Me.pnlBfLosses.Controls.Add(Me.chkAutoCurrSetoff)
        Me.pnlBfLosses.Controls.Add(Me.txtOtherLoss)
        Me.pnlBfLosses.Controls.Add(Me.txtBussLoss)
        Me.pnlBfLosses.Controls.Add(Me.txtHPLoss)
        Me.pnlBfLosses.Controls.Add(Me.txtBussLossCF)
        Me.pnlBfLosses.Controls.Add(Me.Label6)
        Me.pnlBfLosses.Controls.Add(Me.txtHPLossCF)
        Me.pnlBfLosses.Location = New System.Drawing.Point(32, 49)
        Me.pnlBfLosses.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlBfLosses.Name = "pnlBfLosses"
        Me.pnlBfLosses.Size = New System.Drawing.Size(454, 354)
        Me.pnlBfLosses.TabIndex = 4
        Me.pnlBfLosses.Visible = False
        '
        'txtAll115BAA
        '
        Me.txtAll115BAA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAll115BAA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAll115BAA.Location = New System.Drawing.Point(1039, 735)
        Me.txtAll115BAA.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAll115BAA.Name = "txtAll115BAA"
        Me.txtAll115BAA.ReadOnly = True
        Me.txtAll115BAA.Size = New System.Drawing.Size(101, 23)
        Me.txtAll115BAA.TabIndex = 35
        Me.txtAll115BAA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDep115BAA
        '
        Me.txtDep115BAA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDep115BAA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDep115BAA.Location = New System.Drawing.Point(459, 733)
        Me.txtDep115BAA.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDep115BAA.Name = "txtDep115BAA"
        Me.txtDep115BAA.ReadOnly = True
        Me.txtDep115BAA.Size = New System.Drawing.Size(101, 23)
        Me.txtDep115BAA.TabIndex = 34
        Me.txtDep115BAA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnlNewRegime
        '
        Me.pnlNewRegime.AutoScroll = True
        Me.pnlNewRegime.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.pnlNewRegime.Controls.Add(Me.txtGrossTotalIncome1)
        Me.pnlNewRegime.Controls.Add(Me.Label3)
        Me.pnlNewRegime.Controls.Add(Me.sprCurrLossesNewRegime)
        Me.pnlNewRegime.Controls.Add(Me.txtOtherLossCF1)
        Me.pnlNewRegime.Controls.Add(Me.txtOtherLoss1)
        Me.pnlNewRegime.Controls.Add(Me.txtBussLoss1)
        Me.pnlNewRegime.Controls.Add(Me.txtHPLoss1)
        Me.pnlNewRegime.Controls.Add(Me.txtBussLossCF1)
        Me.pnlNewRegime.Controls.Add(Me.Label14)
        Me.pnlNewRegime.Controls.Add(Me.txtHPLossCF1)
        Me.pnlNewRegime.Location = New System.Drawing.Point(1257, 124)
        Me.pnlNewRegime.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlNewRegime.Name = "pnlNewRegime"
        Me.pnlNewRegime.Size = New System.Drawing.Size(77, 144)
        Me.pnlNewRegime.TabIndex = 5
        '
        'txtGrossTotalIncome1
        '
        Me.txtGrossTotalIncome1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGrossTotalIncome1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrossTotalIncome1.Location = New System.Drawing.Point(1092, 375)
        Me.txtGrossTotalIncome1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGrossTotalIncome1.Name = "txtGrossTotalIncome1"
        Me.txtGrossTotalIncome1.ReadOnly = True
        Me.txtGrossTotalIncome1.Size = New System.Drawing.Size(113, 23)
        Me.txtGrossTotalIncome1.TabIndex = 23
        Me.txtGrossTotalIncome1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(337, 10)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(140, 17)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Current Year Loss"
        '
        'sprCurrLossesNewRegime
        '
        Me.sprCurrLossesNewRegime.About = "3.0.2004.2005"
        Me.sprCurrLossesNewRegime.AccessibleDescription = "sprCurrLossesNewRegime, Sheet1, Row 0, Column 0, Salaries"
        Me.sprCurrLossesNewRegime.BackColor = System.Drawing.Color.Transparent
        Me.sprCurrLossesNewRegime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    End Sub

End Class
