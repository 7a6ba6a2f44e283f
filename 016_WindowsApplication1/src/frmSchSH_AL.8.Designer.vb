Partial Class frmSchSH_AL
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSchSH_AL))
        Dim MaskCellType9 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ComboBoxCellType13 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType14 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType10 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NamedStyle7 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyle8 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle9 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle10 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType20 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance7 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType11 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType12 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType21 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType22 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ComboBoxCellType15 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType13 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType23 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType24 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyle11 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyle12 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle13 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle14 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType25 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance8 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType16 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType17 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType14 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType26 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType27 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType28 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType29 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim MaskCellType15 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType16 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType18 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType17 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NamedStyle15 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyle16 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle17 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle18 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType30 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance9 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType19 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType20 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType18 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType19 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType31 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType32 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType33 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType34 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyle19 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyle20 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle21 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle22 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType35 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance10 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType21 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType22 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType20 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType21 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType36 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType37 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        MaskCellType9.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType9.Mask = "##/##/####"
        Me.sprDtlsBldLandResHouseSU_Sheet1.Columns.Get(2).CellType = MaskCellType9
        Me.sprDtlsBldLandResHouseSU_Sheet1.Columns.Get(2).Label = "Date of acquisition"
        Me.sprDtlsBldLandResHouseSU_Sheet1.Columns.Get(2).Width = 126.0!
        NumberCellType19.DecimalPlaces = 0
        NumberCellType19.MaximumValue = 99999999999999.0R
        NumberCellType19.MinimumValue = 0R
        Me.sprDtlsBldLandResHouseSU_Sheet1.Columns.Get(3).CellType = NumberCellType19
        Me.sprDtlsBldLandResHouseSU_Sheet1.Columns.Get(3).Label = "Cost of acquisition Rs"
        Me.sprDtlsBldLandResHouseSU_Sheet1.Columns.Get(3).Width = 151.0!
        ComboBoxCellType13.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType13.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
        ComboBoxCellType13.ItemData = New String() {"GH", "DQ", "DU", "SQ", "OO", "RE", "LE", "ST", "IN", "BO"}
        ComboBoxCellType13.Items = New String() {"Guest House", "Director Quarter", "Director Use", "Staff Quarters", "Own Office", "Renting", "Leasing", "Stock in trade", "Investment", "Persons who were beneficial owners of shares holding not less than 10% of the voting power at any time of the previous year"}
        Me.sprDtlsBldLandResHouseSU_Sheet1.Columns.Get(4).CellType = ComboBoxCellType13
        Me.sprDtlsBldLandResHouseSU_Sheet1.Columns.Get(4).Label = "Purpose for which used"
        Me.sprDtlsBldLandResHouseSU_Sheet1.Columns.Get(4).Width = 196.0!
        ComboBoxCellType14.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType14.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
        ComboBoxCellType14.ItemData = New String() {"Y", "N"}
        ComboBoxCellType14.Items = New String() {"Yes", "No"}
        Me.sprDtlsBldLandResHouseSU_Sheet1.Columns.Get(5).CellType = ComboBoxCellType14
        Me.sprDtlsBldLandResHouseSU_Sheet1.Columns.Get(5).Label = "Whether transferred on or before the end of the previous year"
        Me.sprDtlsBldLandResHouseSU_Sheet1.Columns.Get(5).Width = 219.0!
        MaskCellType10.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType10.Mask = "##/##/####"
        Me.sprDtlsBldLandResHouseSU_Sheet1.Columns.Get(6).CellType = MaskCellType10
        Me.sprDtlsBldLandResHouseSU_Sheet1.Columns.Get(6).Label = "If Yes date of transfer"
        Me.sprDtlsBldLandResHouseSU_Sheet1.Columns.Get(6).Width = 156.0!
        Me.sprDtlsBldLandResHouseSU_Sheet1.DefaultStyleName = "Text407"
        Me.sprDtlsBldLandResHouseSU_Sheet1.Protect = False
        CType(Me.sprDtlsBldLandResHouseSU_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprDtlsBldLandResHouseSU_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprDtlsBldLandResHouseSU_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsBldLandResHouseSU_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDtlsBldLandResHouseSU_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsBldLandResHouseSU_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDtlsBldLandResHouseSU_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(7, 33)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label31.Size = New System.Drawing.Size(1224, 47)
        Me.Label31.TabIndex = 348
        Me.Label31.Text = resources.GetString("Label31.Text")
        '
        'sprDtlsLoansAdvancesSU
        '
        Me.sprDtlsLoansAdvancesSU.About = "3.0.2004.2005"
        Me.sprDtlsLoansAdvancesSU.AccessibleDescription = "sprDtlsLoansAdvancesSU, Sheet1, Row 0, Column 0, "
        Me.sprDtlsLoansAdvancesSU.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsLoansAdvancesSU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDtlsLoansAdvancesSU.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDtlsLoansAdvancesSU.ContextMenuStrip = Me.mnuOption
        Me.sprDtlsLoansAdvancesSU.EditModeReplace = True
        Me.sprDtlsLoansAdvancesSU.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDtlsLoansAdvancesSU.Location = New System.Drawing.Point(9, 367)
        Me.sprDtlsLoansAdvancesSU.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDtlsLoansAdvancesSU.Name = "sprDtlsLoansAdvancesSU"
        NamedStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle7.Parent = "DataAreaDefault"
        NamedStyle8.BackColor = System.Drawing.Color.White
        TextCellType7.MaxLength = 60
        NamedStyle8.CellType = TextCellType7
        NamedStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle8.Parent = "DataAreaDefault"
        TextCellType8.MaxLength = 60
        NamedStyle9.CellType = TextCellType8
        NamedStyle9.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle9.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType20.DecimalPlaces = 0
        NumberCellType20.DecimalSeparator = "."
        NumberCellType20.MaximumValue = 999999999999.0R
        NumberCellType20.MinimumValue = 0R
        NumberCellType20.Separator = ","
        NamedStyle10.CellType = NumberCellType20
        NamedStyle10.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle10.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprDtlsLoansAdvancesSU.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle7, NamedStyle8, NamedStyle9, NamedStyle10})
        Me.sprDtlsLoansAdvancesSU.RetainSelectionBlock = False
        Me.sprDtlsLoansAdvancesSU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDtlsLoansAdvancesSU.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDtlsLoansAdvancesSU_Sheet1})
        Me.sprDtlsLoansAdvancesSU.Size = New System.Drawing.Size(1178, 140)
        Me.sprDtlsLoansAdvancesSU.TabIndex = 347
        Me.sprDtlsLoansAdvancesSU.TabStripRatio = 0.6R
        TipAppearance7.BackColor = System.Drawing.SystemColors.Info
        TipAppearance7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance7.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDtlsLoansAdvancesSU.TextTipAppearance = TipAppearance7
        Me.sprDtlsLoansAdvancesSU.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDtlsLoansAdvancesSU.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprDtlsLoansAdvancesSU_Sheet1
        '
        Me.sprDtlsLoansAdvancesSU_Sheet1.Reset()
        Me.sprDtlsLoansAdvancesSU_Sheet1.SheetName = "Sheet1"
        Me.sprDtlsLoansAdvancesSU_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDtlsLoansAdvancesSU_Sheet1.ColumnCount = 9
        Me.sprDtlsLoansAdvancesSU_Sheet1.RowCount = 2
        Me.sprDtlsLoansAdvancesSU_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of the person"
        Me.sprDtlsLoansAdvancesSU_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "PAN"
        Me.sprDtlsLoansAdvancesSU_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Date on which loans and advances has been made"
        Me.sprDtlsLoansAdvancesSU_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Amount of loans and advances"
        Me.sprDtlsLoansAdvancesSU_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Amount"
        Me.sprDtlsLoansAdvancesSU_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Whether loans and advances has been repaid"
        Me.sprDtlsLoansAdvancesSU_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "If Yes date of such repayment"
        Me.sprDtlsLoansAdvancesSU_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Closing balance as at the end of the previous year, if any"
        Me.sprDtlsLoansAdvancesSU_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Rate of interest, if any"
        CType(Me.sprDtlsLoansAdvancesSU_Sheet1.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprDtlsLoansAdvancesSU_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsLoansAdvancesSU_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDtlsLoansAdvancesSU_Sheet1.ColumnHeader.Rows.Get(0).Height = 39.0!
        CType(Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        TextCellType9.WordWrap = True
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(0).CellType = TextCellType9
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(0).Label = "Name of the person"
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(0).Width = 145.0!
        MaskCellType11.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType11.Mask = "UUUUU####U"
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(1).CellType = MaskCellType11
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(1).Label = "PAN"
        MaskCellType12.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType12.Mask = "##/##/####"
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(2).CellType = MaskCellType12
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(2).Label = "Date on which loans and advances has been made"
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(2).Width = 169.0!
        NumberCellType21.DecimalPlaces = 0
        NumberCellType21.MaximumValue = 99999999999999.0R
        NumberCellType21.MinimumValue = 0R
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(3).CellType = NumberCellType21
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(3).Label = "Amount of loans and advances"
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(3).Width = 132.0!
        NumberCellType22.DecimalPlaces = 0
        NumberCellType22.MaximumValue = 99999999999999.0R
        NumberCellType22.MinimumValue = 0R
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(4).CellType = NumberCellType22
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(4).Label = "Amount"
        ComboBoxCellType15.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType15.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
        ComboBoxCellType15.ItemData = New String() {"Y", "N"}
        ComboBoxCellType15.Items = New String() {"Yes", "No"}
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(5).CellType = ComboBoxCellType15
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(5).Label = "Whether loans and advances has been repaid"
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(5).Width = 164.0!
        MaskCellType13.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType13.Mask = "##/##/####"
        MaskCellType13.WordWrap = True
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(6).CellType = MaskCellType13
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(6).Label = "If Yes date of such repayment"
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(6).Width = 129.0!
        NumberCellType23.DecimalPlaces = 0
        NumberCellType23.MaximumValue = 99999999999999.0R
        NumberCellType23.MinimumValue = 0R
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(7).CellType = NumberCellType23
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(7).Label = "Closing balance as at the end of the previous year, if any"
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(7).Width = 205.0!
        NumberCellType24.DecimalPlaces = 2
        NumberCellType24.MaximumValue = 100.0R
        NumberCellType24.MinimumValue = 0R
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(8).CellType = NumberCellType24
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(8).Label = "Rate of interest, if any"
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(8).Width = 109.0!
        Me.sprDtlsLoansAdvancesSU_Sheet1.DefaultStyleName = "Text407"
        Me.sprDtlsLoansAdvancesSU_Sheet1.Protect = False
        CType(Me.sprDtlsLoansAdvancesSU_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprDtlsLoansAdvancesSU_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprDtlsLoansAdvancesSU_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsLoansAdvancesSU_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDtlsLoansAdvancesSU_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsLoansAdvancesSU_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDtlsLoansAdvancesSU_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(7, 340)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label12.Size = New System.Drawing.Size(895, 23)
        Me.Label12.TabIndex = 346
        Me.Label12.Text = "C.  Details of  Loans & Advances made since incorporation (If lending of money is " & _
    "not assessee’s substantial business)"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 212)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label11.Size = New System.Drawing.Size(729, 23)
        Me.Label11.TabIndex = 344
        Me.Label11.Text = "B.   Details of land or building or both not being a residential house acquired s" & _
    "ince incorporation"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(7, 7)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label10.Size = New System.Drawing.Size(702, 23)
        Me.Label10.TabIndex = 343
        Me.Label10.Text = "Schedule AL-2 :  Assets and liabilities as at the end of the year (applicable for " & _
    "start-ups only)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(4, 81)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label9.Size = New System.Drawing.Size(865, 23)
        Me.Label9.TabIndex = 341
        Me.Label9.Text = "A.   Details of building or land appurtenant there to, or both, being a residenti" & _
    "al house acquired since incorporation"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.picPrefil)
        Me.Panel1.Controls.Add(Me.btnPreYearData)
        Me.Panel1.Controls.Add(Me.LinkLabel1)
        Me.Panel1.Controls.Add(Me.lnkExcel)
        Me.Panel1.Controls.Add(Me.btnImportExcel)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1365, 46)
        Me.Panel1.TabIndex = 1
        '
        'btnPreYearData
        '
        Me.btnPreYearData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreYearData.Location = New System.Drawing.Point(452, 4)
        Me.btnPreYearData.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPreYearData.Name = "btnPreYearData"
        Me.btnPreYearData.Size = New System.Drawing.Size(197, 38)
        Me.btnPreYearData.TabIndex = 295
        Me.btnPreYearData.Text = "Copy from &Pre. Year"
        Me.ToolTip1.SetToolTip(Me.btnPreYearData, "Click here to copy data from prevoius year")
        Me.btnPreYearData.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(9, 11)
        Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(243, 17)
        Me.LinkLabel1.TabIndex = 294
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Circular for Schedule SH and AL"
        '
        'lnkExcel
        '
        Me.lnkExcel.AutoSize = True
        Me.lnkExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkExcel.Location = New System.Drawing.Point(1148, 11)
        Me.lnkExcel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnkExcel.Name = "lnkExcel"
        Me.lnkExcel.Size = New System.Drawing.Size(193, 17)
        Me.lnkExcel.TabIndex = 293
        Me.lnkExcel.TabStop = True
        Me.lnkExcel.Text = "Download Excel Template"
        Me.ToolTip1.SetToolTip(Me.lnkExcel, "Click here to Download Excel Template")
        '
        'btnImportExcel
        '
        Me.btnImportExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImportExcel.Location = New System.Drawing.Point(652, 4)
        Me.btnImportExcel.Margin = New System.Windows.Forms.Padding(4)
        Me.btnImportExcel.Name = "btnImportExcel"
        Me.btnImportExcel.Size = New System.Drawing.Size(160, 38)
        Me.btnImportExcel.TabIndex = 3
        Me.btnImportExcel.Text = "&Import Excel"
        Me.btnImportExcel.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(815, 4)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(160, 38)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(284, 4)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(160, 38)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "&Save Data"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TabControl1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 46)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1365, 851)
        Me.Panel2.TabIndex = 2
        '
        'FpSpread1
        '
        Me.FpSpread1.About = "3.0.2004.2005"
        Me.FpSpread1.AccessibleDescription = "sprSHDtlsAnyTimePrevYearUC, Sheet1, Row 0, Column 0, "
        Me.FpSpread1.BackColor = System.Drawing.Color.Transparent
        Me.FpSpread1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FpSpread1.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.FpSpread1.EditModeReplace = True
        Me.FpSpread1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.FpSpread1.Location = New System.Drawing.Point(17, 358)
        Me.FpSpread1.Name = "FpSpread1"
        NamedStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle11.Parent = "DataAreaDefault"
        NamedStyle12.BackColor = System.Drawing.Color.White
        TextCellType10.MaxLength = 60
        NamedStyle12.CellType = TextCellType10
        NamedStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle12.Parent = "DataAreaDefault"
        TextCellType11.MaxLength = 60
        NamedStyle13.CellType = TextCellType11
        NamedStyle13.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle13.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType25.DecimalPlaces = 0
        NumberCellType25.DecimalSeparator = "."
        NumberCellType25.MaximumValue = 999999999999.0R
        NumberCellType25.MinimumValue = 0R
        NumberCellType25.Separator = ","
        NamedStyle14.CellType = NumberCellType25
        NamedStyle14.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle14.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle11, NamedStyle12, NamedStyle13, NamedStyle14})
        Me.FpSpread1.RetainSelectionBlock = False
        Me.FpSpread1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SheetView1})
        Me.FpSpread1.Size = New System.Drawing.Size(906, 106)
        Me.FpSpread1.TabIndex = 338
        Me.FpSpread1.TabStripRatio = 0.6R
        TipAppearance8.BackColor = System.Drawing.SystemColors.Info
        TipAppearance8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance8.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpSpread1.TextTipAppearance = TipAppearance8
        Me.FpSpread1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.FpSpread1.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'SheetView1
        '
        Me.SheetView1.Reset()
        Me.SheetView1.SheetName = "Sheet1"
        Me.SheetView1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SheetView1.ColumnCount = 12
        Me.SheetView1.RowCount = 1
        Me.SheetView1.ColumnHeader.Cells.Get(0, 0).Value = "Name of the shareholder"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 1).Value = "Residential status in India"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 2).Value = "Type of share"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 3).Value = "PAN"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 4).Value = "Number of shares held"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 5).Value = "Face value per share"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 6).Value = "Issue Price per share"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 7).Value = "Amount received"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 8).Value = "Date of acquisition"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 9).Value = "Date on which cease to be shareholder"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 10).Value = "Mode of cessation"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 11).Value = "In case of transfer, PAN of the new shareholder"
        CType(Me.SheetView1.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.SheetView1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.SheetView1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.SheetView1.ColumnHeader.Rows.Get(0).Height = 51.0!
        CType(Me.SheetView1.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.SheetView1.Columns.Get(0).CellType = TextCellType12
        Me.SheetView1.Columns.Get(0).Label = "Name of the shareholder"
        Me.SheetView1.Columns.Get(0).Width = 153.0!
        ComboBoxCellType16.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType16.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
        ComboBoxCellType16.ItemData = New String() {"RES", "NRI", "NOR"}
        ComboBoxCellType16.Items = New String() {"Resident", "Non Resident", "Resident but not Ordinarily resident"}
        Me.SheetView1.Columns.Get(1).CellType = ComboBoxCellType16
        Me.SheetView1.Columns.Get(1).Label = "Residential status in India"
        Me.SheetView1.Columns.Get(1).Width = 115.0!
        ComboBoxCellType17.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType17.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
        ComboBoxCellType17.ItemData = New String() {"ES", "PS", "RS", "SS", "BS"}
        ComboBoxCellType17.Items = New String() {"Equity Shares", "Preference Shares", "Rights Shares", "Sweat Equity Shares", "Bonus Shares"}
        Me.SheetView1.Columns.Get(2).CellType = ComboBoxCellType17
        Me.SheetView1.Columns.Get(2).Label = "Type of share"
        Me.SheetView1.Columns.Get(2).Width = 126.0!
        MaskCellType14.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType14.Mask = "UUUUU####U"
        Me.SheetView1.Columns.Get(3).CellType = MaskCellType14
        Me.SheetView1.Columns.Get(3).Label = "PAN"
        Me.SheetView1.Columns.Get(3).Width = 80.0!
        NumberCellType26.DecimalPlaces = 0
        NumberCellType26.MaximumValue = 99999999999999.0R
        NumberCellType26.MinimumValue = 0R
        Me.SheetView1.Columns.Get(4).CellType = NumberCellType26
        Me.SheetView1.Columns.Get(4).Label = "Number of shares held"
        Me.SheetView1.Columns.Get(4).Width = 111.0!
        NumberCellType27.DecimalPlaces = 0
        NumberCellType27.MaximumValue = 99999999999999.0R
        NumberCellType27.MinimumValue = 0R
        Me.SheetView1.Columns.Get(5).CellType = NumberCellType27
        Me.SheetView1.Columns.Get(5).Label = "Face value per share"
        Me.SheetView1.Columns.Get(5).Width = 105.0!
        NumberCellType28.DecimalPlaces = 0
        NumberCellType28.MaximumValue = 99999999999999.0R
        NumberCellType28.MinimumValue = 0R
        Me.SheetView1.Columns.Get(6).CellType = NumberCellType28
        Me.SheetView1.Columns.Get(6).Label = "Issue Price per share"
        Me.SheetView1.Columns.Get(6).Width = 93.0!
        NumberCellType29.DecimalPlaces = 0
        NumberCellType29.MaximumValue = 99999999999999.0R
        NumberCellType29.MinimumValue = 0R
        Me.SheetView1.Columns.Get(7).CellType = NumberCellType29
        Me.SheetView1.Columns.Get(7).Label = "Amount received"
        Me.SheetView1.Columns.Get(7).Width = 94.0!
        MaskCellType15.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType15.Mask = "##/##/####"
        Me.SheetView1.Columns.Get(8).CellType = MaskCellType15
        Me.SheetView1.Columns.Get(8).Label = "Date of acquisition"
        Me.SheetView1.Columns.Get(8).Width = 74.0!
        MaskCellType16.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType16.Mask = "##/##/####"
        Me.SheetView1.Columns.Get(9).CellType = MaskCellType16
        Me.SheetView1.Columns.Get(9).Label = "Date on which cease to be shareholder"
        Me.SheetView1.Columns.Get(9).Width = 104.0!
        ComboBoxCellType18.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType18.ItemData = New String() {"TS", "RR"}
        ComboBoxCellType18.Items = New String() {"Transfer/Sale", "Relinquishment of rights"}
        Me.SheetView1.Columns.Get(10).CellType = ComboBoxCellType18
        Me.SheetView1.Columns.Get(10).Label = "Mode of cessation"
        MaskCellType17.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType17.Mask = "UUUUU####U"
        Me.SheetView1.Columns.Get(11).CellType = MaskCellType17
        Me.SheetView1.Columns.Get(11).Label = "In case of transfer, PAN of the new shareholder"
        Me.SheetView1.Columns.Get(11).Width = 91.0!
        Me.SheetView1.DefaultStyleName = "Text407"
        Me.SheetView1.Protect = False
        CType(Me.SheetView1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.SheetView1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.SheetView1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.SheetView1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.SheetView1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.SheetView1.SheetCornerStyle.Parent = "CornerDefault"
        Me.SheetView1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 330)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.Label1.Size = New System.Drawing.Size(910, 19)
        Me.Label1.TabIndex = 337
        Me.Label1.Text = "C. Details of shareholders who is not a shareholder at the end of the previous ye" & _
    "ar but was a shareholder at any time during the previous year"
        '
        'FpSpread2
        '
        Me.FpSpread2.About = "3.0.2004.2005"
        Me.FpSpread2.AccessibleDescription = "sprDtlsEquityShareEndPrvYr, Sheet1, Row 0, Column 0, "
        Me.FpSpread2.BackColor = System.Drawing.Color.Transparent
        Me.FpSpread2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FpSpread2.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.FpSpread2.EditModeReplace = True
        Me.FpSpread2.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.FpSpread2.Location = New System.Drawing.Point(17, 208)
        Me.FpSpread2.Name = "FpSpread2"
        NamedStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle15.Parent = "DataAreaDefault"
        NamedStyle16.BackColor = System.Drawing.Color.White
        TextCellType13.MaxLength = 60
        NamedStyle16.CellType = TextCellType13
        NamedStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle16.Parent = "DataAreaDefault"
        TextCellType14.MaxLength = 60
        NamedStyle17.CellType = TextCellType14
        NamedStyle17.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle17.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType30.DecimalPlaces = 0
        NumberCellType30.DecimalSeparator = "."
        NumberCellType30.MaximumValue = 999999999999.0R
        NumberCellType30.MinimumValue = 0R
        NumberCellType30.Separator = ","
        NamedStyle18.CellType = NumberCellType30
        NamedStyle18.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle18.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread2.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle15, NamedStyle16, NamedStyle17, NamedStyle18})
        Me.FpSpread2.RetainSelectionBlock = False
        Me.FpSpread2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FpSpread2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SheetView2})
        Me.FpSpread2.Size = New System.Drawing.Size(906, 110)
        Me.FpSpread2.TabIndex = 336
        Me.FpSpread2.TabStripRatio = 0.6R
        TipAppearance9.BackColor = System.Drawing.SystemColors.Info
        TipAppearance9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance9.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpSpread2.TextTipAppearance = TipAppearance9
        Me.FpSpread2.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.FpSpread2.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'SheetView2
        '
        Me.SheetView2.Reset()
        Me.SheetView2.SheetName = "Sheet1"
        Me.SheetView2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SheetView2.ColumnCount = 10
        Me.SheetView2.RowCount = 1
        Me.SheetView2.ColumnHeader.Cells.Get(0, 0).Value = "Name of the applicant"
        Me.SheetView2.ColumnHeader.Cells.Get(0, 1).Value = "Residential status in India"
        Me.SheetView2.ColumnHeader.Cells.Get(0, 2).Value = "Type of share"
        Me.SheetView2.ColumnHeader.Cells.Get(0, 3).Value = "Description"
        Me.SheetView2.ColumnHeader.Cells.Get(0, 4).Value = "PAN"
        Me.SheetView2.ColumnHeader.Cells.Get(0, 5).Value = "Date of application"
        Me.SheetView2.ColumnHeader.Cells.Get(0, 6).Value = "Number of shares applied for"
        Me.SheetView2.ColumnHeader.Cells.Get(0, 7).Value = "Application money received"
        Me.SheetView2.ColumnHeader.Cells.Get(0, 8).Value = "Face value per share"
        Me.SheetView2.ColumnHeader.Cells.Get(0, 9).Value = "Proposed issue price"
        CType(Me.SheetView2.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.SheetView2.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.SheetView2.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.SheetView2.ColumnHeader.Rows.Get(0).Height = 51.0!
        CType(Me.SheetView2.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.SheetView2.Columns.Get(0).CellType = TextCellType15
        Me.SheetView2.Columns.Get(0).Label = "Name of the applicant"
        Me.SheetView2.Columns.Get(0).Width = 153.0!
        ComboBoxCellType19.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType19.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
        ComboBoxCellType19.ItemData = New String() {"RES", "NRI", "NOR"}
        ComboBoxCellType19.Items = New String() {"Resident", "Non Resident", "Resident but not Ordinarily resident"}
        Me.SheetView2.Columns.Get(1).CellType = ComboBoxCellType19
        Me.SheetView2.Columns.Get(1).Label = "Residential status in India"
        Me.SheetView2.Columns.Get(1).Width = 103.0!
        ComboBoxCellType20.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType20.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
        ComboBoxCellType20.ItemData = New String() {"ES", "PS", "RS", "SS", "BS", "OT"}
        ComboBoxCellType20.Items = New String() {"Equity Shares", "Preference Shares", "Rights Shares", "Sweat Equity Shares", "Bonus Shares", "Others"}
        Me.SheetView2.Columns.Get(2).CellType = ComboBoxCellType20
        Me.SheetView2.Columns.Get(2).Label = "Type of share"
        Me.SheetView2.Columns.Get(2).Width = 126.0!
        Me.SheetView2.Columns.Get(3).CellType = TextCellType16
        Me.SheetView2.Columns.Get(3).Label = "Description"
        Me.SheetView2.Columns.Get(3).Width = 111.0!
        MaskCellType18.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType18.Mask = "UUUUU####U"
        Me.SheetView2.Columns.Get(4).CellType = MaskCellType18
        Me.SheetView2.Columns.Get(4).Label = "PAN"
        Me.SheetView2.Columns.Get(4).Width = 88.0!
        MaskCellType19.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType19.Mask = "##/##/####"
        Me.SheetView2.Columns.Get(5).CellType = MaskCellType19
        Me.SheetView2.Columns.Get(5).Label = "Date of application"
        Me.SheetView2.Columns.Get(5).Width = 135.0!
        NumberCellType31.DecimalPlaces = 0
        NumberCellType31.MaximumValue = 99999999999999.0R
        NumberCellType31.MinimumValue = 0R
        Me.SheetView2.Columns.Get(6).CellType = NumberCellType31
        Me.SheetView2.Columns.Get(6).Label = "Number of shares applied for"
        Me.SheetView2.Columns.Get(6).Width = 93.0!
        NumberCellType32.DecimalPlaces = 0
        NumberCellType32.MaximumValue = 99999999999999.0R
        NumberCellType32.MinimumValue = 0R
        Me.SheetView2.Columns.Get(7).CellType = NumberCellType32
        Me.SheetView2.Columns.Get(7).Label = "Application money received"
        Me.SheetView2.Columns.Get(7).Width = 94.0!
        NumberCellType33.DecimalPlaces = 0
        NumberCellType33.MaximumValue = 99999999999999.0R
        NumberCellType33.MinimumValue = 0R
        Me.SheetView2.Columns.Get(8).CellType = NumberCellType33
        Me.SheetView2.Columns.Get(8).Label = "Face value per share"
        Me.SheetView2.Columns.Get(8).Width = 99.0!
        NumberCellType34.DecimalPlaces = 0
        NumberCellType34.MaximumValue = 99999999999999.0R
        NumberCellType34.MinimumValue = 0R
        Me.SheetView2.Columns.Get(9).CellType = NumberCellType34
        Me.SheetView2.Columns.Get(9).Label = "Proposed issue price"
        Me.SheetView2.Columns.Get(9).Width = 104.0!
        Me.SheetView2.DefaultStyleName = "Text407"
        Me.SheetView2.Protect = False
        CType(Me.SheetView2.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.SheetView2.RowHeader.Columns.Get(0).Width = 21.0!
        Me.SheetView2.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.SheetView2.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.SheetView2.Rows.Get(0).Height = 27.0!
        Me.SheetView2.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.SheetView2.SheetCornerStyle.Parent = "CornerDefault"
        Me.SheetView2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(14, 180)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.Label2.Size = New System.Drawing.Size(609, 19)
        Me.Label2.TabIndex = 335
        Me.Label2.Text = "B.  Details of equity share application money pending allotment at the end of the" & _
    " previous year"
        '
        'FpSpread3
        '
        Me.FpSpread3.About = "3.0.2004.2005"
        Me.FpSpread3.AccessibleDescription = "sprDtlsSHEndPreviousYearUC, Sheet1, Row 0, Column 0, "
        Me.FpSpread3.BackColor = System.Drawing.Color.Transparent
        Me.FpSpread3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FpSpread3.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.FpSpread3.EditModeReplace = True
        Me.FpSpread3.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.FpSpread3.Location = New System.Drawing.Point(17, 34)
        Me.FpSpread3.Name = "FpSpread3"
        NamedStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle19.Parent = "DataAreaDefault"
        NamedStyle20.BackColor = System.Drawing.Color.White
        TextCellType17.MaxLength = 60
        NamedStyle20.CellType = TextCellType17
        NamedStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle20.Parent = "DataAreaDefault"
        TextCellType18.MaxLength = 60
        NamedStyle21.CellType = TextCellType18
        NamedStyle21.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle21.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType35.DecimalPlaces = 0
        NumberCellType35.DecimalSeparator = "."
        NumberCellType35.MaximumValue = 999999999999.0R
        NumberCellType35.MinimumValue = 0R
        NumberCellType35.Separator = ","
        NamedStyle22.CellType = NumberCellType35
        NamedStyle22.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle22.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread3.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle19, NamedStyle20, NamedStyle21, NamedStyle22})
        Me.FpSpread3.RetainSelectionBlock = False
        Me.FpSpread3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FpSpread3.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SheetView3})
        Me.FpSpread3.Size = New System.Drawing.Size(906, 135)
        Me.FpSpread3.TabIndex = 334
        Me.FpSpread3.TabStripRatio = 0.6R
        TipAppearance10.BackColor = System.Drawing.SystemColors.Info
        TipAppearance10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance10.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpSpread3.TextTipAppearance = TipAppearance10
        Me.FpSpread3.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.FpSpread3.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'SheetView3
        '
        Me.SheetView3.Reset()
        Me.SheetView3.SheetName = "Sheet1"
        Me.SheetView3.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SheetView3.ColumnCount = 9
        Me.SheetView3.RowCount = 1
        Me.SheetView3.ColumnHeader.Cells.Get(0, 0).Value = "Name of the Share Holder"
        Me.SheetView3.ColumnHeader.Cells.Get(0, 1).Value = "Residential status in India"
        Me.SheetView3.ColumnHeader.Cells.Get(0, 2).Value = "Type of share"
        Me.SheetView3.ColumnHeader.Cells.Get(0, 3).Value = "PAN"
        Me.SheetView3.ColumnHeader.Cells.Get(0, 4).Value = "Date of acquisition"
        Me.SheetView3.ColumnHeader.Cells.Get(0, 5).Value = "Number of shares held"
        Me.SheetView3.ColumnHeader.Cells.Get(0, 6).Value = "Face value per share"
        Me.SheetView3.ColumnHeader.Cells.Get(0, 7).Value = "Issue Price per share"
        Me.SheetView3.ColumnHeader.Cells.Get(0, 8).Value = "Amount received"
        CType(Me.SheetView3.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.SheetView3.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.SheetView3.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.SheetView3.ColumnHeader.Rows.Get(0).Height = 51.0!
        CType(Me.SheetView3.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.SheetView3.Columns.Get(0).Label = "Name of the Share Holder"
        Me.SheetView3.Columns.Get(0).Width = 153.0!
        ComboBoxCellType21.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType21.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
        ComboBoxCellType21.ItemData = New String() {"RES", "NRI", "NOR"}
        ComboBoxCellType21.Items = New String() {"Resident", "Non Resident", "Resident but not Ordinarily resident"}
        Me.SheetView3.Columns.Get(1).CellType = ComboBoxCellType21
        Me.SheetView3.Columns.Get(1).Label = "Residential status in India"
        Me.SheetView3.Columns.Get(1).Width = 171.0!
        ComboBoxCellType22.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType22.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
        ComboBoxCellType22.ItemData = New String() {"ES", "PS", "RS", "SS", "BS"}
        ComboBoxCellType22.Items = New String() {"Equity Shares", "Preference Shares", "Rights Shares", "Sweat Equity Shares", "Bonus Shares"}
        Me.SheetView3.Columns.Get(2).CellType = ComboBoxCellType22
        Me.SheetView3.Columns.Get(2).Label = "Type of share"
        Me.SheetView3.Columns.Get(2).Width = 126.0!
        MaskCellType20.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType20.Mask = "UUUUU####U"
        Me.SheetView3.Columns.Get(3).CellType = MaskCellType20
        Me.SheetView3.Columns.Get(3).Label = "PAN"
        Me.SheetView3.Columns.Get(3).Width = 80.0!
        MaskCellType21.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType21.Mask = "##/##/####"
        Me.SheetView3.Columns.Get(4).CellType = MaskCellType21
        Me.SheetView3.Columns.Get(4).Label = "Date of acquisition"
        Me.SheetView3.Columns.Get(4).Width = 111.0!
        NumberCellType36.DecimalPlaces = 0
        NumberCellType36.MaximumValue = 99999999999999.0R
        NumberCellType36.MinimumValue = 0R
        Me.SheetView3.Columns.Get(5).CellType = NumberCellType36
        Me.SheetView3.Columns.Get(5).Label = "Number of shares held"
        Me.SheetView3.Columns.Get(5).Width = 135.0!
        NumberCellType37.DecimalPlaces = 0
        NumberCellType37.MaximumValue = 99999999999999.0R
        NumberCellType37.MinimumValue = 0R
        Me.SheetView3.Columns.Get(6).CellType = NumberCellType37
        Me.SheetView3.Columns.Get(6).Label = "Face value per share"
        Me.SheetView3.Columns.Get(6).Width = 93.0!
    End Sub

End Class
