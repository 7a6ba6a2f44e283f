Partial Class frmCGAdvanceTax
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
    Me.sprCapitalGainBreakUp = New FarPoint.Win.Spread.FpSpread()
    Me.sprCapitalGainBreakUp_Sheet1 = New FarPoint.Win.Spread.SheetView()
    CType(Me.sprCapitalGainBreakUp, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.sprCapitalGainBreakUp_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'sprCapitalGainBreakUp
    '
    Me.sprCapitalGainBreakUp.About = "3.0.2004.2005"
    Me.sprCapitalGainBreakUp.AccessibleDescription = "sprCapitalGainBreakUp, Sheet1, Row 0, Column 0, Description"
    Me.sprCapitalGainBreakUp.BackColor = System.Drawing.Color.Transparent
    Me.sprCapitalGainBreakUp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.sprCapitalGainBreakUp.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
    Me.sprCapitalGainBreakUp.EditModeReplace = True
    Me.sprCapitalGainBreakUp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
    Me.sprCapitalGainBreakUp.Location = New System.Drawing.Point(11, 10)
    Me.sprCapitalGainBreakUp.Margin = New System.Windows.Forms.Padding(4)
    Me.sprCapitalGainBreakUp.Name = "sprCapitalGainBreakUp"
    Me.sprCapitalGainBreakUp.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.sprCapitalGainBreakUp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCapitalGainBreakUp_Sheet1})
    Me.sprCapitalGainBreakUp.Size = New System.Drawing.Size(1541, 247)
    Me.sprCapitalGainBreakUp.TabIndex = 1
    TipAppearance1.BackColor = System.Drawing.SystemColors.Info
    TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
    Me.sprCapitalGainBreakUp.TextTipAppearance = TipAppearance1
    Me.sprCapitalGainBreakUp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
    '
    'sprCapitalGainBreakUp_Sheet1
    '
    Me.sprCapitalGainBreakUp_Sheet1.Reset()
    Me.sprCapitalGainBreakUp_Sheet1.SheetName = "Sheet1"
    Me.sprCapitalGainBreakUp_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
    Me.sprCapitalGainBreakUp_Sheet1.ColumnCount = 15
    Me.sprCapitalGainBreakUp_Sheet1.RowCount = 7
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 0).Value = "Description"
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 6).Formula = "RC[-5]+RC[-4]+RC[-3]+RC[-2]+RC[-1]"
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 6).Value = 0.0R
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 7).Formula = "IF(RC[-6]*0.1+RC[-5]*0.2+RC[-4]*0.15+RC[-3]*RC[7]+RC[-2]*0.3>0,RC[-6]*0.1+RC[-5]*0" & _
            ".2+RC[-4]*0.15+RC[-3]*RC[7]+RC[-2]*0.3,0)"
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 7).Value = 0.0R
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 10).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 11).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 12).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 13).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 7).Formula = "IF(RC[-6]*0.1+RC[-5]*0.2+RC[-4]*0.15+RC[-3]*RC[7]+RC[-2]*0.3>0,RC[-6]*0.1+RC[-5]*0" & _
            ".2+RC[-4]*0.15+RC[-3]*RC[7]+RC[-2]*0.3,0)"
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 7).Value = 0.0R
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 8).Formula = "RC[-1]"
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 8).Value = 0.0R
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 10).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 10).Formula = "IF(RC[-2]<=R[5]C[-1],0,RC[-2]-IF(R[5]C[-1]<0,0,R[5]C[-1]))"
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 10).Value = 0.0R
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 11).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 11).Formula = "RC[-1]*0.15"
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 11).Value = 0.0R
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 12).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 13).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 7).Formula = "IF(RC[-6]*0.1+RC[-5]*0.2+RC[-4]*0.15+RC[-3]*RC[7]+RC[-2]*0.3>0,RC[-6]*0.1+RC[-5]*0" & _
            ".2+RC[-4]*0.15+RC[-3]*RC[7]+RC[-2]*0.3,0)"
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 7).Value = 0.0R
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 8).Formula = "R[-1]C+RC[-1]"
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 8).Value = 0.0R
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 10).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 10).Formula = "IF(RC[-2]<=R[4]C[-1],0,RC[-2]-IF(R[4]C[-1]<0,0,R[4]C[-1]))"
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 10).Value = 0.0R
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 11).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 11).Formula = "RC[-1]*0.45"
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 11).Value = 0.0R
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 12).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 12).Formula = "RC[-2]*0.3"
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 12).Value = 0.0R
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 13).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 7).Formula = "IF(RC[-6]*0.1+RC[-5]*0.2+RC[-4]*0.15+RC[-3]*RC[7]+RC[-2]*0.3>0,RC[-6]*0.1+RC[-5]*0" & _
            ".2+RC[-4]*0.15+RC[-3]*RC[7]+RC[-2]*0.3,0)"
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 7).Value = 0.0R
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 8).Formula = "R[-1]C+RC[-1]"
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 8).Value = 0.0R
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 10).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 10).Formula = "IF(RC[-2]<=R[3]C[-1],0,RC[-2]-IF(R[3]C[-1]<0,0,R[3]C[-1]))"
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 10).Value = 0.0R
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 11).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 11).Formula = "RC[-1]*0.75"
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 11).Value = 0.0R
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 12).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 12).Formula = "RC[-2]*0.6"
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 12).Value = 0.0R
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 13).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 7).Formula = "IF(RC[-6]*0.1+RC[-5]*0.2+RC[-4]*0.15+RC[-3]*RC[7]+RC[-2]*0.3>0,RC[-6]*0.1+RC[-5]*0" & _
            ".2+RC[-4]*0.15+RC[-3]*RC[7]+RC[-2]*0.3,0)"
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 7).Value = 0.0R
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 8).Formula = "R[-1]C+RC[-1]"
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 8).Value = 0.0R
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 10).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 10).Formula = "IF(RC[-2]<=R[2]C[-1],0,RC[-2]-IF(R[2]C[-1]<0,0,R[2]C[-1]))"
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 10).Value = 0.0R
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 11).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 11).Formula = "RC[-1]"
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 11).Value = 0.0R
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 12).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 12).Formula = "RC[-2]"
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 12).Value = 0.0R
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 13).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 7).Formula = "IF(RC[-6]*0.1+RC[-5]*0.2+RC[-4]*0.15+RC[-3]*RC[7]+RC[-2]*0.3>0,RC[-6]*0.1+RC[-5]*0" & _
            ".2+RC[-4]*0.15+RC[-3]*RC[7]+RC[-2]*0.3,0)"
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 7).Value = 0.0R
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 8).Formula = "R[-1]C+RC[-1]"
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 8).Value = 0.0R
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 10).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 10).Formula = "RC[-2]-RC[-1]"
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 10).Value = 0.0R
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 11).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 12).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 13).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 7).Formula = "IF(RC[-6]*0.1+RC[-5]*0.2+RC[-4]*0.15+RC[-3]*RC[7]+RC[-2]*0.3>0,RC[-6]*0.1+RC[-5]*0" & _
            ".2+RC[-4]*0.15+RC[-3]*RC[7]+RC[-2]*0.3,0)"
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 7).Value = 0.0R
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 8).Formula = "SUM(R[-5]C:R[-1]C)"
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 8).Value = 0.0R
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 9).Formula = "SUM(R[-5]C:R[-1]C)"
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 9).Value = 0.0R
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 10).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 10).Formula = "SUM(R[-5]C:R[-1]C)"
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 10).Value = 0.0R
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 11).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 11).Formula = "SUM(R[-5]C:R[-1]C)"
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 11).Value = 0.0R
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 12).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 12).Formula = "SUM(R[-5]C:R[-1]C)"
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 12).Value = 0.0R
    Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 13).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Capital Gain"
    Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "LTCG @ 10"
    Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "LTCG @ 20"
    Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "STCG u/s 111A @15"
    Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "STCG Others"
    Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "STCG @30"
    Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Total"
    Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "CG Tax"
    Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "CG Liability"
    Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Amount to Setoff"
    Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "CG Liability after setoff"
    Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Company short fall"
    Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "Other than Company short fall"
    Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "AY"
    Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "Avg TaxRate for ApplicableRates"
    Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
    Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
    Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Rows.Get(0).Height = 47.0!
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(0).Label = "Capital Gain"
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(0).Locked = True
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(0).Width = 93.0!
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.Transparent
    NumberCellType1.DecimalPlaces = 0
    NumberCellType1.MaximumValue = 99999999999999.0R
    NumberCellType1.MinimumValue = -99999999999999.0R
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(1).CellType = NumberCellType1
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(1).Label = "LTCG @ 10"
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(1).Width = 87.0!
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.Transparent
    NumberCellType2.DecimalPlaces = 0
    NumberCellType2.MaximumValue = 99999999999999.0R
    NumberCellType2.MinimumValue = -99999999999999.0R
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(2).CellType = NumberCellType2
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(2).Label = "LTCG @ 20"
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(2).Width = 118.0!
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.Transparent
    NumberCellType3.DecimalPlaces = 0
    NumberCellType3.MaximumValue = 99999999999999.0R
    NumberCellType3.MinimumValue = -99999999999999.0R
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(3).CellType = NumberCellType3
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(3).Label = "STCG u/s 111A @15"
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(3).Width = 122.0!
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.Transparent
    NumberCellType4.DecimalPlaces = 0
    NumberCellType4.MaximumValue = 99999999999999.0R
    NumberCellType4.MinimumValue = -99999999999999.0R
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(4).CellType = NumberCellType4
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(4).Label = "STCG Others"
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(4).Width = 86.0!
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.Transparent
    NumberCellType5.DecimalPlaces = 0
    NumberCellType5.MaximumValue = 99999999999999.0R
    NumberCellType5.MinimumValue = -99999999999999.0R
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(5).CellType = NumberCellType5
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(5).Label = "STCG @30"
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(5).Width = 80.0!
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(6).BackColor = System.Drawing.Color.Transparent
    NumberCellType6.DecimalPlaces = 0
    NumberCellType6.MaximumValue = 99999999999999.0R
    NumberCellType6.MinimumValue = -99999999999999.0R
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(6).CellType = NumberCellType6
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(6).Formula = "RC[-5]+RC[-4]+RC[-3]+RC[-2]+RC[-1]"
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(6).Label = "Total"
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(6).Locked = True
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(6).Width = 85.0!
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(7).BackColor = System.Drawing.Color.Transparent
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(7).Formula = "IF(RC[-6]*0.1+RC[-5]*0.2+RC[-4]*0.15+RC[-3]*RC[7]+RC[-2]*0.3>0,RC[-6]*0.1+RC[-5]*0.2" & _
        "+RC[-4]*0.15+RC[-3]*RC[7]+RC[-2]*0.3,0)"
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(7).Label = "CG Tax"
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(7).Width = 79.0!
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(8).BackColor = System.Drawing.Color.Transparent
    NumberCellType7.DecimalPlaces = 0
    NumberCellType7.MaximumValue = 10000000000000.0R
    NumberCellType7.MinimumValue = -1000000000000.0R
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(8).CellType = NumberCellType7
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(8).Label = "CG Liability"
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(8).Width = 109.0!
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(9).BackColor = System.Drawing.Color.Transparent
    NumberCellType8.DecimalPlaces = 0
    NumberCellType8.MaximumValue = 10000000000000.0R
    NumberCellType8.MinimumValue = -1000000000000.0R
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(9).CellType = NumberCellType8
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(9).Label = "Amount to Setoff"
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(9).Width = 100.0!
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(10).BackColor = System.Drawing.Color.Transparent
    NumberCellType9.DecimalPlaces = 0
    NumberCellType9.MaximumValue = 10000000000000.0R
    NumberCellType9.MinimumValue = -1000000000000.0R
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(10).CellType = NumberCellType9
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(10).Label = "CG Liability after setoff"
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(10).Width = 121.0!
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(11).BackColor = System.Drawing.Color.Transparent
    NumberCellType10.DecimalPlaces = 0
    NumberCellType10.MaximumValue = 10000000000000.0R
    NumberCellType10.MinimumValue = -1000000000000.0R
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(11).CellType = NumberCellType10
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(11).Label = "Company short fall"
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(11).Width = 107.0!
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(12).BackColor = System.Drawing.Color.Transparent
    NumberCellType11.DecimalPlaces = 0
    NumberCellType11.MaximumValue = 10000000000000.0R
    NumberCellType11.MinimumValue = -1000000000000.0R
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(12).CellType = NumberCellType11
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(12).Label = "Other than Company short fall"
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(12).Width = 107.0!
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(13).BackColor = System.Drawing.Color.Transparent
    NumberCellType12.DecimalPlaces = 0
    NumberCellType12.MaximumValue = 10000000000000.0R
    NumberCellType12.MinimumValue = -1000000000000.0R
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(13).CellType = NumberCellType12
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(13).Label = "AY"
    NumberCellType13.DecimalPlaces = 3
    NumberCellType13.MaximumValue = 9999999999999.0R
    NumberCellType13.MinimumValue = 0.0R
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(14).CellType = NumberCellType13
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(14).Label = "Avg TaxRate for ApplicableRates"
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(14).Locked = False
    Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(14).Width = 103.0!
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
    'frmCGAdvanceTax
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(1559, 380)
    Me.Controls.Add(Me.sprCapitalGainBreakUp)
    Me.Margin = New System.Windows.Forms.Padding(4)
    Me.Name = "frmCGAdvanceTax"
    Me.Text = "Advance Tax on the Basis of Capital Gain Liability"
    CType(Me.sprCapitalGainBreakUp, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.sprCapitalGainBreakUp_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
End Class
