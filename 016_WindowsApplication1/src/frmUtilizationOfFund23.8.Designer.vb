Partial Class frmUtilizationOfFund23
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUtilizationOfFund23))
        Dim NumberCellType26 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType27 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim ComboBoxCellType10 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim NumberCellType28 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType29 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType30 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellTipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim ComboBoxCellType11 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim MaskCellType6 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim NumberCellType31 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType32 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType33 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType34 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellTipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim ComboBoxCellType12 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim MaskCellType7 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim ComboBoxCellType13 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim NumberCellType35 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType36 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType37 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType38 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim ComboBoxCellType14 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellTipAppearance6 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim ComboBoxCellType15 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim MaskCellType8 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim ComboBoxCellType16 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim NumberCellType39 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType40 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType41 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellTipAppearance7 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim ComboBoxCellType17 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim ComboBoxCellType18 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim MaskCellType9 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim NumberCellType42 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellTipAppearance8 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NumberCellType43 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NumberCellType44 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType45 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        NumberCellType26.DecimalPlaces = 0
        NumberCellType26.MaximumValue = 99999999999999.0R
        NumberCellType26.MinimumValue = -99999999999999.0R
        Me.sprSchjA2_Sheet1.Columns.Get(2).CellType = NumberCellType26
        Me.sprSchjA2_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSchjA2_Sheet1.Columns.Get(2).Width = 175.0!
        NumberCellType27.DecimalPlaces = 0
        NumberCellType27.MaximumValue = 99999999999999.0R
        NumberCellType27.MinimumValue = -99999999999999.0R
        Me.sprSchjA2_Sheet1.Columns.Get(3).CellType = NumberCellType27
        Me.sprSchjA2_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchjA2_Sheet1.Columns.Get(3).Width = 200.0!
        ComboBoxCellType10.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType10.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType10.ItemData = New String() {"11", "12"}
        ComboBoxCellType10.Items = New String() {"2021-22", "2022-23"}
        Me.sprSchjA2_Sheet1.Columns.Get(4).CellType = ComboBoxCellType10
        Me.sprSchjA2_Sheet1.Columns.Get(4).Locked = False
        Me.sprSchjA2_Sheet1.Columns.Get(4).Width = 120.0!
        Me.sprSchjA2_Sheet1.Columns.Get(5).Width = 134.0!
        NumberCellType28.DecimalPlaces = 0
        NumberCellType28.MaximumValue = 99999999999999.0R
        NumberCellType28.MinimumValue = -99999999999999.0R
        Me.sprSchjA2_Sheet1.Columns.Get(6).CellType = NumberCellType28
        Me.sprSchjA2_Sheet1.Columns.Get(6).Width = 117.0!
        NumberCellType29.DecimalPlaces = 0
        NumberCellType29.MaximumValue = 99999999999999.0R
        NumberCellType29.MinimumValue = -99999999999999.0R
        Me.sprSchjA2_Sheet1.Columns.Get(7).CellType = NumberCellType29
        Me.sprSchjA2_Sheet1.Columns.Get(7).Visible = False
        Me.sprSchjA2_Sheet1.Columns.Get(7).Width = 178.0!
        NumberCellType30.DecimalPlaces = 0
        NumberCellType30.MaximumValue = 99999999999999.0R
        NumberCellType30.MinimumValue = -99999999999999.0R
        Me.sprSchjA2_Sheet1.Columns.Get(8).CellType = NumberCellType30
        Me.sprSchjA2_Sheet1.Columns.Get(8).Visible = False
        Me.sprSchjA2_Sheet1.Columns.Get(8).Width = 177.0!
        Me.sprSchjA2_Sheet1.DefaultStyleName = "Text407"
        Me.sprSchjA2_Sheet1.Protect = False
        CType(Me.sprSchjA2_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprSchjA2_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprSchjA2_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchjA2_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSchjA2_Sheet1.Rows.Get(0).Height = 21.0!
        Me.sprSchjA2_Sheet1.Rows.Get(1).Height = 19.0!
        Me.sprSchjA2_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchjA2_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSchjA2_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label756
        '
        Me.Label756.AutoSize = True
        Me.Label756.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label756.Location = New System.Drawing.Point(16, 666)
        Me.Label756.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label756.Name = "Label756"
        Me.Label756.Size = New System.Drawing.Size(587, 18)
        Me.Label756.TabIndex = 342
        Me.Label756.Text = "B. Details of investment/deposits made under section 11(5) as on 31.03.2023"
        '
        'Label513
        '
        Me.Label513.AutoSize = True
        Me.Label513.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label513.Location = New System.Drawing.Point(33, 53)
        Me.Label513.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label513.Name = "Label513"
        Me.Label513.Size = New System.Drawing.Size(172, 18)
        Me.Label513.TabIndex = 318
        Me.Label513.Text = "A1 - Details of corpus"
        '
        'Label512
        '
        Me.Label512.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label512.Location = New System.Drawing.Point(20, 4)
        Me.Label512.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label512.Name = "Label512"
        Me.Label512.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label512.Size = New System.Drawing.Size(941, 50)
        Me.Label512.TabIndex = 317
        Me.Label512.Text = resources.GetString("Label512.Text")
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
        Me.Label54.Location = New System.Drawing.Point(29, 1327)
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
        Me.sprPartD.Location = New System.Drawing.Point(23, 1348)
        Me.sprPartD.Margin = New System.Windows.Forms.Padding(4)
        Me.sprPartD.Name = "sprPartD"
        Me.sprPartD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprPartD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPartD_Sheet1})
        Me.sprPartD.Size = New System.Drawing.Size(1573, 182)
        Me.sprPartD.TabIndex = 8
        CellTipAppearance4.BackColor = System.Drawing.SystemColors.Info
        CellTipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CellTipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprPartD.TextTipAppearance = CellTipAppearance4
        Me.sprPartD.VisualStyles = FarPoint.Win.VisualStyles.Off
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
        ComboBoxCellType11.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprPartD_Sheet1.Columns.Get(7).CellType = ComboBoxCellType11
        Me.sprPartD_Sheet1.Columns.Get(7).Label = "State"
        Me.sprPartD_Sheet1.Columns.Get(7).Width = 80.0!
        MaskCellType6.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType6.Mask = "######"
        Me.sprPartD_Sheet1.Columns.Get(8).CellType = MaskCellType6
        Me.sprPartD_Sheet1.Columns.Get(8).Label = "PIN"
        Me.sprPartD_Sheet1.Columns.Get(8).Width = 49.0!
        NumberCellType31.DecimalPlaces = 0
        NumberCellType31.FixedPoint = False
        NumberCellType31.MaximumValue = 99999999999999.0R
        NumberCellType31.MinimumValue = 0.0R
        Me.sprPartD_Sheet1.Columns.Get(9).CellType = NumberCellType31
        Me.sprPartD_Sheet1.Columns.Get(9).Label = "Value of contribution / donation (3)"
        Me.sprPartD_Sheet1.Columns.Get(9).Width = 112.0!
        NumberCellType32.DecimalPlaces = 0
        NumberCellType32.MaximumValue = 99999999999999.0R
        NumberCellType32.MinimumValue = 0.0R
        Me.sprPartD_Sheet1.Columns.Get(10).CellType = NumberCellType32
        Me.sprPartD_Sheet1.Columns.Get(10).Label = "Amount out of (3) invested in modes prescribed under section11(5)"
        Me.sprPartD_Sheet1.Columns.Get(10).Width = 163.0!
        NumberCellType33.DecimalPlaces = 0
        NumberCellType33.MaximumValue = 99999999999999.0R
        NumberCellType33.MinimumValue = 0.0R
        Me.sprPartD_Sheet1.Columns.Get(11).CellType = NumberCellType33
        Me.sprPartD_Sheet1.Columns.Get(11).Label = "Balance to be treated as income under section 11(3)"
        Me.sprPartD_Sheet1.Columns.Get(11).Width = 149.0!
        NumberCellType34.DecimalPlaces = 0
        NumberCellType34.MaximumValue = 99999999999999.0R
        NumberCellType34.MinimumValue = 0.0R
        Me.sprPartD_Sheet1.Columns.Get(12).CellType = NumberCellType34
        Me.sprPartD_Sheet1.Columns.Get(12).Label = "Value of contribution applied towards objective"
        Me.sprPartD_Sheet1.Columns.Get(12).Width = 131.0!
        Me.sprPartD_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprPartD_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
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
        Me.Label22.Location = New System.Drawing.Point(20, 1093)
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
        Me.sprPartC.Location = New System.Drawing.Point(25, 882)
        Me.sprPartC.Margin = New System.Windows.Forms.Padding(4)
        Me.sprPartC.Name = "sprPartC"
        Me.sprPartC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprPartC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPartC_Sheet1})
        Me.sprPartC.Size = New System.Drawing.Size(1631, 191)
        Me.sprPartC.TabIndex = 6
        CellTipAppearance5.BackColor = System.Drawing.SystemColors.Info
        CellTipAppearance5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CellTipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprPartC.TextTipAppearance = CellTipAppearance5
        Me.sprPartC.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprPartC_Sheet1
        '
        Me.sprPartC_Sheet1.Reset()
        Me.sprPartC_Sheet1.SheetName = "Sheet1"
        Me.sprPartC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprPartC_Sheet1.ColumnCount = 15
        Me.sprPartC_Sheet1.RowCount = 5
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "First Name "
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Middle Name"
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Last Name"
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Address1"
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Address2"
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Address3"
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Address4"
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "State"
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "PIN"
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Where the concern is a company, class of share held"
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Class of shares held"
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 11).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 11).ForeColor = System.Drawing.Color.Maroon
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "No.of shares held"
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "Nominal value of investment "
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 13).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 13).ForeColor = System.Drawing.Color.Maroon
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "Income from the investment "
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 14).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 14).ForeColor = System.Drawing.Color.Maroon
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "Whether the amount in col (6) exceeds 5 percent of the capital of the concern dur" & _
    "ing the previous year"
        Me.sprPartC_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPartC_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprPartC_Sheet1.ColumnHeader.Rows.Get(0).Height = 63.0!
        Me.sprPartC_Sheet1.Columns.Get(0).Label = "First Name "
        Me.sprPartC_Sheet1.Columns.Get(0).Width = 93.0!
        Me.sprPartC_Sheet1.Columns.Get(1).Label = "Middle Name"
        Me.sprPartC_Sheet1.Columns.Get(1).Width = 92.0!
        Me.sprPartC_Sheet1.Columns.Get(2).Label = "Last Name"
        Me.sprPartC_Sheet1.Columns.Get(2).Width = 100.0!
        Me.sprPartC_Sheet1.Columns.Get(3).Label = "Address1"
        Me.sprPartC_Sheet1.Columns.Get(3).Width = 112.0!
        Me.sprPartC_Sheet1.Columns.Get(4).Label = "Address2"
        Me.sprPartC_Sheet1.Columns.Get(4).Width = 110.0!
        Me.sprPartC_Sheet1.Columns.Get(5).Label = "Address3"
        Me.sprPartC_Sheet1.Columns.Get(5).Width = 100.0!
        Me.sprPartC_Sheet1.Columns.Get(6).Label = "Address4"
        Me.sprPartC_Sheet1.Columns.Get(6).Width = 100.0!
        ComboBoxCellType12.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType12.ListWidth = 250
        Me.sprPartC_Sheet1.Columns.Get(7).CellType = ComboBoxCellType12
        Me.sprPartC_Sheet1.Columns.Get(7).Label = "State"
        Me.sprPartC_Sheet1.Columns.Get(7).Width = 98.0!
        MaskCellType7.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType7.Mask = "######"
        Me.sprPartC_Sheet1.Columns.Get(8).CellType = MaskCellType7
        Me.sprPartC_Sheet1.Columns.Get(8).Label = "PIN"
        Me.sprPartC_Sheet1.Columns.Get(8).Width = 53.0!
        ComboBoxCellType13.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType13.Items = New String() {"Yes", "No"}
        Me.sprPartC_Sheet1.Columns.Get(9).CellType = ComboBoxCellType13
        Me.sprPartC_Sheet1.Columns.Get(9).Label = "Where the concern is a company, class of share held"
        Me.sprPartC_Sheet1.Columns.Get(9).Width = 124.0!
        NumberCellType35.DecimalPlaces = 0
        NumberCellType35.FixedPoint = False
        NumberCellType35.MaximumValue = 99999999999.0R
        NumberCellType35.MinimumValue = -99999999999.0R
        Me.sprPartC_Sheet1.Columns.Get(10).CellType = NumberCellType35
        Me.sprPartC_Sheet1.Columns.Get(10).Label = "Class of shares held"
        Me.sprPartC_Sheet1.Columns.Get(10).Width = 86.0!
        NumberCellType36.DecimalPlaces = 0
        NumberCellType36.MaximumValue = 99999999999999.0R
        NumberCellType36.MinimumValue = -99999999999999.0R
        Me.sprPartC_Sheet1.Columns.Get(11).CellType = NumberCellType36
        Me.sprPartC_Sheet1.Columns.Get(11).Label = "No.of shares held"
        Me.sprPartC_Sheet1.Columns.Get(11).Width = 78.0!
        NumberCellType37.DecimalPlaces = 0
        NumberCellType37.FixedPoint = False
        NumberCellType37.MaximumValue = 99999999999999.0R
        NumberCellType37.MinimumValue = -99999999999999.0R
        Me.sprPartC_Sheet1.Columns.Get(12).CellType = NumberCellType37
        Me.sprPartC_Sheet1.Columns.Get(12).Label = "Nominal value of investment "
        Me.sprPartC_Sheet1.Columns.Get(12).Width = 79.0!
        NumberCellType38.DecimalPlaces = 0
        NumberCellType38.MaximumValue = 999999999999.0R
        NumberCellType38.MinimumValue = -99999999999999.0R
        NumberCellType38.WordWrap = True
        Me.sprPartC_Sheet1.Columns.Get(13).CellType = NumberCellType38
        Me.sprPartC_Sheet1.Columns.Get(13).Label = "Income from the investment "
        ComboBoxCellType14.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType14.Items = New String() {"Yes", "No"}
        Me.sprPartC_Sheet1.Columns.Get(14).CellType = ComboBoxCellType14
        Me.sprPartC_Sheet1.Columns.Get(14).Label = "Whether the amount in col (6) exceeds 5 percent of the capital of the concern dur" & _
    "ing the previous year"
        Me.sprPartC_Sheet1.Columns.Get(14).Width = 114.0!
        Me.sprPartC_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprPartC_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprPartC_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPartC_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprPartC_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPartC_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprPartC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprPartB
        '
        Me.sprPartB.About = "3.0.2004.2005"
        Me.sprPartB.AccessibleDescription = "sprPartB, Sheet1, Row 0, Column 0, "
        Me.sprPartB.BackColor = System.Drawing.Color.Transparent
        Me.sprPartB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprPartB.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprPartB.EditModeReplace = True
        Me.sprPartB.Location = New System.Drawing.Point(17, 1116)
        Me.sprPartB.Margin = New System.Windows.Forms.Padding(4)
        Me.sprPartB.Name = "sprPartB"
        Me.sprPartB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprPartB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPartB_Sheet1})
        Me.sprPartB.Size = New System.Drawing.Size(1579, 166)
        Me.sprPartB.TabIndex = 5
        CellTipAppearance6.BackColor = System.Drawing.SystemColors.Info
        CellTipAppearance6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CellTipAppearance6.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprPartB.TextTipAppearance = CellTipAppearance6
        Me.sprPartB.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprPartB_Sheet1
        '
        Me.sprPartB_Sheet1.Reset()
        Me.sprPartB_Sheet1.SheetName = "Sheet1"
        Me.sprPartB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprPartB_Sheet1.ColumnCount = 13
        Me.sprPartB_Sheet1.RowCount = 5
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "First Name"
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Middle Name"
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Last Name"
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Address1 "
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Address2 "
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Address3 "
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Address4 "
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "State "
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "PIN "
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Where the concern is a company "
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Class of shares held "
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Number of shares held"
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "Normal value of the investment  "
        Me.sprPartB_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPartB_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprPartB_Sheet1.ColumnHeader.Rows.Get(0).Height = 70.0!
        Me.sprPartB_Sheet1.Columns.Get(0).Label = "First Name"
        Me.sprPartB_Sheet1.Columns.Get(0).Width = 100.0!
        Me.sprPartB_Sheet1.Columns.Get(1).Label = "Middle Name"
        Me.sprPartB_Sheet1.Columns.Get(1).Width = 100.0!
        Me.sprPartB_Sheet1.Columns.Get(2).Label = "Last Name"
        Me.sprPartB_Sheet1.Columns.Get(2).Width = 100.0!
        Me.sprPartB_Sheet1.Columns.Get(3).Label = "Address1 "
        Me.sprPartB_Sheet1.Columns.Get(3).Width = 100.0!
        Me.sprPartB_Sheet1.Columns.Get(4).Label = "Address2 "
        Me.sprPartB_Sheet1.Columns.Get(4).Width = 100.0!
        Me.sprPartB_Sheet1.Columns.Get(5).Label = "Address3 "
        Me.sprPartB_Sheet1.Columns.Get(5).Width = 100.0!
        Me.sprPartB_Sheet1.Columns.Get(6).Label = "Address4 "
        Me.sprPartB_Sheet1.Columns.Get(6).Width = 100.0!
        ComboBoxCellType15.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType15.ListWidth = 250
        Me.sprPartB_Sheet1.Columns.Get(7).CellType = ComboBoxCellType15
        Me.sprPartB_Sheet1.Columns.Get(7).Label = "State "
        Me.sprPartB_Sheet1.Columns.Get(7).Width = 80.0!
        MaskCellType8.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType8.Mask = "######"
        Me.sprPartB_Sheet1.Columns.Get(8).CellType = MaskCellType8
        Me.sprPartB_Sheet1.Columns.Get(8).Label = "PIN "
        Me.sprPartB_Sheet1.Columns.Get(8).Width = 49.0!
        ComboBoxCellType16.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType16.Items = New String() {"Yes", "No"}
        Me.sprPartB_Sheet1.Columns.Get(9).CellType = ComboBoxCellType16
        Me.sprPartB_Sheet1.Columns.Get(9).Label = "Where the concern is a company "
        Me.sprPartB_Sheet1.Columns.Get(9).Width = 101.0!
        NumberCellType39.DecimalPlaces = 0
        NumberCellType39.FixedPoint = False
        NumberCellType39.MaximumValue = 99999999999.0R
        NumberCellType39.MinimumValue = -9999999999.0R
        Me.sprPartB_Sheet1.Columns.Get(10).CellType = NumberCellType39
        Me.sprPartB_Sheet1.Columns.Get(10).Label = "Class of shares held "
        Me.sprPartB_Sheet1.Columns.Get(10).Width = 98.0!
        NumberCellType40.DecimalPlaces = 0
        NumberCellType40.FixedPoint = False
        NumberCellType40.MaximumValue = 99999999999.0R
        NumberCellType40.MinimumValue = -999999999999.0R
        Me.sprPartB_Sheet1.Columns.Get(11).CellType = NumberCellType40
        Me.sprPartB_Sheet1.Columns.Get(11).Label = "Number of shares held"
        Me.sprPartB_Sheet1.Columns.Get(11).Width = 97.0!
        NumberCellType41.DecimalPlaces = 0
        NumberCellType41.FixedPoint = False
        NumberCellType41.MaximumValue = 99999999999999.0R
        NumberCellType41.MinimumValue = -99999999999999.0R
        Me.sprPartB_Sheet1.Columns.Get(12).CellType = NumberCellType41
        Me.sprPartB_Sheet1.Columns.Get(12).Label = "Normal value of the investment  "
        Me.sprPartB_Sheet1.Columns.Get(12).Width = 119.0!
        Me.sprPartB_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprPartB_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprPartB_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPartB_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprPartB_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPartB_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprPartB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(16, 861)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(1088, 17)
        Me.Label21.TabIndex = 4
        Me.Label21.Text = "Part C - Investment held at any time during the previous year(s) [In concern in w" & _
    "hich persons reffered to in section 13[3] have a substancial interest]"
        '
        'sprSchJB
        '
        Me.sprSchJB.About = "3.0.2004.2005"
        Me.sprSchJB.AccessibleDescription = "sprSchJB, Sheet1, Row 0, Column 0, "
        Me.sprSchJB.BackColor = System.Drawing.Color.Transparent
        Me.sprSchJB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchJB.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSchJB.EditModeReplace = True
        Me.sprSchJB.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSchJB.Location = New System.Drawing.Point(22, 701)
        Me.sprSchJB.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchJB.Name = "sprSchJB"
        Me.sprSchJB.RetainSelectionBlock = False
        Me.sprSchJB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchJB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchJB_Sheet1})
        Me.sprSchJB.Size = New System.Drawing.Size(1111, 142)
        Me.sprSchJB.TabIndex = 2
        Me.sprSchJB.TabStripRatio = 0.6
        CellTipAppearance7.BackColor = System.Drawing.SystemColors.Info
        CellTipAppearance7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        CellTipAppearance7.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchJB.TextTipAppearance = CellTipAppearance7
        Me.sprSchJB.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSchJB.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprSchJB_Sheet1
        '
        Me.sprSchJB_Sheet1.Reset()
        Me.sprSchJB_Sheet1.SheetName = "Sheet1"
        Me.sprSchJB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSchJB_Sheet1.ColumnCount = 4
        Me.sprSchJB_Sheet1.RowCount = 2
        Me.sprSchJB_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchJB_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Investment out of"
        Me.sprSchJB_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchJB_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Mode of investment as per section 11(5)"
        Me.sprSchJB_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchJB_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Date of Investment"
        Me.sprSchJB_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchJB_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Amount of Investment"
        CType(Me.sprSchJB_Sheet1.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        Me.sprSchJB_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchJB_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSchJB_Sheet1.ColumnHeader.Rows.Get(0).Height = 30.0!
        CType(Me.sprSchJB_Sheet1.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        ComboBoxCellType17.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType17.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType17.ItemData = New String() {"(CO80G)", "(COOT)", "(OTHER)"}
        ComboBoxCellType17.Items = New String() {"i-corpus representing donation donations received for the renovation or repair of places" & _
    " notified u/s 80G(2)(b) on or after 01.04.2020", "ii-corpus other than (i) above received on or after 01.04.2020", "iii-Other than (i) and (ii) above"}
        ComboBoxCellType17.ListWidth = 0
        Me.sprSchJB_Sheet1.Columns.Get(0).CellType = ComboBoxCellType17
        Me.sprSchJB_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchJB_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSchJB_Sheet1.Columns.Get(0).Label = "Investment out of"
        Me.sprSchJB_Sheet1.Columns.Get(0).Locked = True
        Me.sprSchJB_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSchJB_Sheet1.Columns.Get(0).Width = 214.0!
        ComboBoxCellType18.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType18.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType18.ItemData = New String() {"(IGSS)", "(POSB)", "(DSBC)", "(IUTI)", "(CGSG)", "(DEBT)", "(PUSC)", "(FICO)", "(PUCO)", "(LTFU)", "(IMMP)", "(IDBI)", "(OTHER)"}
        ComboBoxCellType18.Items = New String() {"Investment in Government Saving Scheme ", "Post Office Saving Bank", "Deposit in Schedule Bank or co-operative societies as per section 11(5)(iii)", "Investment in UTI", "Investment in CG/SG issued securities", "CG/SG guaranteed debentures issued by any company or corporation", "Investment or deposit in public sector company", "Bonds issued by financial corporation as mentioned in section 11(5)(viii)", "Bonds issued by public company carrying on business of providing long term finance for cons" & _
    "truction as mentioned in section 11(5)(ix)", "Bonds issued by public company carrying on business of providing long term finance for urba" & _
    "n infrastructure as mentioned in section 11(5)(ixa)", "Investment in immovable property", "Deposits with the IDBI", "Any other Investment or deposit as per sec 11(5)"}
        ComboBoxCellType18.ListWidth = 0
        Me.sprSchJB_Sheet1.Columns.Get(1).CellType = ComboBoxCellType18
        Me.sprSchJB_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSchJB_Sheet1.Columns.Get(1).Label = "Mode of investment as per section 11(5)"
        Me.sprSchJB_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSchJB_Sheet1.Columns.Get(1).Width = 277.0!
        MaskCellType9.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType9.Mask = "##/##/####"
        Me.sprSchJB_Sheet1.Columns.Get(2).CellType = MaskCellType9
        Me.sprSchJB_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSchJB_Sheet1.Columns.Get(2).Label = "Date of Investment"
        Me.sprSchJB_Sheet1.Columns.Get(2).Visible = False
        Me.sprSchJB_Sheet1.Columns.Get(2).Width = 147.0!
        NumberCellType42.DecimalPlaces = 0
        NumberCellType42.MaximumValue = 99999999999999.0R
        NumberCellType42.MinimumValue = -99999999999999.0R
        Me.sprSchJB_Sheet1.Columns.Get(3).CellType = NumberCellType42
        Me.sprSchJB_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchJB_Sheet1.Columns.Get(3).Label = "Amount of Investment"
        Me.sprSchJB_Sheet1.Columns.Get(3).Width = 165.0!
        Me.sprSchJB_Sheet1.DefaultStyleName = "Text407"
        Me.sprSchJB_Sheet1.Protect = False
        CType(Me.sprSchJB_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprSchJB_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprSchJB_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchJB_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSchJB_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchJB_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSchJB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.btnVC1)
        Me.TabPage6.Controls.Add(Me.Label64)
        Me.TabPage6.Controls.Add(Me.sprVC)
        Me.TabPage6.Location = New System.Drawing.Point(124, 4)
        Me.TabPage6.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(1693, 1008)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Voluntary Contribution"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'btnVC1
        '
        Me.btnVC1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnVC1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVC1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVC1.Location = New System.Drawing.Point(732, 24)
        Me.btnVC1.Margin = New System.Windows.Forms.Padding(4)
        Me.btnVC1.Name = "btnVC1"
        Me.btnVC1.Size = New System.Drawing.Size(100, 30)
        Me.btnVC1.TabIndex = 71
        Me.btnVC1.Text = "Close"
        Me.btnVC1.UseVisualStyleBackColor = True
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(24, 24)
        Me.Label64.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(278, 17)
        Me.Label64.TabIndex = 67
        Me.Label64.Text = "Schedule VC - Voluntary Contribution"
        '
        'sprVC
        '
        Me.sprVC.About = "3.0.2004.2005"
        Me.sprVC.AccessibleDescription = "sprVC, Sheet1, Row 0, Column 0, A"
        Me.sprVC.BackColor = System.Drawing.Color.Transparent
        Me.sprVC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprVC.EditModeReplace = True
        Me.sprVC.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprVC.Location = New System.Drawing.Point(28, 56)
        Me.sprVC.Margin = New System.Windows.Forms.Padding(4)
        Me.sprVC.Name = "sprVC"
        Me.sprVC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprVC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprVC_Sheet1})
        Me.sprVC.Size = New System.Drawing.Size(1397, 911)
        Me.sprVC.TabIndex = 68
        CellTipAppearance8.BackColor = System.Drawing.SystemColors.Info
        CellTipAppearance8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CellTipAppearance8.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprVC.TextTipAppearance = CellTipAppearance8
        Me.sprVC.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprVC.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprVC_Sheet1
        '
        Me.sprVC_Sheet1.Reset()
        Me.sprVC_Sheet1.SheetName = "Sheet1"
        Me.sprVC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprVC_Sheet1.ColumnCount = 5
        Me.sprVC_Sheet1.RowCount = 23
        Me.sprVC_Sheet1.Cells.Get(0, 0).Value = "A"
        Me.sprVC_Sheet1.Cells.Get(0, 1).ColumnSpan = 3
        Me.sprVC_Sheet1.Cells.Get(0, 1).Value = "Local"
        Me.sprVC_Sheet1.Cells.Get(0, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprVC_Sheet1.Cells.Get(0, 4).Locked = True
        Me.sprVC_Sheet1.Cells.Get(1, 0).RowSpan = 10
        Me.sprVC_Sheet1.Cells.Get(1, 1).Value = "i"
        Me.sprVC_Sheet1.Cells.Get(1, 2).Value = "Corpus fund donation(Aia+Aib)"
        Me.sprVC_Sheet1.Cells.Get(1, 3).Value = "Ai"
        Me.sprVC_Sheet1.Cells.Get(1, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprVC_Sheet1.Cells.Get(1, 4).Locked = True
        TextCellType11.WordWrap = True
        Me.sprVC_Sheet1.Cells.Get(2, 2).CellType = TextCellType11
        Me.sprVC_Sheet1.Cells.Get(2, 2).Value = "a. Corpus representing donations received for the renovation or repair of places notifi" & _
    "ed u/s 80G(2)(b)"
        Me.sprVC_Sheet1.Cells.Get(3, 2).Value = "b. Corpus other than above"
        Me.sprVC_Sheet1.Cells.Get(4, 1).Value = "ii"
        Me.sprVC_Sheet1.Cells.Get(4, 2).Value = "Other than corpus fund donation"
        Me.sprVC_Sheet1.Cells.Get(4, 3).Value = "Aii"
        Me.sprVC_Sheet1.Cells.Get(4, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprVC_Sheet1.Cells.Get(4, 4).Locked = False
        Me.sprVC_Sheet1.Cells.Get(5, 1).Value = "a"
        Me.sprVC_Sheet1.Cells.Get(5, 2).Value = "    Grants Received from Government"
        Me.sprVC_Sheet1.Cells.Get(6, 1).Value = "b"
        Me.sprVC_Sheet1.Cells.Get(6, 2).Value = "    Grants Received from Companies under Corporate Social Responsibility"
        Me.sprVC_Sheet1.Cells.Get(7, 1).Value = "c"
        Me.sprVC_Sheet1.Cells.Get(7, 2).Value = "    Other specific grants"
        Me.sprVC_Sheet1.Cells.Get(8, 1).Value = "d"
        Me.sprVC_Sheet1.Cells.Get(8, 2).Value = "    Other Donations"
        Me.sprVC_Sheet1.Cells.Get(9, 1).Value = "e"
        Me.sprVC_Sheet1.Cells.Get(9, 2).Value = "    Total (a+b+c+e)"
        Me.sprVC_Sheet1.Cells.Get(9, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprVC_Sheet1.Cells.Get(9, 4).Locked = True
        Me.sprVC_Sheet1.Cells.Get(10, 1).Value = "iii"
        Me.sprVC_Sheet1.Cells.Get(10, 2).Value = "Voluntary contribution local (Ai + Aiie)"
        Me.sprVC_Sheet1.Cells.Get(10, 3).Value = "Aiii"
        Me.sprVC_Sheet1.Cells.Get(10, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprVC_Sheet1.Cells.Get(10, 4).Locked = True
        Me.sprVC_Sheet1.Cells.Get(11, 0).Value = "B"
        Me.sprVC_Sheet1.Cells.Get(11, 1).ColumnSpan = 2
        Me.sprVC_Sheet1.Cells.Get(11, 1).Value = "Foreign contribution"
        Me.sprVC_Sheet1.Cells.Get(11, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprVC_Sheet1.Cells.Get(11, 4).Locked = True
        Me.sprVC_Sheet1.Cells.Get(12, 0).RowSpan = 6
        Me.sprVC_Sheet1.Cells.Get(12, 1).Value = "i"
        Me.sprVC_Sheet1.Cells.Get(12, 2).Value = "Corpus fund donation(Bia+Bib)"
        Me.sprVC_Sheet1.Cells.Get(12, 3).Value = "Bi"
        Me.sprVC_Sheet1.Cells.Get(12, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprVC_Sheet1.Cells.Get(12, 4).Locked = True
        TextCellType12.WordWrap = True
        Me.sprVC_Sheet1.Cells.Get(13, 2).CellType = TextCellType12
        Me.sprVC_Sheet1.Cells.Get(13, 2).Value = "a. Corpus representing donations received for the renovation or repair of places notifi" & _
    "ed u/s 80G(2)(b)"
        Me.sprVC_Sheet1.Cells.Get(14, 2).Value = "b. Corpus other than above"
        Me.sprVC_Sheet1.Cells.Get(15, 1).Value = "ii"
        Me.sprVC_Sheet1.Cells.Get(15, 2).Value = "Other than corpus fund donation"
        Me.sprVC_Sheet1.Cells.Get(15, 3).Value = "Bii"
        Me.sprVC_Sheet1.Cells.Get(16, 1).Value = "iii"
        Me.sprVC_Sheet1.Cells.Get(16, 2).Value = "Foreign contribution (Bi + Bii)"
        Me.sprVC_Sheet1.Cells.Get(16, 3).Value = "Biii"
        Me.sprVC_Sheet1.Cells.Get(16, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprVC_Sheet1.Cells.Get(17, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprVC_Sheet1.Cells.Get(17, 1).ForeColor = System.Drawing.Color.Red
        Me.sprVC_Sheet1.Cells.Get(17, 1).Value = "iv"
        Me.sprVC_Sheet1.Cells.Get(17, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprVC_Sheet1.Cells.Get(17, 2).ForeColor = System.Drawing.Color.Maroon
        Me.sprVC_Sheet1.Cells.Get(17, 2).Value = "Specify the purpose for which foreign contribution has received"
        Me.sprVC_Sheet1.Cells.Get(17, 3).Value = "Biv"
        Me.sprVC_Sheet1.Cells.Get(17, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        TextCellType13.Multiline = True
        TextCellType13.WordWrap = True
        Me.sprVC_Sheet1.Cells.Get(17, 4).CellType = TextCellType13
        Me.sprVC_Sheet1.Cells.Get(17, 4).Locked = False
        Me.sprVC_Sheet1.Cells.Get(18, 0).Value = "C"
        Me.sprVC_Sheet1.Cells.Get(18, 1).ColumnSpan = 2
        Me.sprVC_Sheet1.Cells.Get(18, 1).Value = "Total Contributions (Aiii + Biii)"
        Me.sprVC_Sheet1.Cells.Get(18, 3).Value = "C"
        Me.sprVC_Sheet1.Cells.Get(18, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprVC_Sheet1.Cells.Get(18, 4).Locked = True
        Me.sprVC_Sheet1.Cells.Get(19, 0).Value = "D"
        TextCellType14.WordWrap = True
        Me.sprVC_Sheet1.Cells.Get(19, 1).CellType = TextCellType14
        Me.sprVC_Sheet1.Cells.Get(19, 1).ColumnSpan = 2
        Me.sprVC_Sheet1.Cells.Get(19, 1).Value = "Anonymous donations, chargeable u/s 115BBC [Applicable to assessee claiming exemption " & _
    "u/s 11 or 10(23C)(iv) or 10(23C)(v) or 10(23C)(vi) or 10(23C)(via) or 10(23C)(ii" & _
    "iad) or 10(23C)(iiiae)]"
        Me.sprVC_Sheet1.Cells.Get(19, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprVC_Sheet1.Cells.Get(19, 4).Locked = True
        Me.sprVC_Sheet1.Cells.Get(20, 0).RowSpan = 3
        Me.sprVC_Sheet1.Cells.Get(20, 1).Value = "i"
        Me.sprVC_Sheet1.Cells.Get(20, 2).Value = "Aggregate of such anonymous donations received"
        Me.sprVC_Sheet1.Cells.Get(20, 3).Value = "Di"
        Me.sprVC_Sheet1.Cells.Get(21, 1).Value = "ii"
        TextCellType15.Multiline = True
        TextCellType15.WordWrap = True
        Me.sprVC_Sheet1.Cells.Get(21, 2).CellType = TextCellType15
        Me.sprVC_Sheet1.Cells.Get(21, 2).Locked = True
        Me.sprVC_Sheet1.Cells.Get(21, 2).Value = "5% of total donations received at C+Di or 1,00,000 whichever is higher"
        Me.sprVC_Sheet1.Cells.Get(21, 3).Value = "Dii"
        NumberCellType43.DecimalPlaces = 0
        NumberCellType43.FixedPoint = False
        NumberCellType43.MaximumValue = 99999999999999.0R
        NumberCellType43.MinimumValue = -99999999999.0R
        Me.sprVC_Sheet1.Cells.Get(21, 4).CellType = NumberCellType43
        Me.sprVC_Sheet1.Cells.Get(22, 1).Value = "iii"
        TextCellType16.Multiline = True
        TextCellType16.WordWrap = True
        Me.sprVC_Sheet1.Cells.Get(22, 2).CellType = TextCellType16
        Me.sprVC_Sheet1.Cells.Get(22, 2).Locked = True
        Me.sprVC_Sheet1.Cells.Get(22, 2).Value = "Anonymous donations chargeable u/s 115BBC @ 30% (i – ii)"
        Me.sprVC_Sheet1.Cells.Get(22, 3).Value = "Diii"
        Me.sprVC_Sheet1.Cells.Get(22, 4).BackColor = System.Drawing.SystemColors.Control
        NumberCellType44.DecimalPlaces = 0
        NumberCellType44.FixedPoint = False
        NumberCellType44.MaximumValue = 999999999999.0R
        NumberCellType44.MinimumValue = -9999999999999.0R
        NumberCellType44.WordWrap = True
        Me.sprVC_Sheet1.Cells.Get(22, 4).CellType = NumberCellType44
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
        Me.sprVC_Sheet1.Columns.Get(2).Width = 595.0!
        Me.sprVC_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.Transparent
        Me.sprVC_Sheet1.Columns.Get(3).Locked = True
        Me.sprVC_Sheet1.Columns.Get(3).Width = 34.0!
        NumberCellType45.DecimalPlaces = 0
        NumberCellType45.MaximumValue = 99999999999999.0R
        NumberCellType45.MinimumValue = -99999999999999.0R
        Me.sprVC_Sheet1.Columns.Get(4).CellType = NumberCellType45
        Me.sprVC_Sheet1.Columns.Get(4).Width = 193.0!
        Me.sprVC_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprVC_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprVC_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprVC_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprVC_Sheet1.RowHeader.Visible = False
        Me.sprVC_Sheet1.Rows.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprVC_Sheet1.Rows.Get(2).Height = 46.0!
        Me.sprVC_Sheet1.Rows.Get(11).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprVC_Sheet1.Rows.Get(13).Height = 41.0!
        Me.sprVC_Sheet1.Rows.Get(17).Height = 50.0!
        Me.sprVC_Sheet1.Rows.Get(18).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprVC_Sheet1.Rows.Get(19).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprVC_Sheet1.Rows.Get(19).Height = 34.0!
        Me.sprVC_Sheet1.Rows.Get(21).Height = 21.0!
        Me.sprVC_Sheet1.Rows.Get(22).Height = 37.0!
        Me.sprVC_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprVC_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprVC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'TabPage5
        '
        Me.TabPage5.AutoScroll = True
        Me.TabPage5.Controls.Add(Me.cboBP)
    End Sub

End Class
