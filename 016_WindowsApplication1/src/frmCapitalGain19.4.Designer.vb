Partial Class frmCapitalGain19
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCapitalGain19))
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType20 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 6).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 0).Value = "Upto 15/6"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 6).Formula = "RC[-5]+RC[-4]+RC[-3]+RC[-2]+RC[-1]"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 6).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 0).Value = "16/6 to15/9"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 6).Formula = "RC[-5]+RC[-4]+RC[-3]+RC[-2]+RC[-1]"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 6).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 0).Value = "16/9 to 15/12"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 6).Formula = "RC[-5]+RC[-4]+RC[-3]+RC[-2]+RC[-1]"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 6).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 0).Value = "16/12 to 15/3"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 6).Formula = "RC[-5]+RC[-4]+RC[-3]+RC[-2]+RC[-1]"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 6).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 0).Value = "16/3 to 31/3"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 6).Formula = "RC[-5]+RC[-4]+RC[-3]+RC[-2]+RC[-1]"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 6).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 0).Value = "Total"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 1).Formula = "SUM(R[-5]C:R[-1]C)"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 1).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 1).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 2).Formula = "SUM(R[-5]C:R[-1]C)"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 2).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 2).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 3).Formula = "SUM(R[-5]C:R[-1]C)"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 3).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 3).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 4).Formula = "SUM(R[-5]C:R[-1]C)"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 4).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 4).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 5).Formula = "SUM(R[-5]C:R[-1]C)"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 5).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 5).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 6).Formula = "RC[-5]+RC[-4]+RC[-3]+RC[-2]+RC[-1]"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 6).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 6).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Capital Gain"
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "LTCG @ 10%"
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "LTCG @ 20%"
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "STCG u/s 111A @15%"
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "STCG App."
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "STCG @30%"
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Total"
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Rows.Get(0).Height = 21.0!
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(0).Label = "Capital Gain"
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(0).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(0).Width = 93.0!
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.Transparent
        NumberCellType9.DecimalPlaces = 4
        NumberCellType9.FixedPoint = False
        NumberCellType9.MaximumValue = 9.9999999999999E+13R
        NumberCellType9.MinimumValue = -9.9999999999999E+13R
        NumberCellType9.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.UseMinusSign
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(1).CellType = NumberCellType9
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(1).Label = "LTCG @ 10%"
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(1).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(1).Width = 99.0!
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.Transparent
        NumberCellType10.DecimalPlaces = 4
        NumberCellType10.FixedPoint = False
        NumberCellType10.MaximumValue = 9.9999999999999E+13R
        NumberCellType10.MinimumValue = -9.9999999999999E+13R
        NumberCellType10.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.UseMinusSign
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(2).CellType = NumberCellType10
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(2).Label = "LTCG @ 20%"
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(2).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(2).Width = 96.0!
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.Transparent
        NumberCellType11.DecimalPlaces = 4
        NumberCellType11.FixedPoint = False
        NumberCellType11.MaximumValue = 9.9999999999999E+13R
        NumberCellType11.MinimumValue = -9.9999999999999E+13R
        NumberCellType11.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.UseMinusSign
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(3).CellType = NumberCellType11
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(3).Label = "STCG u/s 111A @15%"
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(3).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(3).Width = 149.0!
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.Transparent
        NumberCellType12.DecimalPlaces = 4
        NumberCellType12.FixedPoint = False
        NumberCellType12.MaximumValue = 9.9999999999999E+13R
        NumberCellType12.MinimumValue = -9.9999999999999E+13R
        NumberCellType12.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.UseMinusSign
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(4).CellType = NumberCellType12
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(4).Label = "STCG App."
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(4).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(4).Width = 103.0!
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.Transparent
        NumberCellType13.DecimalPlaces = 4
        NumberCellType13.FixedPoint = False
        NumberCellType13.MaximumValue = 9.9999999999999E+13R
        NumberCellType13.MinimumValue = -9.9999999999999E+13R
        NumberCellType13.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.UseMinusSign
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(5).CellType = NumberCellType13
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(5).Label = "STCG @30%"
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(5).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(5).Width = 100.0!
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(6).BackColor = System.Drawing.Color.Transparent
        NumberCellType14.DecimalPlaces = 4
        NumberCellType14.FixedPoint = False
        NumberCellType14.MaximumValue = 9.9999999999999E+13R
        NumberCellType14.MinimumValue = -9.9999999999999E+13R
        NumberCellType14.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.UseMinusSign
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(6).CellType = NumberCellType14
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(6).Formula = "RC[-5]+RC[-4]+RC[-3]+RC[-2]+RC[-1]"
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(6).Label = "Total"
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(6).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(6).Width = 100.0!
        Me.sprCapitalGainBreakUp_Sheet1.FrozenColumnCount = 1
        Me.sprCapitalGainBreakUp_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprCapitalGainBreakUp_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprCapitalGainBreakUp_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGainBreakUp_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprCapitalGainBreakUp_Sheet1.RowHeader.Visible = False
        Me.sprCapitalGainBreakUp_Sheet1.Rows.Get(0).Height = 23.0!
        Me.sprCapitalGainBreakUp_Sheet1.Rows.Get(0).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Rows.Get(1).Height = 23.0!
        Me.sprCapitalGainBreakUp_Sheet1.Rows.Get(2).Height = 23.0!
        Me.sprCapitalGainBreakUp_Sheet1.Rows.Get(3).Height = 23.0!
        Me.sprCapitalGainBreakUp_Sheet1.Rows.Get(4).Height = 23.0!
        Me.sprCapitalGainBreakUp_Sheet1.Rows.Get(5).Height = 23.0!
        Me.sprCapitalGainBreakUp_Sheet1.Rows.Get(6).Height = 23.0!
        Me.sprCapitalGainBreakUp_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprCapitalGainBreakUp.SetViewportLeftColumn(0, 0, 1)
        Me.sprCapitalGainBreakUp.SetActiveViewport(0, 0, -1)
        '
        'btnExpand
        '
        Me.btnExpand.BackgroundImage = CType(resources.GetObject("btnExpand.BackgroundImage"), System.Drawing.Image)
        Me.btnExpand.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnExpand, "")
        Me.btnExpand.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExpand.Location = New System.Drawing.Point(491, 4)
        Me.btnExpand.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnExpand, True)
        Me.btnExpand.Name = "btnExpand"
        Me.btnExpand.Size = New System.Drawing.Size(31, 26)
        Me.btnExpand.TabIndex = 306
        Me.ToolTip1.SetToolTip(Me.btnExpand, "Click here to maximise or minimise capital gains sheet")
        Me.btnExpand.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnExpand, "")
        '
        'chk112AFill
        '
        Me.chk112AFill.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chk112AFill, "CheckedChanged")
        Me.chk112AFill.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk112AFill.ForeColor = System.Drawing.Color.Maroon
        Me.chk112AFill.Location = New System.Drawing.Point(995, 890)
        Me.chk112AFill.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chk112AFill, True)
        Me.chk112AFill.Name = "chk112AFill"
        Me.chk112AFill.Size = New System.Drawing.Size(445, 22)
        Me.chk112AFill.TabIndex = 305
        Me.chk112AFill.Text = "Don't want to fill Schedule 112A  / 115AD(1)(iii) in ITRs."
        Me.ToolTip1.SetToolTip(Me.chk112AFill, resources.GetString("chk112AFill.ToolTip"))
        Me.chk112AFill.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chk112AFill, "Checked")
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.LinkLabel1, "")
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.LinkColor = System.Drawing.Color.Red
        Me.LinkLabel1.Location = New System.Drawing.Point(929, 10)
        Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.LinkLabel1, True)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(79, 17)
        Me.LinkLabel1.TabIndex = 304
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "ISIN Code"
        Me.ToolTip1.SetToolTip(Me.LinkLabel1, "Click here to Create  ISIN Code list.")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.LinkLabel1, "")
        '
        'picExportExcel
        '
        Me.picExportExcel.BackgroundImage = My.Resources.Resources.Export
        Me.picExportExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picExportExcel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.picExportExcel, "")
        Me.picExportExcel.Location = New System.Drawing.Point(448, 4)
        Me.picExportExcel.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.picExportExcel, True)
        Me.picExportExcel.Name = "picExportExcel"
        Me.picExportExcel.Size = New System.Drawing.Size(34, 24)
        Me.picExportExcel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picExportExcel.TabIndex = 303
        Me.picExportExcel.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picExportExcel, "Export Data to Excel file .")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.picExportExcel, "")
        '
        'picNew
        '
        Me.picNew.BackColor = System.Drawing.Color.Transparent
        Me.picNew.BackgroundImage = My.Resources.Resources.new2
        Me.picNew.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.picNew, "")
        Me.picNew.Location = New System.Drawing.Point(871, 4)
        Me.picNew.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.picNew, True)
        Me.picNew.Name = "picNew"
        Me.picNew.Size = New System.Drawing.Size(36, 23)
        Me.picNew.TabIndex = 300
        Me.picNew.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picNew, "1. Find the lower of  Sale Value and FMV." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2. COA = Higher of (Result of above and Purch" & _
        "ase value)'" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Capital Gain = Sale Value - COA")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.picNew, "")
        '
        'txt112A
        '
        Me.txt112A.BackColor = System.Drawing.Color.White
        Me.txt112A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txt112A, "TextChanged")
        Me.txt112A.Location = New System.Drawing.Point(220, 896)
        Me.txt112A.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txt112A, True)
        Me.txt112A.Name = "txt112A"
        Me.txt112A.ReadOnly = True
        Me.txt112A.Size = New System.Drawing.Size(127, 22)
        Me.txt112A.TabIndex = 297
        Me.txt112A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txt112A, resources.GetString("txt112A.ToolTip"))
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txt112A, "Text")
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label14, "")
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(12, 896)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label14, True)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(170, 18)
        Me.Label14.TabIndex = 296
        Me.Label14.Text = "Capital Gain u/s 112A"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label14, "")
        '
        'grbNonResident
        '
        Me.grbNonResident.BackColor = System.Drawing.Color.Transparent
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbNonResident, "")
        Me.grbNonResident.Controls.Add(Me.btnNonResidentOK)
        Me.grbNonResident.Controls.Add(Me.sprExchangeRate)
        Me.grbNonResident.Location = New System.Drawing.Point(1355, 481)
        Me.grbNonResident.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbNonResident, True)
        Me.grbNonResident.Name = "grbNonResident"
        Me.grbNonResident.Padding = New System.Windows.Forms.Padding(4)
        Me.grbNonResident.Size = New System.Drawing.Size(185, 58)
        Me.grbNonResident.TabIndex = 294
        Me.grbNonResident.TabStop = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbNonResident, "")
        Me.grbNonResident.Visible = False
        '
        'btnNonResidentOK
        '
        Me.btnNonResidentOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnNonResidentOK, "")
        Me.btnNonResidentOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNonResidentOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNonResidentOK.Location = New System.Drawing.Point(531, 258)
        Me.btnNonResidentOK.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnNonResidentOK, True)
        Me.btnNonResidentOK.Name = "btnNonResidentOK"
        Me.btnNonResidentOK.Size = New System.Drawing.Size(93, 31)
        Me.btnNonResidentOK.TabIndex = 293
        Me.btnNonResidentOK.Text = "&OK"
        Me.btnNonResidentOK.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnNonResidentOK, "")
        '
        'sprExchangeRate
        '
        Me.sprExchangeRate.About = "3.0.2004.2005"
        Me.sprExchangeRate.AccessibleDescription = "sprExchangeRate, Sheet1, Row 0, Column 0, Sale Consideration"
        Me.sprExchangeRate.BackColor = System.Drawing.Color.Transparent
        Me.sprExchangeRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprExchangeRate, "")
        Me.sprExchangeRate.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprExchangeRate.EditModeReplace = True
        Me.sprExchangeRate.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprExchangeRate.Location = New System.Drawing.Point(8, 12)
        Me.sprExchangeRate.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprExchangeRate, True)
        Me.sprExchangeRate.Name = "sprExchangeRate"
        Me.sprExchangeRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprExchangeRate.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprExchangeRate_Sheet1})
        Me.sprExchangeRate.Size = New System.Drawing.Size(1054, 243)
        Me.sprExchangeRate.TabIndex = 290
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprExchangeRate.TextTipAppearance = TipAppearance1
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprExchangeRate, "")
        Me.sprExchangeRate.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprExchangeRate.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprExchangeRate_Sheet1
        '
        Me.sprExchangeRate_Sheet1.Reset()
        Me.sprExchangeRate_Sheet1.SheetName = "Sheet1"
        Me.sprExchangeRate_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprExchangeRate_Sheet1.ColumnCount = 8
        Me.sprExchangeRate_Sheet1.ColumnHeader.RowCount = 2
        Me.sprExchangeRate_Sheet1.RowCount = 5
        Me.sprExchangeRate_Sheet1.Cells.Get(0, 0).Tag = "SaleConsideration"
        Me.sprExchangeRate_Sheet1.Cells.Get(0, 0).Value = "Sale Consideration"
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 9.9999999999999E+13R
        NumberCellType1.MinimumValue = -9.9999999999999E+13R
        NumberCellType1.ShowSeparator = True
        Me.sprExchangeRate_Sheet1.Cells.Get(0, 1).CellType = NumberCellType1
        Me.sprExchangeRate_Sheet1.Cells.Get(0, 3).Value = ""
        Me.sprExchangeRate_Sheet1.Cells.Get(0, 6).Formula = "(RC[-2]+RC[-1])/2"
        Me.sprExchangeRate_Sheet1.Cells.Get(0, 6).Value = 0.0R
        Me.sprExchangeRate_Sheet1.Cells.Get(1, 0).Tag = "Acquisition"
        Me.sprExchangeRate_Sheet1.Cells.Get(1, 0).Value = "Less: Cost of Acquisition"
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 9.9999999999999E+13R
        NumberCellType2.MinimumValue = -9.9999999999999E+13R
        NumberCellType2.ShowSeparator = True
        Me.sprExchangeRate_Sheet1.Cells.Get(1, 1).CellType = NumberCellType2
        Me.sprExchangeRate_Sheet1.Cells.Get(1, 6).Formula = "(RC[-2]+RC[-1])/2"
        Me.sprExchangeRate_Sheet1.Cells.Get(1, 6).Value = 0.0R
        Me.sprExchangeRate_Sheet1.Cells.Get(2, 0).Tag = "Expenditure"
        Me.sprExchangeRate_Sheet1.Cells.Get(2, 0).Value = "Less: Expenditure on Sale"
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 9.9999999999999E+13R
        NumberCellType3.MinimumValue = -9.9999999999999E+13R
        NumberCellType3.ShowSeparator = True
        Me.sprExchangeRate_Sheet1.Cells.Get(2, 1).CellType = NumberCellType3
        Me.sprExchangeRate_Sheet1.Cells.Get(2, 6).Formula = "(RC[-2]+RC[-1])/2"
        Me.sprExchangeRate_Sheet1.Cells.Get(2, 6).Value = 0.0R
        Me.sprExchangeRate_Sheet1.Cells.Get(3, 0).ColumnSpan = 7
        Me.sprExchangeRate_Sheet1.Cells.Get(3, 0).Tag = "Balance"
        Me.sprExchangeRate_Sheet1.Cells.Get(3, 0).Value = "Balance (a-b-c) "
        Me.sprExchangeRate_Sheet1.Cells.Get(4, 0).Tag = "CapitalGain"
        Me.sprExchangeRate_Sheet1.Cells.Get(4, 0).Value = "Capital Gains (Rs.)"
        CheckBoxCellType1.Caption = "STT Paid"
        Me.sprExchangeRate_Sheet1.Cells.Get(4, 1).CellType = CheckBoxCellType1
        Me.sprExchangeRate_Sheet1.Cells.Get(4, 5).BackColor = System.Drawing.Color.Transparent
        Me.sprExchangeRate_Sheet1.Cells.Get(4, 5).ColumnSpan = 2
        Me.sprExchangeRate_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.sprExchangeRate_Sheet1.ColumnHeader.Cells.Get(0, 1).RowSpan = 2
        Me.sprExchangeRate_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount (Rs.)"
        Me.sprExchangeRate_Sheet1.ColumnHeader.Cells.Get(0, 2).RowSpan = 2
        Me.sprExchangeRate_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Date"
        Me.sprExchangeRate_Sheet1.ColumnHeader.Cells.Get(0, 3).RowSpan = 2
        Me.sprExchangeRate_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Currency"
        Me.sprExchangeRate_Sheet1.ColumnHeader.Cells.Get(0, 4).ColumnSpan = 2
        Me.sprExchangeRate_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Conversion Rate"
        Me.sprExchangeRate_Sheet1.ColumnHeader.Cells.Get(0, 6).RowSpan = 2
        Me.sprExchangeRate_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Average Exchange Rate"
        Me.sprExchangeRate_Sheet1.ColumnHeader.Cells.Get(0, 7).RowSpan = 2
        Me.sprExchangeRate_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Amount (Foreign Currency)"
        Me.sprExchangeRate_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "Telegraphic Transfer Buying Rate"
        Me.sprExchangeRate_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "Telegraphic Transfer Selling Rate"
        Me.sprExchangeRate_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprExchangeRate_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprExchangeRate_Sheet1.ColumnHeader.Rows.Get(1).Height = 44.0!
        Me.sprExchangeRate_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprExchangeRate_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprExchangeRate_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprExchangeRate_Sheet1.Columns.Get(0).Width = 159.0!
        Me.sprExchangeRate_Sheet1.Columns.Get(1).Width = 104.0!
        MaskCellType1.Mask = "##/##/####"
        Me.sprExchangeRate_Sheet1.Columns.Get(2).CellType = MaskCellType1
        Me.sprExchangeRate_Sheet1.Columns.Get(2).Width = 82.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Editable = True
        ComboBoxCellType1.Items = New String() {"$"}
        Me.sprExchangeRate_Sheet1.Columns.Get(3).CellType = ComboBoxCellType1
        Me.sprExchangeRate_Sheet1.Columns.Get(3).Width = 80.0!
        NumberCellType4.DecimalPlaces = 2
        NumberCellType4.MaximumValue = 10000000.0R
        NumberCellType4.MinimumValue = -10000000.0R
        Me.sprExchangeRate_Sheet1.Columns.Get(4).CellType = NumberCellType4
        Me.sprExchangeRate_Sheet1.Columns.Get(4).Label = "Telegraphic Transfer Buying Rate"
        Me.sprExchangeRate_Sheet1.Columns.Get(4).Width = 72.0!
        NumberCellType5.DecimalPlaces = 2
        NumberCellType5.MaximumValue = 10000000.0R
        NumberCellType5.MinimumValue = -10000000.0R
        Me.sprExchangeRate_Sheet1.Columns.Get(5).CellType = NumberCellType5
        Me.sprExchangeRate_Sheet1.Columns.Get(5).Label = "Telegraphic Transfer Selling Rate"
        Me.sprExchangeRate_Sheet1.Columns.Get(5).Width = 75.0!
        Me.sprExchangeRate_Sheet1.Columns.Get(6).BackColor = System.Drawing.Color.Transparent
        NumberCellType6.DecimalPlaces = 2
        Me.sprExchangeRate_Sheet1.Columns.Get(6).CellType = NumberCellType6
        Me.sprExchangeRate_Sheet1.Columns.Get(6).Width = 67.0!
        Me.sprExchangeRate_Sheet1.Columns.Get(7).BackColor = System.Drawing.Color.Transparent
        NumberCellType7.DecimalPlaces = 2
        NumberCellType7.MaximumValue = 9.9999999999999E+13R
        NumberCellType7.MinimumValue = -9.9999999999999E+13R
        NumberCellType7.ShowSeparator = True
        Me.sprExchangeRate_Sheet1.Columns.Get(7).CellType = NumberCellType7
        Me.sprExchangeRate_Sheet1.Columns.Get(7).Width = 114.0!
        Me.sprExchangeRate_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprExchangeRate_Sheet1.RowHeader.Cells.Get(0, 0).Value = "a"
        Me.sprExchangeRate_Sheet1.RowHeader.Cells.Get(1, 0).Value = "b"
        Me.sprExchangeRate_Sheet1.RowHeader.Cells.Get(2, 0).Value = "c"
        Me.sprExchangeRate_Sheet1.RowHeader.Cells.Get(3, 0).Value = "d"
        Me.sprExchangeRate_Sheet1.RowHeader.Cells.Get(4, 0).Value = "e"
        CType(Me.sprExchangeRate_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprExchangeRate_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprExchangeRate_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprExchangeRate_Sheet1.Rows.Get(0).Height = 26.0!
        Me.sprExchangeRate_Sheet1.Rows.Get(0).Label = "a"
        Me.sprExchangeRate_Sheet1.Rows.Get(1).Height = 26.0!
        Me.sprExchangeRate_Sheet1.Rows.Get(1).Label = "b"
        Me.sprExchangeRate_Sheet1.Rows.Get(2).Height = 26.0!
        Me.sprExchangeRate_Sheet1.Rows.Get(2).Label = "c"
        Me.sprExchangeRate_Sheet1.Rows.Get(3).Height = 26.0!
        Me.sprExchangeRate_Sheet1.Rows.Get(3).Label = "d"
        Me.sprExchangeRate_Sheet1.Rows.Get(4).Height = 26.0!
        Me.sprExchangeRate_Sheet1.Rows.Get(4).Label = "e"
        Me.sprExchangeRate_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprExchangeRate_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprExchangeRate_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grbImprovement
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbImprovement, "")
        Me.grbImprovement.Controls.Add(Me.btnImprovementCancel)
        Me.grbImprovement.Controls.Add(Me.txtTotalImprovement)
        Me.grbImprovement.Controls.Add(Me.btnImprovement)
        Me.grbImprovement.Controls.Add(Me.sprImprovement)
        Me.grbImprovement.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbImprovement.Location = New System.Drawing.Point(1351, 337)
        Me.grbImprovement.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbImprovement, True)
        Me.grbImprovement.Name = "grbImprovement"
        Me.grbImprovement.Padding = New System.Windows.Forms.Padding(4)
        Me.grbImprovement.Size = New System.Drawing.Size(189, 60)
        Me.grbImprovement.TabIndex = 32
        Me.grbImprovement.TabStop = False
        Me.grbImprovement.Text = "Improvement details for-"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbImprovement, "")
        Me.grbImprovement.Visible = False
        '
        'btnImprovementCancel
        '
        Me.btnImprovementCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnImprovementCancel, "")
        Me.btnImprovementCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImprovementCancel.Location = New System.Drawing.Point(285, 223)
        Me.btnImprovementCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnImprovementCancel, True)
        Me.btnImprovementCancel.Name = "btnImprovementCancel"
        Me.btnImprovementCancel.Size = New System.Drawing.Size(100, 32)
        Me.btnImprovementCancel.TabIndex = 34
        Me.btnImprovementCancel.Text = "&Cancel"
        Me.btnImprovementCancel.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnImprovementCancel, "")
        '
        'txtTotalImprovement
        '
        Me.txtTotalImprovement.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtTotalImprovement, "TextChanged")
        Me.txtTotalImprovement.Location = New System.Drawing.Point(403, 223)
        Me.txtTotalImprovement.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtTotalImprovement, True)
        Me.txtTotalImprovement.Name = "txtTotalImprovement"
        Me.txtTotalImprovement.ReadOnly = True
        Me.txtTotalImprovement.Size = New System.Drawing.Size(141, 26)
        Me.txtTotalImprovement.TabIndex = 33
        Me.txtTotalImprovement.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtTotalImprovement, "Text")
        '
        'btnImprovement
        '
        Me.btnImprovement.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnImprovement, "")
        Me.btnImprovement.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImprovement.Location = New System.Drawing.Point(165, 223)
        Me.btnImprovement.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnImprovement, True)
        Me.btnImprovement.Name = "btnImprovement"
        Me.btnImprovement.Size = New System.Drawing.Size(100, 32)
        Me.btnImprovement.TabIndex = 32
        Me.btnImprovement.Text = "&OK"
        Me.btnImprovement.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnImprovement, "")
        '
        'sprImprovement
        '
        Me.sprImprovement.About = "3.0.2004.2005"
        Me.sprImprovement.AccessibleDescription = "sprImprovement, Sheet1, Row 0, Column 0, "
        Me.sprImprovement.BackColor = System.Drawing.Color.Transparent
        Me.sprImprovement.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprImprovement, "")
        Me.sprImprovement.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprImprovement.ContextMenuStrip = Me.cmsAddDel
        Me.sprImprovement.EditModeReplace = True
        Me.sprImprovement.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprImprovement.Location = New System.Drawing.Point(8, 25)
        Me.sprImprovement.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprImprovement, True)
        Me.sprImprovement.Name = "sprImprovement"
        Me.sprImprovement.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprImprovement.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprImprovement_Sheet1})
        Me.sprImprovement.Size = New System.Drawing.Size(554, 194)
        Me.sprImprovement.TabIndex = 0
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprImprovement.TextTipAppearance = TipAppearance2
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprImprovement, "")
        Me.sprImprovement.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprImprovement.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprImprovement_Sheet1
        '
        Me.sprImprovement_Sheet1.Reset()
        Me.sprImprovement_Sheet1.SheetName = "Sheet1"
        Me.sprImprovement_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprImprovement_Sheet1.ColumnCount = 4
        Me.sprImprovement_Sheet1.RowCount = 1
        Me.sprImprovement_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "FY of Improvement"
        Me.sprImprovement_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Cost of Improvement"
        Me.sprImprovement_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "(Indexed) Cost of Improvement"
        Me.sprImprovement_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprImprovement_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprImprovement_Sheet1.ColumnHeader.Rows.Get(0).Height = 34.0!
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprImprovement_Sheet1.Columns.Get(0).CellType = ComboBoxCellType2
        Me.sprImprovement_Sheet1.Columns.Get(0).Label = "FY of Improvement"
        Me.sprImprovement_Sheet1.Columns.Get(0).Width = 113.0!
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.MaximumValue = 9.9999999999999E+13R
        NumberCellType8.MinimumValue = -9.9999999999999E+13R
        NumberCellType8.ShowSeparator = True
        Me.sprImprovement_Sheet1.Columns.Get(1).CellType = NumberCellType8
        Me.sprImprovement_Sheet1.Columns.Get(1).Label = "Cost of Improvement"
        Me.sprImprovement_Sheet1.Columns.Get(1).Width = 112.0!
        Me.sprImprovement_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.Transparent
        NumberCellType19.DecimalPlaces = 0
        NumberCellType19.MaximumValue = 9.9999999999999E+13R
        NumberCellType19.MinimumValue = -9.9999999999999E+13R
        NumberCellType19.ShowSeparator = True
        Me.sprImprovement_Sheet1.Columns.Get(2).CellType = NumberCellType19
        Me.sprImprovement_Sheet1.Columns.Get(2).Label = "(Indexed) Cost of Improvement"
        Me.sprImprovement_Sheet1.Columns.Get(2).Locked = False
        Me.sprImprovement_Sheet1.Columns.Get(2).Width = 134.0!
        Me.sprImprovement_Sheet1.Columns.Get(3).Width = 0.0!
        Me.sprImprovement_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprImprovement_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprImprovement_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprImprovement_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprImprovement_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprImprovement_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprImprovement_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'lnkCII
        '
        Me.lnkCII.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lnkCII, "")
        Me.lnkCII.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkCII.Location = New System.Drawing.Point(1152, 10)
        Me.lnkCII.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lnkCII, True)
        Me.lnkCII.Name = "lnkCII"
        Me.lnkCII.Size = New System.Drawing.Size(165, 17)
        Me.lnkCII.TabIndex = 295
        Me.lnkCII.TabStop = True
        Me.lnkCII.Text = "Cost of Inflation Index"
        Me.ToolTip1.SetToolTip(Me.lnkCII, "Click here for Cost of Inflation Index")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lnkCII, "")
        '
        'grbInvestmentDetails
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbInvestmentDetails, "")
        Me.grbInvestmentDetails.Controls.Add(Me.txtTotalExemption)
        Me.grbInvestmentDetails.Controls.Add(Me.txtTotalInvestment)
        Me.grbInvestmentDetails.Controls.Add(Me.btnInvestmentOk)
        Me.grbInvestmentDetails.Controls.Add(Me.sprInvestmentDetails)
        Me.grbInvestmentDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbInvestmentDetails.Location = New System.Drawing.Point(1351, 254)
        Me.grbInvestmentDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbInvestmentDetails, True)
        Me.grbInvestmentDetails.Name = "grbInvestmentDetails"
        Me.grbInvestmentDetails.Padding = New System.Windows.Forms.Padding(4)
        Me.grbInvestmentDetails.Size = New System.Drawing.Size(185, 63)
        Me.grbInvestmentDetails.TabIndex = 4
        Me.grbInvestmentDetails.TabStop = False
        Me.grbInvestmentDetails.Text = "Exemption Details"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbInvestmentDetails, "")
        Me.grbInvestmentDetails.Visible = False
        '
        'txtTotalExemption
        '
        Me.txtTotalExemption.BackColor = System.Drawing.Color.White
        Me.txtTotalExemption.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtTotalExemption, "TextChanged")
        Me.txtTotalExemption.Location = New System.Drawing.Point(463, 208)
        Me.txtTotalExemption.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtTotalExemption, True)
        Me.txtTotalExemption.Name = "txtTotalExemption"
        Me.txtTotalExemption.Size = New System.Drawing.Size(127, 26)
        Me.txtTotalExemption.TabIndex = 31
        Me.txtTotalExemption.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtTotalExemption, "Text")
        '
        'txtTotalInvestment
        '
        Me.txtTotalInvestment.BackColor = System.Drawing.Color.White
        Me.txtTotalInvestment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtTotalInvestment, "TextChanged")
        Me.txtTotalInvestment.Location = New System.Drawing.Point(327, 208)
        Me.txtTotalInvestment.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtTotalInvestment, True)
        Me.txtTotalInvestment.Name = "txtTotalInvestment"
        Me.txtTotalInvestment.Size = New System.Drawing.Size(127, 26)
        Me.txtTotalInvestment.TabIndex = 30
        Me.txtTotalInvestment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtTotalInvestment, "Text")
        '
        'btnInvestmentOk
        '
        Me.btnInvestmentOk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnInvestmentOk, "")
        Me.btnInvestmentOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInvestmentOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInvestmentOk.Location = New System.Drawing.Point(219, 206)
        Me.btnInvestmentOk.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnInvestmentOk, True)
        Me.btnInvestmentOk.Name = "btnInvestmentOk"
        Me.btnInvestmentOk.Size = New System.Drawing.Size(100, 31)
        Me.btnInvestmentOk.TabIndex = 3
        Me.btnInvestmentOk.Text = "&Ok"
        Me.btnInvestmentOk.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnInvestmentOk, "")
        '
        'sprInvestmentDetails
        '
        Me.sprInvestmentDetails.About = "3.0.2004.2005"
        Me.sprInvestmentDetails.AccessibleDescription = "sprInvestmentDetails, Sheet1, Row 0, Column 0, "
        Me.sprInvestmentDetails.BackColor = System.Drawing.Color.Transparent
        Me.sprInvestmentDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprInvestmentDetails, "")
        Me.sprInvestmentDetails.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprInvestmentDetails.ContextMenuStrip = Me.cmsAddDel
        Me.sprInvestmentDetails.EditModeReplace = True
        Me.sprInvestmentDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprInvestmentDetails.Location = New System.Drawing.Point(8, 25)
        Me.sprInvestmentDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprInvestmentDetails, True)
        Me.sprInvestmentDetails.Name = "sprInvestmentDetails"
        Me.sprInvestmentDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprInvestmentDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprInvestmentDetails_Sheet1})
        Me.sprInvestmentDetails.Size = New System.Drawing.Size(638, 176)
        Me.sprInvestmentDetails.TabIndex = 2
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprInvestmentDetails.TextTipAppearance = TipAppearance3
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprInvestmentDetails, "")
        Me.sprInvestmentDetails.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprInvestmentDetails.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprInvestmentDetails_Sheet1
        '
        Me.sprInvestmentDetails_Sheet1.Reset()
        Me.sprInvestmentDetails_Sheet1.SheetName = "Sheet1"
        Me.sprInvestmentDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprInvestmentDetails_Sheet1.ColumnCount = 4
        Me.sprInvestmentDetails_Sheet1.RowCount = 3
        Me.sprInvestmentDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Asset No"
        Me.sprInvestmentDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Capital gain"
        Me.sprInvestmentDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Investment (Rs.)"
        Me.sprInvestmentDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Exemption (Rs.)"
        Me.sprInvestmentDetails_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprInvestmentDetails_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprInvestmentDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 29.0!
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.ListWidth = 0
        Me.sprInvestmentDetails_Sheet1.Columns.Get(0).CellType = ComboBoxCellType3
        Me.sprInvestmentDetails_Sheet1.Columns.Get(0).Label = "Asset No"
        Me.sprInvestmentDetails_Sheet1.Columns.Get(0).Width = 87.0!
        NumberCellType20.DecimalPlaces = 0
        NumberCellType20.MaximumValue = 9.9999999999999E+13R
        NumberCellType20.MinimumValue = -9.9999999999999E+13R
        Me.sprInvestmentDetails_Sheet1.Columns.Get(1).CellType = NumberCellType20
        Me.sprInvestmentDetails_Sheet1.Columns.Get(1).Label = "Capital gain"
        Me.sprInvestmentDetails_Sheet1.Columns.Get(1).Width = 98.0!
    End Sub

End Class
