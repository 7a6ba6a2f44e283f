Partial Class frmIAS_BS_PL
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim cInfo As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("en-US", False)
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.sprPLComp_Sheet1.Cells.Get(150, 0).ParseFormatInfo = CType(cInfo.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.sprPLComp_Sheet1.Cells.Get(150, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyGroupSizes = New Integer() {3, 2}
        CType(Me.sprPLComp_Sheet1.Cells.Get(150, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyNegativePattern = 12
        CType(Me.sprPLComp_Sheet1.Cells.Get(150, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyPositivePattern = 2
        CType(Me.sprPLComp_Sheet1.Cells.Get(150, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencySymbol = "₹"
        CType(Me.sprPLComp_Sheet1.Cells.Get(150, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NegativeInfinitySymbol = "-∞"
        CType(Me.sprPLComp_Sheet1.Cells.Get(150, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.sprPLComp_Sheet1.Cells.Get(150, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer(0) {}
        CType(Me.sprPLComp_Sheet1.Cells.Get(150, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).PercentGroupSizes = New Integer() {3, 2}
        CType(Me.sprPLComp_Sheet1.Cells.Get(150, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).PositiveInfinitySymbol = "∞"
        Me.sprPLComp_Sheet1.Cells.Get(150, 0).ParseFormatString = "n"
        Me.sprPLComp_Sheet1.Cells.Get(150, 0).Value = 53
        Me.sprPLComp_Sheet1.Cells.Get(150, 1).ColumnSpan = 4
        Me.sprPLComp_Sheet1.Cells.Get(150, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(150, 1).Value = "Other Comprehensive Income"
        Me.sprPLComp_Sheet1.Cells.Get(150, 5).ColumnSpan = 2
        Me.sprPLComp_Sheet1.Cells.Get(150, 5).Locked = True
        Me.sprPLComp_Sheet1.Cells.Get(151, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(151, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPLComp_Sheet1.Cells.Get(151, 0).Value = "A"
        Me.sprPLComp_Sheet1.Cells.Get(151, 1).ColumnSpan = 4
        Me.sprPLComp_Sheet1.Cells.Get(151, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(151, 1).Value = "Items that will not be reclassified to P&L"
        Me.sprPLComp_Sheet1.Cells.Get(151, 2).Value = "Items that will not be reclassified to P&L"
        Me.sprPLComp_Sheet1.Cells.Get(151, 3).Value = "Items that will not be reclassified to P&L"
        Me.sprPLComp_Sheet1.Cells.Get(151, 4).Value = "Items that will not be reclassified to P&L"
        Me.sprPLComp_Sheet1.Cells.Get(151, 5).ColumnSpan = 2
        Me.sprPLComp_Sheet1.Cells.Get(151, 5).Locked = True
        Me.sprPLComp_Sheet1.Cells.Get(152, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(152, 0).RowSpan = 8
        Me.sprPLComp_Sheet1.Cells.Get(152, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(152, 1).Value = "i"
        Me.sprPLComp_Sheet1.Cells.Get(152, 2).ColumnSpan = 3
        Me.sprPLComp_Sheet1.Cells.Get(152, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(152, 2).Value = "Changes in revaluation surplus"
        Me.sprPLComp_Sheet1.Cells.Get(152, 5).StyleName = "Button2696"
        Me.sprPLComp_Sheet1.Cells.Get(152, 5).Tag = "Changes in revaluation surplus-PL Account"
        Me.sprPLComp_Sheet1.Cells.Get(153, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(153, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(153, 1).Value = "ii"
        Me.sprPLComp_Sheet1.Cells.Get(153, 2).ColumnSpan = 3
        Me.sprPLComp_Sheet1.Cells.Get(153, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(153, 2).Value = "Re-measurements of the defined benefit plans"
        Me.sprPLComp_Sheet1.Cells.Get(153, 5).StyleName = "Button2696"
        Me.sprPLComp_Sheet1.Cells.Get(153, 5).Tag = "Re-measurements-PL Account"
        Me.sprPLComp_Sheet1.Cells.Get(154, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(154, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(154, 1).Value = "iii"
        Me.sprPLComp_Sheet1.Cells.Get(154, 2).ColumnSpan = 3
        Me.sprPLComp_Sheet1.Cells.Get(154, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(154, 2).Value = "Equity instruments through OCI"
        Me.sprPLComp_Sheet1.Cells.Get(154, 5).StyleName = "Button2696"
        Me.sprPLComp_Sheet1.Cells.Get(154, 5).Tag = "Equity instruments through OCI-PL Account"
        Me.sprPLComp_Sheet1.Cells.Get(155, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(155, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(155, 1).Value = "iv"
        Me.sprPLComp_Sheet1.Cells.Get(155, 2).ColumnSpan = 3
        Me.sprPLComp_Sheet1.Cells.Get(155, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(155, 2).Value = "Fair value Changes relating to own credit risk of financial liabilities designated " & _
    "at FVTPL"
        Me.sprPLComp_Sheet1.Cells.Get(155, 5).StyleName = "Button2696"
        Me.sprPLComp_Sheet1.Cells.Get(155, 5).Tag = "Fair value-PL Account"
        Me.sprPLComp_Sheet1.Cells.Get(156, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(156, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(156, 1).Value = "v"
        TextCellType5.Multiline = True
        TextCellType5.WordWrap = True
        Me.sprPLComp_Sheet1.Cells.Get(156, 2).CellType = TextCellType5
        Me.sprPLComp_Sheet1.Cells.Get(156, 2).ColumnSpan = 3
        Me.sprPLComp_Sheet1.Cells.Get(156, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(156, 2).Locked = True
        Me.sprPLComp_Sheet1.Cells.Get(156, 2).Value = "Share of Other comprehensive income in associates and joint ventures , to the exten" & _
    "t not to be classified to P&L"
        Me.sprPLComp_Sheet1.Cells.Get(156, 5).StyleName = "Button2696"
        Me.sprPLComp_Sheet1.Cells.Get(156, 5).Tag = "Share-PL Account"
        Me.sprPLComp_Sheet1.Cells.Get(157, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(157, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(157, 1).Value = "vi"
        Me.sprPLComp_Sheet1.Cells.Get(157, 2).ColumnSpan = 3
        Me.sprPLComp_Sheet1.Cells.Get(157, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(157, 2).Value = "Other expenses (specify nature and amount)"
        Me.sprPLComp_Sheet1.Cells.Get(157, 5).StyleName = "Button2696"
        Me.sprPLComp_Sheet1.Cells.Get(157, 5).Tag = "Other expenses-PL Account"
        Me.sprPLComp_Sheet1.Cells.Get(158, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(158, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(158, 1).Value = "vii"
        Me.sprPLComp_Sheet1.Cells.Get(158, 2).ColumnSpan = 3
        Me.sprPLComp_Sheet1.Cells.Get(158, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(158, 2).Value = "Income tax relating to items that will not be reclassified to P&L"
        Me.sprPLComp_Sheet1.Cells.Get(158, 5).StyleName = "Button2696"
        Me.sprPLComp_Sheet1.Cells.Get(158, 5).Tag = "Income tax-PL Account"
        Me.sprPLComp_Sheet1.Cells.Get(159, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(159, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(159, 1).Value = "viii"
        Me.sprPLComp_Sheet1.Cells.Get(159, 2).ColumnSpan = 3
        Me.sprPLComp_Sheet1.Cells.Get(159, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(159, 2).Value = "Total"
        Me.sprPLComp_Sheet1.Cells.Get(159, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprPLComp_Sheet1.Cells.Get(159, 6).Formula = "SUM(R[-7]C:R[-1]C)"
        Me.sprPLComp_Sheet1.Cells.Get(159, 6).Locked = True
        Me.sprPLComp_Sheet1.Cells.Get(159, 6).Value = 0
        Me.sprPLComp_Sheet1.Cells.Get(160, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(160, 0).Value = "B"
        Me.sprPLComp_Sheet1.Cells.Get(160, 1).ColumnSpan = 4
        Me.sprPLComp_Sheet1.Cells.Get(160, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(160, 1).Value = "Items that will be reclassified to P&L"
        Me.sprPLComp_Sheet1.Cells.Get(160, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(160, 5).ColumnSpan = 2
        Me.sprPLComp_Sheet1.Cells.Get(161, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(161, 0).RowSpan = 7
        Me.sprPLComp_Sheet1.Cells.Get(161, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(161, 1).Value = "i"
        Me.sprPLComp_Sheet1.Cells.Get(161, 2).ColumnSpan = 3
        Me.sprPLComp_Sheet1.Cells.Get(161, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(161, 2).Value = "Exchange differences in translating the financial statements of a foreign operation" & _
    ""
        Me.sprPLComp_Sheet1.Cells.Get(161, 5).StyleName = "Button2696"
        Me.sprPLComp_Sheet1.Cells.Get(161, 5).Tag = "Exchange-PL Account"
        Me.sprPLComp_Sheet1.Cells.Get(162, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(162, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(162, 1).Value = "ii"
        Me.sprPLComp_Sheet1.Cells.Get(162, 2).ColumnSpan = 3
        Me.sprPLComp_Sheet1.Cells.Get(162, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(162, 2).Value = "Debt instruments through OCI"
        Me.sprPLComp_Sheet1.Cells.Get(162, 5).StyleName = "Button2696"
        Me.sprPLComp_Sheet1.Cells.Get(162, 5).Tag = "Debt instruments through OCI-PL Account"
        Me.sprPLComp_Sheet1.Cells.Get(163, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(163, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(163, 1).Value = "iii"
        Me.sprPLComp_Sheet1.Cells.Get(163, 2).ColumnSpan = 3
        Me.sprPLComp_Sheet1.Cells.Get(163, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(163, 2).Value = "The effective portion of gains and loss on hedging instruments in a cash flow hedge" & _
    ""
        Me.sprPLComp_Sheet1.Cells.Get(163, 5).StyleName = "Button2696"
        Me.sprPLComp_Sheet1.Cells.Get(163, 5).Tag = "Effective portion-PL Account"
        Me.sprPLComp_Sheet1.Cells.Get(164, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(164, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(164, 1).Value = "iv"
        Me.sprPLComp_Sheet1.Cells.Get(164, 2).ColumnSpan = 3
        Me.sprPLComp_Sheet1.Cells.Get(164, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(164, 2).Value = "Share of OCI in associates and joint ventures to the extent to be classified into P" & _
    "&L"
        Me.sprPLComp_Sheet1.Cells.Get(164, 5).StyleName = "Button2696"
        Me.sprPLComp_Sheet1.Cells.Get(164, 5).Tag = "Share of OCI-PL Account"
        Me.sprPLComp_Sheet1.Cells.Get(165, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(165, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(165, 1).Value = "v"
        Me.sprPLComp_Sheet1.Cells.Get(165, 2).ColumnSpan = 3
        Me.sprPLComp_Sheet1.Cells.Get(165, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(165, 2).Value = "Other expenses (specify nature and amount)"
        Me.sprPLComp_Sheet1.Cells.Get(165, 5).StyleName = "Button2696"
        Me.sprPLComp_Sheet1.Cells.Get(165, 5).Tag = "Other expenses (specify nature and amount)-PL Account"
        Me.sprPLComp_Sheet1.Cells.Get(166, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(166, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(166, 1).Value = "vi"
        Me.sprPLComp_Sheet1.Cells.Get(166, 2).ColumnSpan = 3
        Me.sprPLComp_Sheet1.Cells.Get(166, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(166, 2).Value = "Income tax relating to items that will be reclassified to P&L"
        Me.sprPLComp_Sheet1.Cells.Get(166, 5).StyleName = "Button2696"
        Me.sprPLComp_Sheet1.Cells.Get(166, 5).Tag = "Income tax relating-PL Account"
        Me.sprPLComp_Sheet1.Cells.Get(167, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(167, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(167, 1).Value = "vii"
        Me.sprPLComp_Sheet1.Cells.Get(167, 2).ColumnSpan = 3
        Me.sprPLComp_Sheet1.Cells.Get(167, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(167, 2).Value = "Total"
        Me.sprPLComp_Sheet1.Cells.Get(167, 5).Locked = True
        Me.sprPLComp_Sheet1.Cells.Get(167, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprPLComp_Sheet1.Cells.Get(167, 6).Formula = "SUM(R[-6]:R[-1])"
        Me.sprPLComp_Sheet1.Cells.Get(167, 6).Locked = True
        Me.sprPLComp_Sheet1.Cells.Get(167, 6).Value = 0
        Me.sprPLComp_Sheet1.Cells.Get(168, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(168, 0).ParseFormatInfo = CType(cInfo.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.sprPLComp_Sheet1.Cells.Get(168, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyGroupSizes = New Integer() {3, 2}
        CType(Me.sprPLComp_Sheet1.Cells.Get(168, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyNegativePattern = 12
        CType(Me.sprPLComp_Sheet1.Cells.Get(168, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyPositivePattern = 2
        CType(Me.sprPLComp_Sheet1.Cells.Get(168, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencySymbol = "₹"
        CType(Me.sprPLComp_Sheet1.Cells.Get(168, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NegativeInfinitySymbol = "-∞"
        CType(Me.sprPLComp_Sheet1.Cells.Get(168, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.sprPLComp_Sheet1.Cells.Get(168, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer(0) {}
        CType(Me.sprPLComp_Sheet1.Cells.Get(168, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).PercentGroupSizes = New Integer() {3, 2}
        CType(Me.sprPLComp_Sheet1.Cells.Get(168, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).PositiveInfinitySymbol = "∞"
        Me.sprPLComp_Sheet1.Cells.Get(168, 0).ParseFormatString = "n"
        Me.sprPLComp_Sheet1.Cells.Get(168, 0).Value = 54
        Me.sprPLComp_Sheet1.Cells.Get(168, 1).ColumnSpan = 4
        Me.sprPLComp_Sheet1.Cells.Get(168, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_Sheet1.Cells.Get(168, 1).Value = "Total Comprehensive Income (48 + 53A + 53B)"
        Me.sprPLComp_Sheet1.Cells.Get(168, 5).Locked = True
        Me.sprPLComp_Sheet1.Cells.Get(168, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprPLComp_Sheet1.Cells.Get(168, 6).Formula = "SUM(R[-29]C+R[-9]C+R[-1]C)"
        Me.sprPLComp_Sheet1.Cells.Get(168, 6).Locked = True
        Me.sprPLComp_Sheet1.Cells.Get(168, 6).Value = 0
        Me.sprPLComp_Sheet1.Cells.Get(169, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPLComp_Sheet1.Cells.Get(169, 0).Value = "53"
        Me.sprPLComp_Sheet1.Cells.Get(169, 1).ColumnSpan = 4
        Me.sprPLComp_Sheet1.Cells.Get(169, 1).StyleName = "Text2181"
        Me.sprPLComp_Sheet1.Cells.Get(169, 1).Value = "In a case where regular books of account of business or profession are not maintained" & _
    "."
        Me.sprPLComp_Sheet1.Cells.Get(169, 5).ColumnSpan = 2
        Me.sprPLComp_Sheet1.Cells.Get(169, 5).Locked = True
        Me.sprPLComp_Sheet1.Cells.Get(169, 6).StyleName = "Color2788"
        Me.sprPLComp_Sheet1.Cells.Get(170, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPLComp_Sheet1.Cells.Get(170, 0).RowSpan = 4
        Me.sprPLComp_Sheet1.Cells.Get(170, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_Sheet1.Cells.Get(170, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPLComp_Sheet1.Cells.Get(170, 1).Value = "a"
        Me.sprPLComp_Sheet1.Cells.Get(170, 2).ColumnSpan = 3
        Me.sprPLComp_Sheet1.Cells.Get(170, 2).StyleName = "Font2783"
        Me.sprPLComp_Sheet1.Cells.Get(170, 2).Value = "Gross receipts"
        Me.sprPLComp_Sheet1.Cells.Get(170, 5).StyleName = "Font2783"
        Me.sprPLComp_Sheet1.Cells.Get(170, 5).Value = "53a"
        Me.sprPLComp_Sheet1.Cells.Get(171, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_Sheet1.Cells.Get(171, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPLComp_Sheet1.Cells.Get(171, 1).Value = "b"
        Me.sprPLComp_Sheet1.Cells.Get(171, 2).ColumnSpan = 3
        Me.sprPLComp_Sheet1.Cells.Get(171, 2).StyleName = "Font2783"
        Me.sprPLComp_Sheet1.Cells.Get(171, 2).Value = "Gross profit"
        Me.sprPLComp_Sheet1.Cells.Get(171, 5).StyleName = "Font2783"
        Me.sprPLComp_Sheet1.Cells.Get(171, 5).Value = "53b"
        Me.sprPLComp_Sheet1.Cells.Get(172, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_Sheet1.Cells.Get(172, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPLComp_Sheet1.Cells.Get(172, 1).Value = "c"
        Me.sprPLComp_Sheet1.Cells.Get(172, 2).ColumnSpan = 3
        Me.sprPLComp_Sheet1.Cells.Get(172, 2).StyleName = "Font2783"
        Me.sprPLComp_Sheet1.Cells.Get(172, 2).Value = "Expenses"
        Me.sprPLComp_Sheet1.Cells.Get(172, 5).StyleName = "Font2783"
        Me.sprPLComp_Sheet1.Cells.Get(172, 5).Value = "53c"
        Me.sprPLComp_Sheet1.Cells.Get(173, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_Sheet1.Cells.Get(173, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPLComp_Sheet1.Cells.Get(173, 1).Value = "d"
        Me.sprPLComp_Sheet1.Cells.Get(173, 2).ColumnSpan = 3
        Me.sprPLComp_Sheet1.Cells.Get(173, 2).StyleName = "Font2783"
        Me.sprPLComp_Sheet1.Cells.Get(173, 2).Value = "Net profit"
        Me.sprPLComp_Sheet1.Cells.Get(173, 5).StyleName = "Font2783"
        Me.sprPLComp_Sheet1.Cells.Get(173, 5).Value = "53d"
        Me.sprPLComp_Sheet1.Cells.Get(173, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprPLComp_Sheet1.Cells.Get(173, 6).Formula = "R[-2]C-R[-1]C"
        Me.sprPLComp_Sheet1.Cells.Get(173, 6).Locked = True
        Me.sprPLComp_Sheet1.Cells.Get(173, 6).Value = 0
        Me.sprPLComp_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.sprPLComp_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = " "
        Me.sprPLComp_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = " "
        Me.sprPLComp_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = " "
        Me.sprPLComp_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = " "
        Me.sprPLComp_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = " "
        Me.sprPLComp_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Amount"
        Me.sprPLComp_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        Me.sprPLComp_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPLComp_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprPLComp_Sheet1.ColumnHeader.Rows.Get(0).Height = 25.0!
        Me.sprPLComp_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        Me.sprPLComp_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprPLComp_Sheet1.Columns.Get(0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprPLComp_Sheet1.Columns.Get(0).Label = " "
        Me.sprPLComp_Sheet1.Columns.Get(0).Width = 25.0!
        Me.sprPLComp_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.Transparent
        Me.sprPLComp_Sheet1.Columns.Get(1).Label = " "
        Me.sprPLComp_Sheet1.Columns.Get(1).Width = 23.0!
        Me.sprPLComp_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.Transparent
        Me.sprPLComp_Sheet1.Columns.Get(2).Label = " "
        Me.sprPLComp_Sheet1.Columns.Get(2).Width = 21.0!
        Me.sprPLComp_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.Transparent
        TextCellType6.Static = True
        Me.sprPLComp_Sheet1.Columns.Get(3).CellType = TextCellType6
        Me.sprPLComp_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprPLComp_Sheet1.Columns.Get(3).Label = " "
        Me.sprPLComp_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprPLComp_Sheet1.Columns.Get(3).Width = 23.0!
        Me.sprPLComp_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.Transparent
        TextCellType7.Static = True
        Me.sprPLComp_Sheet1.Columns.Get(4).CellType = TextCellType7
        Me.sprPLComp_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprPLComp_Sheet1.Columns.Get(4).Label = " "
        Me.sprPLComp_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprPLComp_Sheet1.Columns.Get(4).Width = 492.0!
        Me.sprPLComp_Sheet1.Columns.Get(5).Label = " "
        Me.sprPLComp_Sheet1.Columns.Get(5).StyleName = "Text3876"
        Me.sprPLComp_Sheet1.Columns.Get(5).Width = 80.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.DecimalSeparator = "."
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        NumberCellType2.Separator = ","
        NumberCellType2.ShowSeparator = True
        Me.sprPLComp_Sheet1.Columns.Get(6).CellType = NumberCellType2
        Me.sprPLComp_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprPLComp_Sheet1.Columns.Get(6).Label = "Amount"
        Me.sprPLComp_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprPLComp_Sheet1.Columns.Get(6).Width = 107.0!
        Me.sprPLComp_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprPLComp_Sheet1.RowHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprPLComp_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprPLComp_Sheet1.RowHeader.Columns.Get(0).Width = 31.0!
        Me.sprPLComp_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPLComp_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprPLComp_Sheet1.RowHeader.Visible = False
        Me.sprPLComp_Sheet1.Rows.Default.Height = 21.0!
        Me.sprPLComp_Sheet1.Rows.Get(1).Height = 34.0!
        Me.sprPLComp_Sheet1.Rows.Get(23).Height = 28.0!
        Me.sprPLComp_Sheet1.Rows.Get(89).Height = 32.0!
        Me.sprPLComp_Sheet1.Rows.Get(93).Height = 31.0!
        Me.sprPLComp_Sheet1.Rows.Get(97).Height = 33.0!
        Me.sprPLComp_Sheet1.Rows.Get(111).Height = 34.0!
        Me.sprPLComp_Sheet1.Rows.Get(121).Height = 37.0!
        Me.sprPLComp_Sheet1.Rows.Get(130).Height = 32.0!
        Me.sprPLComp_Sheet1.Rows.Get(132).Height = 34.0!
        Me.sprPLComp_Sheet1.Rows.Get(146).Height = 36.0!
        Me.sprPLComp_Sheet1.Rows.Get(156).Height = 34.0!
        Me.sprPLComp_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPLComp_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprPLComp_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1167, 661)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmIAS_BS_PL"
        Me.Text = "IAS Balance Sheet and PL"
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.pnlBS.ResumeLayout(False)
        Me.pnlBS.PerformLayout()
        Me.grbBSDetail.ResumeLayout(False)
        Me.grbBSDetail.PerformLayout()
        CType(Me.sprBSDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBSDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBSAsset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBSAsset_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBSLiability, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBSLiability_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.pnlPL.ResumeLayout(False)
        CType(Me.sprPLComp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPLComp_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
