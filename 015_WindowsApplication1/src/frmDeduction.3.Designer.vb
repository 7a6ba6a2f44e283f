Partial Class frmDeduction
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim CellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim CellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim CellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim CellType18 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType20 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim CellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType23 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Me.sprBfLosses_Sheet1.Cells.Get(19, 12).Value = 0.0R
        Me.sprBfLosses_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "  "
        Me.sprBfLosses_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "8th"
        Me.sprBfLosses_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "7th"
        Me.sprBfLosses_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "6th"
        Me.sprBfLosses_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "5th"
        Me.sprBfLosses_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "4th"
        Me.sprBfLosses_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "3rd"
        Me.sprBfLosses_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "2nd"
        Me.sprBfLosses_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "1st"
        Me.sprBfLosses_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Total"
        Me.sprBfLosses_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Amount Set off Against Current Years Income"
        Me.sprBfLosses_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Preceding Years Losses C/F"
        Me.sprBfLosses_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "Current Year Losses to be C/F"
        Me.sprBfLosses_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprBfLosses_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBfLosses_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprBfLosses_Sheet1.ColumnHeader.Rows.Get(0).Height = 40.0!
        Me.sprBfLosses_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprBfLosses_Sheet1.Columns.Get(0).CellType = CellType1
        Me.sprBfLosses_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBfLosses_Sheet1.Columns.Get(0).Label = "  "
        Me.sprBfLosses_Sheet1.Columns.Get(0).Locked = True
        Me.sprBfLosses_Sheet1.Columns.Get(0).Width = 211.0!
        Me.sprBfLosses_Sheet1.Columns.Get(1).Label = "8th"
        Me.sprBfLosses_Sheet1.Columns.Get(1).Width = 86.0!
        Me.sprBfLosses_Sheet1.Columns.Get(2).Label = "7th"
        Me.sprBfLosses_Sheet1.Columns.Get(2).Width = 86.0!
        Me.sprBfLosses_Sheet1.Columns.Get(3).Label = "6th"
        Me.sprBfLosses_Sheet1.Columns.Get(3).Width = 86.0!
        Me.sprBfLosses_Sheet1.Columns.Get(4).Label = "5th"
        Me.sprBfLosses_Sheet1.Columns.Get(4).Width = 86.0!
        Me.sprBfLosses_Sheet1.Columns.Get(5).Label = "4th"
        Me.sprBfLosses_Sheet1.Columns.Get(5).Width = 86.0!
        Me.sprBfLosses_Sheet1.Columns.Get(6).Label = "3rd"
        Me.sprBfLosses_Sheet1.Columns.Get(6).Width = 86.0!
        Me.sprBfLosses_Sheet1.Columns.Get(7).Label = "2nd"
        Me.sprBfLosses_Sheet1.Columns.Get(7).Width = 86.0!
        Me.sprBfLosses_Sheet1.Columns.Get(8).Label = "1st"
        Me.sprBfLosses_Sheet1.Columns.Get(8).Width = 86.0!
        Me.sprBfLosses_Sheet1.Columns.Get(9).BackColor = System.Drawing.Color.Transparent
        Me.sprBfLosses_Sheet1.Columns.Get(9).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBfLosses_Sheet1.Columns.Get(9).Label = "Total"
        Me.sprBfLosses_Sheet1.Columns.Get(9).Locked = True
        Me.sprBfLosses_Sheet1.Columns.Get(9).Width = 86.0!
        Me.sprBfLosses_Sheet1.Columns.Get(10).BackColor = System.Drawing.Color.Transparent
        Me.sprBfLosses_Sheet1.Columns.Get(10).Label = "Amount Set off Against Current Years Income"
        Me.sprBfLosses_Sheet1.Columns.Get(10).Width = 98.0!
        Me.sprBfLosses_Sheet1.Columns.Get(11).BackColor = System.Drawing.Color.Transparent
        Me.sprBfLosses_Sheet1.Columns.Get(11).Label = "Preceding Years Losses C/F"
        Me.sprBfLosses_Sheet1.Columns.Get(11).Width = 86.0!
        Me.sprBfLosses_Sheet1.Columns.Get(12).Label = "Current Year Losses to be C/F"
        Me.sprBfLosses_Sheet1.Columns.Get(12).Width = 86.0!
        Me.sprBfLosses_Sheet1.FrozenColumnCount = 1
        Me.sprBfLosses_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprBfLosses_Sheet1.PrintInfo.Footer = ""
        Me.sprBfLosses_Sheet1.PrintInfo.Header = ""
        Me.sprBfLosses_Sheet1.PrintInfo.JobName = ""
        Me.sprBfLosses_Sheet1.PrintInfo.Printer = ""
        CType(Me.sprBfLosses_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprBfLosses_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprBfLosses_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprBfLosses_Sheet1.Rows.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprBfLosses_Sheet1.Rows.Get(6).BackColor = System.Drawing.Color.Transparent
        Me.sprBfLosses_Sheet1.Rows.Get(6).Locked = False
        Me.sprBfLosses_Sheet1.Rows.Get(7).BackColor = System.Drawing.Color.Transparent
        Me.sprBfLosses_Sheet1.Rows.Get(7).Locked = False
        CellType2.DecimalPlaces = 0
        CellType2.MaximumValue = 99999999999999.0R
        CellType2.MinimumValue = -99999999999999.0R
        Me.sprBfLosses_Sheet1.Rows.Get(14).CellType = CellType2
        CellType3.DecimalPlaces = 0
        CellType3.MaximumValue = 99999999999999.0R
        CellType3.MinimumValue = -99999999999999.0R
        Me.sprBfLosses_Sheet1.Rows.Get(15).CellType = CellType3
        CellType4.DecimalPlaces = 0
        CellType4.MaximumValue = 99999999999999.0R
        CellType4.MinimumValue = -99999999999999.0R
        Me.sprBfLosses_Sheet1.Rows.Get(16).CellType = CellType4
        Me.sprBfLosses_Sheet1.Rows.Get(17).BackColor = System.Drawing.Color.Transparent
        Me.sprBfLosses_Sheet1.Rows.Get(17).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBfLosses_Sheet1.Rows.Get(19).BackColor = System.Drawing.Color.Transparent
        Me.sprBfLosses_Sheet1.Rows.Get(19).Locked = True
        Me.sprBfLosses_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.sprBfLosses_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprBfLosses_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprBfLosses_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprBfLosses.SetViewportLeftColumn(0, 0, 1)
        Me.sprBfLosses.SetActiveViewport(0, 0, -1)
        '
        'sprPrevLossSetOff
        '
        Me.sprPrevLossSetOff.About = "3.0.2004.2005"
        Me.sprPrevLossSetOff.AccessibleDescription = "sprPrevLossSetOff, Sheet1, Row 0, Column 0, "
        Me.sprPrevLossSetOff.BackColor = System.Drawing.Color.Transparent
        Me.sprPrevLossSetOff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprPrevLossSetOff.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprPrevLossSetOff.EditModeReplace = True
        Me.sprPrevLossSetOff.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprPrevLossSetOff.Location = New System.Drawing.Point(0, 33)
        Me.sprPrevLossSetOff.Margin = New System.Windows.Forms.Padding(4)
        Me.sprPrevLossSetOff.Name = "sprPrevLossSetOff"
        Me.sprPrevLossSetOff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprPrevLossSetOff.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPrevLossSetOff_Sheet1})
        Me.sprPrevLossSetOff.Size = New System.Drawing.Size(1200, 365)
        Me.sprPrevLossSetOff.TabIndex = 2
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprPrevLossSetOff.TextTipAppearance = TipAppearance1
        Me.sprPrevLossSetOff.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprPrevLossSetOff.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprPrevLossSetOff_Sheet1
        '
        Me.sprPrevLossSetOff_Sheet1.Reset()
        Me.sprPrevLossSetOff_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprPrevLossSetOff_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprPrevLossSetOff_Sheet1.ColumnCount = 8
        Me.sprPrevLossSetOff_Sheet1.RowCount = 13
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(0, 0).Value = "House Property"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(0, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(0, 5).Value = 0.0R
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(1, 0).Value = "Business/Profession"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(1, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(1, 5).Value = 0.0R
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(2, 0).Value = "Speculation Business"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(2, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(2, 5).Value = 0.0R
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(3, 0).Value = "STCG Taxable @ 15 %"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(3, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(3, 5).Value = 0.0R
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(4, 0).Value = "STCG Taxable @ 30%"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(4, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(4, 5).Value = 0.0R
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(5, 0).Value = "STCG Taxable @ Normal Rates"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(5, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(5, 5).Value = 0.0R
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(6, 0).Value = "LTCG Taxable @10%"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(6, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(6, 5).Value = 0.0R
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(7, 0).Value = "LTCG Taxable @20%"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(7, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(7, 5).Value = 0.0R
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(8, 0).Value = "Other Source"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(8, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(8, 5).Value = 0.0R
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(9, 0).Value = "Owning Race Horses"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(9, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(9, 5).Value = 0.0R
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(10, 0).Value = "Specified Business"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(10, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(10, 5).Value = 0.0R
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(11, 0).ForeColor = System.Drawing.Color.Maroon
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(11, 0).Value = "STCG Taxable @ 20%"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(11, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(11, 5).Value = 0.0R
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(12, 0).ForeColor = System.Drawing.Color.Maroon
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(12, 0).Value = "LTCG Taxable @12.5%"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(12, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(12, 5).Value = 0.0R
        Me.sprPrevLossSetOff_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Source of Income"
        Me.sprPrevLossSetOff_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Income after set off of Current Year Losses"
        Me.sprPrevLossSetOff_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "B/F Loss Set off"
        Me.sprPrevLossSetOff_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "B/F Depreciation Set off"
        Me.sprPrevLossSetOff_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "B/F Allowances u/s 35(4) Set off"
        Me.sprPrevLossSetOff_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Current Year Income After Set off"
        Me.sprPrevLossSetOff_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "STCG SettOF against LTCG"
        Me.sprPrevLossSetOff_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "LTCG Setoff against LTCG"
        Me.sprPrevLossSetOff_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPrevLossSetOff_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprPrevLossSetOff_Sheet1.ColumnHeader.Rows.Get(0).Height = 28.0!
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(0).CellType = CellType5
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(0).Label = "Source of Income"
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(0).Locked = True
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(0).Width = 211.0!
        CellType6.DecimalPlaces = 0
        CellType6.MaximumValue = 99999999999999.0R
        CellType6.MinimumValue = -99999999999999.0R
        CellType6.ShowSeparator = True
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(1).CellType = CellType6
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(1).Label = "Income after set off of Current Year Losses"
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(1).Locked = True
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(1).Width = 120.0!
        CellType7.DecimalPlaces = 0
        CellType7.MaximumValue = 99999999999999.0R
        CellType7.MinimumValue = -99999999999999.0R
        CellType7.ShowSeparator = True
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(2).CellType = CellType7
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(2).Label = "B/F Loss Set off"
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(2).Width = 120.0!
        CellType8.DecimalPlaces = 0
        CellType8.MaximumValue = 99999999999999.0R
        CellType8.MinimumValue = -99999999999999.0R
        CellType8.ShowSeparator = True
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(3).CellType = CellType8
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(3).Label = "B/F Depreciation Set off"
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(3).Width = 120.0!
        CellType9.DecimalPlaces = 0
        CellType9.MaximumValue = 99999999999999.0R
        CellType9.MinimumValue = -99999999999999.0R
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(4).CellType = CellType9
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(4).Label = "B/F Allowances u/s 35(4) Set off"
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(4).Width = 118.0!
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.Transparent
        CellType10.DecimalPlaces = 0
        CellType10.MaximumValue = 99999999999999.0R
        CellType10.MinimumValue = -99999999999999.0R
        CellType10.ShowSeparator = True
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(5).CellType = CellType10
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(5).Label = "Current Year Income After Set off"
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(5).Width = 135.0!
        CellType11.DecimalPlaces = 0
        CellType11.MaximumValue = 99999999999999.0R
        CellType11.MinimumValue = -99999999999999.0R
        CellType11.ShowSeparator = True
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(6).CellType = CellType11
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(6).Label = "STCG SettOF against LTCG"
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(6).Locked = True
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(6).Width = 120.0!
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(7).Label = "LTCG Setoff against LTCG"
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(7).Locked = True
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(7).Width = 142.0!
        Me.sprPrevLossSetOff_Sheet1.FrozenColumnCount = 1
        Me.sprPrevLossSetOff_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprPrevLossSetOff_Sheet1.LockBackColor = System.Drawing.Color.Transparent
        CType(Me.sprPrevLossSetOff_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprPrevLossSetOff_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPrevLossSetOff_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprPrevLossSetOff_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPrevLossSetOff_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprPrevLossSetOff_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprPrevLossSetOff.SetViewportLeftColumn(0, 0, 1)
        Me.sprPrevLossSetOff.SetActiveViewport(0, 0, -1)
        '
        'btnCopyLoss
        '
        Me.btnCopyLoss.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCopyLoss.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopyLoss.Location = New System.Drawing.Point(47, 856)
        Me.btnCopyLoss.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCopyLoss.Name = "btnCopyLoss"
        Me.btnCopyLoss.Size = New System.Drawing.Size(224, 28)
        Me.btnCopyLoss.TabIndex = 10
        Me.btnCopyLoss.Text = "Copy Loss From Previous year"
        Me.ToolTip1.SetToolTip(Me.btnCopyLoss, "Copy Loss from Previous Year")
        Me.btnCopyLoss.UseVisualStyleBackColor = True
        '
        'chkAutoBFSetOff
        '
        Me.chkAutoBFSetOff.AutoSize = True
        Me.chkAutoBFSetOff.Checked = True
        Me.chkAutoBFSetOff.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoBFSetOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoBFSetOff.Location = New System.Drawing.Point(8, 9)
        Me.chkAutoBFSetOff.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAutoBFSetOff.Name = "chkAutoBFSetOff"
        Me.chkAutoBFSetOff.Size = New System.Drawing.Size(435, 21)
        Me.chkAutoBFSetOff.TabIndex = 1
        Me.chkAutoBFSetOff.Text = "A&uto Set off of Brought Forward Losses (Previous Year)"
        Me.chkAutoBFSetOff.UseVisualStyleBackColor = True
        '
        'txtGrossTotalIncome
        '
        Me.txtGrossTotalIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGrossTotalIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrossTotalIncome.Location = New System.Drawing.Point(1092, 375)
        Me.txtGrossTotalIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGrossTotalIncome.Name = "txtGrossTotalIncome"
        Me.txtGrossTotalIncome.ReadOnly = True
        Me.txtGrossTotalIncome.Size = New System.Drawing.Size(113, 23)
        Me.txtGrossTotalIncome.TabIndex = 13
        Me.txtGrossTotalIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOtherLossCF
        '
        Me.txtOtherLossCF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOtherLossCF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherLossCF.Location = New System.Drawing.Point(861, 375)
        Me.txtOtherLossCF.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOtherLossCF.Name = "txtOtherLossCF"
        Me.txtOtherLossCF.ReadOnly = True
        Me.txtOtherLossCF.Size = New System.Drawing.Size(113, 23)
        Me.txtOtherLossCF.TabIndex = 12
        Me.txtOtherLossCF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBussLossCF
        '
        Me.txtBussLossCF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBussLossCF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBussLossCF.Location = New System.Drawing.Point(687, 375)
        Me.txtBussLossCF.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBussLossCF.Name = "txtBussLossCF"
        Me.txtBussLossCF.ReadOnly = True
        Me.txtBussLossCF.Size = New System.Drawing.Size(113, 23)
        Me.txtBussLossCF.TabIndex = 11
        Me.txtBussLossCF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHPLossCF
        '
        Me.txtHPLossCF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHPLossCF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHPLossCF.Location = New System.Drawing.Point(511, 375)
        Me.txtHPLossCF.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHPLossCF.Name = "txtHPLossCF"
        Me.txtHPLossCF.ReadOnly = True
        Me.txtHPLossCF.Size = New System.Drawing.Size(113, 23)
        Me.txtHPLossCF.TabIndex = 10
        Me.txtHPLossCF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(269, 380)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(222, 17)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Losses to be Carried Forward"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(337, 10)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(140, 17)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Current Year Loss"
        '
        'txtOtherLoss
        '
        Me.txtOtherLoss.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOtherLoss.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherLoss.Location = New System.Drawing.Point(901, 4)
        Me.txtOtherLoss.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOtherLoss.Name = "txtOtherLoss"
        Me.txtOtherLoss.Size = New System.Drawing.Size(133, 23)
        Me.txtOtherLoss.TabIndex = 7
        Me.txtOtherLoss.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBussLoss
        '
        Me.txtBussLoss.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBussLoss.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBussLoss.Location = New System.Drawing.Point(717, 4)
        Me.txtBussLoss.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBussLoss.Name = "txtBussLoss"
        Me.txtBussLoss.Size = New System.Drawing.Size(133, 23)
        Me.txtBussLoss.TabIndex = 6
        Me.txtBussLoss.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHPLoss
        '
        Me.txtHPLoss.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHPLoss.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHPLoss.Location = New System.Drawing.Point(539, 5)
        Me.txtHPLoss.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHPLoss.Name = "txtHPLoss"
        Me.txtHPLoss.Size = New System.Drawing.Size(133, 23)
        Me.txtHPLoss.TabIndex = 5
        Me.txtHPLoss.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtHPLoss, "Set off loss under 'Income from House Property' shall be restricted to Rs. 2 lakh" & _
        " with effect from AY 2018-19.[Sec. 71(3A)]")
        '
        'sprCurrLosses
        '
        Me.sprCurrLosses.About = "3.0.2004.2005"
        Me.sprCurrLosses.AccessibleDescription = "sprCurrLosses, Sheet1, Row 0, Column 0, Salaries"
        Me.sprCurrLosses.BackColor = System.Drawing.Color.Transparent
        Me.sprCurrLosses.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprCurrLosses.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprCurrLosses.EditModeReplace = True
        Me.sprCurrLosses.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprCurrLosses.Location = New System.Drawing.Point(32, 32)
        Me.sprCurrLosses.Margin = New System.Windows.Forms.Padding(4)
        Me.sprCurrLosses.Name = "sprCurrLosses"
        Me.sprCurrLosses.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprCurrLosses.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCurrLosses_Sheet1})
        Me.sprCurrLosses.Size = New System.Drawing.Size(1217, 340)
        Me.sprCurrLosses.TabIndex = 4
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprCurrLosses.TextTipAppearance = TipAppearance2
        Me.sprCurrLosses.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprCurrLosses.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprCurrLosses_Sheet1
        '
        Me.sprCurrLosses_Sheet1.Reset()
        Me.sprCurrLosses_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprCurrLosses_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprCurrLosses_Sheet1.ColumnCount = 6
        Me.sprCurrLosses_Sheet1.RowCount = 14
        Me.sprCurrLosses_Sheet1.Cells.Get(0, 0).Value = "Salaries"
        Me.sprCurrLosses_Sheet1.Cells.Get(0, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprCurrLosses_Sheet1.Cells.Get(0, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLosses_Sheet1.Cells.Get(0, 5).Value = 0.0R
        Me.sprCurrLosses_Sheet1.Cells.Get(1, 0).Value = "House Property"
        Me.sprCurrLosses_Sheet1.Cells.Get(1, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprCurrLosses_Sheet1.Cells.Get(1, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLosses_Sheet1.Cells.Get(1, 5).Value = 0.0R
        Me.sprCurrLosses_Sheet1.Cells.Get(2, 0).Value = "Business/Profession"
        Me.sprCurrLosses_Sheet1.Cells.Get(2, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprCurrLosses_Sheet1.Cells.Get(2, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLosses_Sheet1.Cells.Get(2, 5).Value = 0.0R
        Me.sprCurrLosses_Sheet1.Cells.Get(3, 0).Value = "Speculation Business"
        Me.sprCurrLosses_Sheet1.Cells.Get(3, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLosses_Sheet1.Cells.Get(3, 5).Value = 0.0R
        Me.sprCurrLosses_Sheet1.Cells.Get(4, 0).Value = "STCG Taxable @ 15 %"
        Me.sprCurrLosses_Sheet1.Cells.Get(4, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLosses_Sheet1.Cells.Get(4, 5).Value = 0.0R
        Me.sprCurrLosses_Sheet1.Cells.Get(5, 0).Value = "STCG Taxable @ 30%"
        Me.sprCurrLosses_Sheet1.Cells.Get(5, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLosses_Sheet1.Cells.Get(5, 5).Value = 0.0R
        Me.sprCurrLosses_Sheet1.Cells.Get(6, 0).Value = "STCG Taxable @ Normal Rates"
        Me.sprCurrLosses_Sheet1.Cells.Get(6, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLosses_Sheet1.Cells.Get(6, 5).Value = 0.0R
        Me.sprCurrLosses_Sheet1.Cells.Get(7, 0).Value = "LTCG Taxable @10%"
        Me.sprCurrLosses_Sheet1.Cells.Get(7, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLosses_Sheet1.Cells.Get(7, 5).Value = 0.0R
        Me.sprCurrLosses_Sheet1.Cells.Get(8, 0).Value = "LTCG Taxable @20%"
        Me.sprCurrLosses_Sheet1.Cells.Get(8, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLosses_Sheet1.Cells.Get(8, 5).Value = 0.0R
        Me.sprCurrLosses_Sheet1.Cells.Get(9, 0).Value = "Other Source"
        Me.sprCurrLosses_Sheet1.Cells.Get(9, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprCurrLosses_Sheet1.Cells.Get(9, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLosses_Sheet1.Cells.Get(9, 5).Value = 0.0R
        Me.sprCurrLosses_Sheet1.Cells.Get(10, 0).Value = "Owning Race Horses"
        Me.sprCurrLosses_Sheet1.Cells.Get(10, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprCurrLosses_Sheet1.Cells.Get(10, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLosses_Sheet1.Cells.Get(10, 5).Value = 0.0R
        Me.sprCurrLosses_Sheet1.Cells.Get(11, 0).Value = "Specified Business"
        Me.sprCurrLosses_Sheet1.Cells.Get(11, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLosses_Sheet1.Cells.Get(11, 5).Value = 0.0R
        Me.sprCurrLosses_Sheet1.Cells.Get(12, 0).ForeColor = System.Drawing.Color.Maroon
        Me.sprCurrLosses_Sheet1.Cells.Get(12, 0).Locked = False
        Me.sprCurrLosses_Sheet1.Cells.Get(12, 0).Value = "STCG Taxable @ 20%"
        Me.sprCurrLosses_Sheet1.Cells.Get(12, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLosses_Sheet1.Cells.Get(12, 5).Value = 0.0R
        Me.sprCurrLosses_Sheet1.Cells.Get(13, 0).ForeColor = System.Drawing.Color.Maroon
        Me.sprCurrLosses_Sheet1.Cells.Get(13, 0).Locked = False
        Me.sprCurrLosses_Sheet1.Cells.Get(13, 0).Value = "LTCG Taxable @12.5%"
        Me.sprCurrLosses_Sheet1.Cells.Get(13, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLosses_Sheet1.Cells.Get(13, 5).Value = 0.0R
        Me.sprCurrLosses_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Source of Income"
        Me.sprCurrLosses_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Income of Current Year"
        Me.sprCurrLosses_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "House Property Loss Set off"
        Me.sprCurrLosses_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Business Loss (Excluding Speculation Loss Set off)"
        Me.sprCurrLosses_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Other Sources Loss(Excluding Loss from Race Horses)Set off"
        Me.sprCurrLosses_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Current Year's Income After Set off"
        Me.sprCurrLosses_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCurrLosses_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprCurrLosses_Sheet1.ColumnHeader.Rows.Get(0).Height = 41.0!
        Me.sprCurrLosses_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprCurrLosses_Sheet1.Columns.Get(0).CellType = CellType12
        Me.sprCurrLosses_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCurrLosses_Sheet1.Columns.Get(0).Label = "Source of Income"
        Me.sprCurrLosses_Sheet1.Columns.Get(0).Locked = True
        Me.sprCurrLosses_Sheet1.Columns.Get(0).Width = 208.0!
        Me.sprCurrLosses_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.Transparent
        CellType13.DecimalPlaces = 0
        CellType13.MaximumValue = 99999999999999.0R
        CellType13.MinimumValue = -99999999999999.0R
        CellType13.ShowSeparator = True
        Me.sprCurrLosses_Sheet1.Columns.Get(1).CellType = CellType13
        Me.sprCurrLosses_Sheet1.Columns.Get(1).Label = "Income of Current Year"
        Me.sprCurrLosses_Sheet1.Columns.Get(1).Locked = True
        Me.sprCurrLosses_Sheet1.Columns.Get(1).Width = 126.0!
        CellType14.DecimalPlaces = 0
        CellType14.MaximumValue = 99999999999999.0R
        CellType14.MinimumValue = -99999999999999.0R
        CellType14.ShowSeparator = True
        Me.sprCurrLosses_Sheet1.Columns.Get(2).CellType = CellType14
        Me.sprCurrLosses_Sheet1.Columns.Get(2).Label = "House Property Loss Set off"
        Me.sprCurrLosses_Sheet1.Columns.Get(2).Width = 123.0!
        CellType15.DecimalPlaces = 0
        CellType15.MaximumValue = 99999999999999.0R
        CellType15.MinimumValue = -99999999999999.0R
        CellType15.ShowSeparator = True
        Me.sprCurrLosses_Sheet1.Columns.Get(3).CellType = CellType15
        Me.sprCurrLosses_Sheet1.Columns.Get(3).Label = "Business Loss (Excluding Speculation Loss Set off)"
        Me.sprCurrLosses_Sheet1.Columns.Get(3).Width = 139.0!
        CellType16.DecimalPlaces = 0
        CellType16.MaximumValue = 99999999999999.0R
        CellType16.MinimumValue = -99999999999999.0R
        CellType16.ShowSeparator = True
        Me.sprCurrLosses_Sheet1.Columns.Get(4).CellType = CellType16
        Me.sprCurrLosses_Sheet1.Columns.Get(4).Label = "Other Sources Loss(Excluding Loss from Race Horses)Set off"
        Me.sprCurrLosses_Sheet1.Columns.Get(4).Width = 131.0!
        Me.sprCurrLosses_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.Transparent
        CellType17.DecimalPlaces = 0
        CellType17.MaximumValue = 99999999999999.0R
        CellType17.MinimumValue = 0.0R
        CellType17.ShowSeparator = True
        Me.sprCurrLosses_Sheet1.Columns.Get(5).CellType = CellType17
        Me.sprCurrLosses_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCurrLosses_Sheet1.Columns.Get(5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLosses_Sheet1.Columns.Get(5).Label = "Current Year's Income After Set off"
        Me.sprCurrLosses_Sheet1.Columns.Get(5).Locked = True
        Me.sprCurrLosses_Sheet1.Columns.Get(5).Width = 138.0!
        Me.sprCurrLosses_Sheet1.FrozenColumnCount = 1
        Me.sprCurrLosses_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprCurrLosses_Sheet1.LockBackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        CType(Me.sprCurrLosses_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprCurrLosses_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCurrLosses_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprCurrLosses_Sheet1.Rows.Get(0).Height = 19.0!
        Me.sprCurrLosses_Sheet1.Rows.Get(1).Height = 19.0!
        Me.sprCurrLosses_Sheet1.Rows.Get(2).Height = 19.0!
        Me.sprCurrLosses_Sheet1.Rows.Get(3).Height = 19.0!
        Me.sprCurrLosses_Sheet1.Rows.Get(5).Height = 19.0!
        Me.sprCurrLosses_Sheet1.Rows.Get(8).Height = 19.0!
        Me.sprCurrLosses_Sheet1.Rows.Get(9).Height = 19.0!
        Me.sprCurrLosses_Sheet1.Rows.Get(10).Height = 19.0!
        Me.sprCurrLosses_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCurrLosses_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprCurrLosses_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprCurrLosses.SetViewportLeftColumn(0, 0, 1)
        Me.sprCurrLosses.SetActiveViewport(0, 0, -1)
        '
        'chkAutoCurrSetoff
        '
        Me.chkAutoCurrSetoff.AutoSize = True
        Me.chkAutoCurrSetoff.Checked = True
        Me.chkAutoCurrSetoff.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoCurrSetoff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoCurrSetoff.Location = New System.Drawing.Point(16, 7)
        Me.chkAutoCurrSetoff.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAutoCurrSetoff.Name = "chkAutoCurrSetoff"
        Me.chkAutoCurrSetoff.Size = New System.Drawing.Size(236, 21)
        Me.chkAutoCurrSetoff.TabIndex = 3
        Me.chkAutoCurrSetoff.Text = "Auto Set &off of losses u/s 71"
        Me.chkAutoCurrSetoff.UseVisualStyleBackColor = True
        '
        'pnlDeduction
        '
        Me.pnlDeduction.AutoScroll = True
        Me.pnlDeduction.Controls.Add(Me.btnshow80Udetails)
        Me.pnlDeduction.Controls.Add(Me.pnl80UDetails)
        Me.pnlDeduction.Controls.Add(Me.btnshow80LAdetails)
        Me.pnlDeduction.Controls.Add(Me.btnshow80IACdetails)
        Me.pnlDeduction.Controls.Add(Me.pnlsch80LA)
        Me.pnlDeduction.Controls.Add(Me.pnlsch80IAC)
        Me.pnlDeduction.Controls.Add(Me.btnShow80DDDetails)
        Me.pnlDeduction.Controls.Add(Me.pnl80DDDetails)
        Me.pnlDeduction.Controls.Add(Me.btnDed10AA)
        Me.pnlDeduction.Controls.Add(Me.lblNewTaxRegime)
        Me.pnlDeduction.Controls.Add(Me.txtNewTaxRegime)
        Me.pnlDeduction.Controls.Add(Me.Label15)
        Me.pnlDeduction.Controls.Add(Me.txtDed10A)
        Me.pnlDeduction.Controls.Add(Me.Label12)
        Me.pnlDeduction.Controls.Add(Me.lblNote)
        Me.pnlDeduction.Controls.Add(Me.Label2)
        Me.pnlDeduction.Controls.Add(Me.txtDeductibleAmtTotal)
        Me.pnlDeduction.Controls.Add(Me.Label1)
        Me.pnlDeduction.Controls.Add(Me.sprDeduction)
        Me.pnlDeduction.Location = New System.Drawing.Point(793, 59)
        Me.pnlDeduction.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlDeduction.Name = "pnlDeduction"
        Me.pnlDeduction.Size = New System.Drawing.Size(973, 690)
        Me.pnlDeduction.TabIndex = 3
        Me.pnlDeduction.Visible = False
        '
        'btnshow80Udetails
        '
        Me.btnshow80Udetails.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnshow80Udetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnshow80Udetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnshow80Udetails.ForeColor = System.Drawing.Color.Black
        Me.btnshow80Udetails.Location = New System.Drawing.Point(480, 300)
        Me.btnshow80Udetails.Name = "btnshow80Udetails"
        Me.btnshow80Udetails.Size = New System.Drawing.Size(146, 35)
        Me.btnshow80Udetails.TabIndex = 311
        Me.btnshow80Udetails.Text = "&80U-Details"
        Me.ToolTip1.SetToolTip(Me.btnshow80Udetails, "SCHEDULE 80U-Details of deduction in case of a person with disability")
        Me.btnshow80Udetails.UseVisualStyleBackColor = True
        Me.btnshow80Udetails.Visible = False
        '
        'pnl80UDetails
        '
        Me.pnl80UDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl80UDetails.Controls.Add(Me.btnclose80UDetails)
        Me.pnl80UDetails.Controls.Add(Me.btnSave80UDetails)
        Me.pnl80UDetails.Controls.Add(Me.Label21)
        Me.pnl80UDetails.Controls.Add(Me.spr80UDetails)
        Me.pnl80UDetails.Location = New System.Drawing.Point(526, 395)
        Me.pnl80UDetails.Name = "pnl80UDetails"
        Me.pnl80UDetails.Size = New System.Drawing.Size(232, 266)
        Me.pnl80UDetails.TabIndex = 310
        Me.pnl80UDetails.Visible = False
        '
        'btnclose80UDetails
        '
        Me.btnclose80UDetails.Location = New System.Drawing.Point(578, 253)
        Me.btnclose80UDetails.Name = "btnclose80UDetails"
        Me.btnclose80UDetails.Size = New System.Drawing.Size(108, 31)
        Me.btnclose80UDetails.TabIndex = 21
        Me.btnclose80UDetails.Text = "&Close"
        Me.btnclose80UDetails.UseVisualStyleBackColor = True
        '
        'btnSave80UDetails
        '
        Me.btnSave80UDetails.Location = New System.Drawing.Point(429, 252)
        Me.btnSave80UDetails.Name = "btnSave80UDetails"
        Me.btnSave80UDetails.Size = New System.Drawing.Size(108, 31)
        Me.btnSave80UDetails.TabIndex = 20
        Me.btnSave80UDetails.Text = "&Save"
        Me.btnSave80UDetails.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(7, 13)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(571, 27)
        Me.Label21.TabIndex = 18
        Me.Label21.Text = "Schedule 80U-Details of deduction in case of a person with disability"
        '
        'spr80UDetails
        '
        Me.spr80UDetails.About = "3.0.2004.2005"
        Me.spr80UDetails.AccessibleDescription = "spr80UDetails, Sheet1, Row 0, Column 0, "
        Me.spr80UDetails.BackColor = System.Drawing.Color.Transparent
        Me.spr80UDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr80UDetails.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.spr80UDetails.ContextMenuStrip = Me.ContextMenuStrip1
        Me.spr80UDetails.EditModeReplace = True
        Me.spr80UDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80UDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spr80UDetails.Location = New System.Drawing.Point(8, 53)
        Me.spr80UDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.spr80UDetails.Name = "spr80UDetails"
        Me.spr80UDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr80UDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80UDetails_Sheet1})
        Me.spr80UDetails.Size = New System.Drawing.Size(1075, 174)
        Me.spr80UDetails.TabIndex = 17
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr80UDetails.TextTipAppearance = TipAppearance3
        Me.spr80UDetails.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'spr80UDetails_Sheet1
        '
        Me.spr80UDetails_Sheet1.Reset()
        Me.spr80UDetails_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spr80UDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr80UDetails_Sheet1.ColumnCount = 6
        Me.spr80UDetails_Sheet1.RowCount = 3
        Me.spr80UDetails_Sheet1.Cells.Get(0, 0).Value = ""
        Me.spr80UDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Nature of disability"
        Me.spr80UDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount of Deduction"
        Me.spr80UDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Date of filing of Form 10IA"
        Me.spr80UDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Ack No.of Form 10IA Filed"
        Me.spr80UDetails_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "UDID Number(If available)"
        Me.spr80UDetails_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Type Of Disability"
        Me.spr80UDetails_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80UDetails_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80UDetails_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.spr80UDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 62.0!
        CellType18.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType18.Editable = True
        CellType18.ItemData = New String() {"1", "2"}
        CellType18.Items = New String() {"Self with disability", "Self with severe disability"}
        Me.spr80UDetails_Sheet1.Columns.Get(0).CellType = CellType18
        Me.spr80UDetails_Sheet1.Columns.Get(0).Label = "Nature of disability"
        Me.spr80UDetails_Sheet1.Columns.Get(0).Width = 255.0!
        CellType19.DecimalPlaces = 0
        CellType19.MaximumValue = 99999999999999.0R
        CellType19.MinimumValue = 0.0R
        Me.spr80UDetails_Sheet1.Columns.Get(1).CellType = CellType19
        Me.spr80UDetails_Sheet1.Columns.Get(1).Label = "Amount of Deduction"
        Me.spr80UDetails_Sheet1.Columns.Get(1).Width = 106.0!
        CellType20.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        CellType20.Mask = "##/##/####"
        Me.spr80UDetails_Sheet1.Columns.Get(2).CellType = CellType20
        Me.spr80UDetails_Sheet1.Columns.Get(2).Label = "Date of filing of Form 10IA"
        Me.spr80UDetails_Sheet1.Columns.Get(2).Width = 129.0!
        CellType21.MaxLength = 15
        Me.spr80UDetails_Sheet1.Columns.Get(3).CellType = CellType21
        Me.spr80UDetails_Sheet1.Columns.Get(3).Label = "Ack No.of Form 10IA Filed"
        Me.spr80UDetails_Sheet1.Columns.Get(3).Width = 158.0!
        CellType22.MaxLength = 18
        Me.spr80UDetails_Sheet1.Columns.Get(4).CellType = CellType22
        Me.spr80UDetails_Sheet1.Columns.Get(4).Label = "UDID Number(If available)"
        Me.spr80UDetails_Sheet1.Columns.Get(4).Width = 144.0!
        CellType23.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType23.Items = New String() {"(i) autism, cerebral palsy, or multiple disabilities", "(ii) others", "(1) blindness ", "(2) low vision ", "(3) leprosy cured ", "(4) hearing impairment ", "(5) locomotor disability ", "(6) mental retardation ", "(7) mental illness ", "(8) autism ", "(9) cerebral palsy ", "(10) multiple disability"}
        CellType23.ListWidth = 0
        Me.spr80UDetails_Sheet1.Columns.Get(5).CellType = CellType23
        Me.spr80UDetails_Sheet1.Columns.Get(5).Label = "Type Of Disability"
        Me.spr80UDetails_Sheet1.Columns.Get(5).Width = 141.0!
        Me.spr80UDetails_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.spr80UDetails_Sheet1.Protect = False
        CType(Me.spr80UDetails_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.spr80UDetails_Sheet1.RowHeader.Columns.Get(0).Width = 38.0!
        Me.spr80UDetails_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80UDetails_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.spr80UDetails_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80UDetails_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.spr80UDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnshow80LAdetails
        '
        Me.btnshow80LAdetails.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnshow80LAdetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnshow80LAdetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnshow80LAdetails.ForeColor = System.Drawing.Color.Black
        Me.btnshow80LAdetails.Location = New System.Drawing.Point(328, 300)
        Me.btnshow80LAdetails.Name = "btnshow80LAdetails"
        Me.btnshow80LAdetails.Size = New System.Drawing.Size(146, 35)
        Me.btnshow80LAdetails.TabIndex = 309
        Me.btnshow80LAdetails.Text = "&80LA-Details"
        Me.ToolTip1.SetToolTip(Me.btnshow80LAdetails, "SCHEDULE 80LA-Deduction in respect of offshore banking unit or IFSC(Sub-section i" & _
        "n which deduction is claimed)")
        Me.btnshow80LAdetails.UseVisualStyleBackColor = True
        Me.btnshow80LAdetails.Visible = False
        '
        'btnshow80IACdetails
        '
        Me.btnshow80IACdetails.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnshow80IACdetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnshow80IACdetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnshow80IACdetails.ForeColor = System.Drawing.Color.Black
        Me.btnshow80IACdetails.Location = New System.Drawing.Point(173, 300)
        Me.btnshow80IACdetails.Name = "btnshow80IACdetails"
        Me.btnshow80IACdetails.Size = New System.Drawing.Size(146, 35)
        Me.btnshow80IACdetails.TabIndex = 308
        Me.btnshow80IACdetails.Text = "&80IAC-Details"
        Me.ToolTip1.SetToolTip(Me.btnshow80IACdetails, "SCHEDULE 80IAC -  Deduction in respect of eligible start-up [to be filled only if" & _
        " answer to Whether you are recognized as start up by DPIIT is ‘Yes’]")
        Me.btnshow80IACdetails.UseVisualStyleBackColor = True
        Me.btnshow80IACdetails.Visible = False
        '
        'pnlsch80LA
        '
        Me.pnlsch80LA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlsch80LA.Controls.Add(Me.Label521)
        Me.pnlsch80LA.Controls.Add(Me.txtsch80LATotal)
        Me.pnlsch80LA.Controls.Add(Me.sprsch80LA)
        Me.pnlsch80LA.Controls.Add(Me.btnclose80LA)
        Me.pnlsch80LA.Controls.Add(Me.Btnsave80LADetails)
        Me.pnlsch80LA.Controls.Add(Me.Label20)
        Me.pnlsch80LA.Location = New System.Drawing.Point(354, 395)
        Me.pnlsch80LA.Name = "pnlsch80LA"
        Me.pnlsch80LA.Size = New System.Drawing.Size(166, 266)
        Me.pnlsch80LA.TabIndex = 307
        Me.pnlsch80LA.Visible = False
        '
        'Label521
        '
        Me.Label521.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label521.ForeColor = System.Drawing.Color.Maroon
        Me.Label521.Location = New System.Drawing.Point(702, 241)
        Me.Label521.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label521.Name = "Label521"
        Me.Label521.Size = New System.Drawing.Size(85, 27)
        Me.Label521.TabIndex = 252
        Me.Label521.Text = "Total"
        Me.Label521.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtsch80LATotal
        '
        Me.txtsch80LATotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtsch80LATotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtsch80LATotal.Location = New System.Drawing.Point(795, 241)
        Me.txtsch80LATotal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtsch80LATotal.Name = "txtsch80LATotal"
    End Sub
#End Region
End Class
