Partial Class frmBalanceSheet_PL
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()

        Me.sprBalSheetInd_Sheet1.Cells.Get(12, 3).ColumnSpan = 2
        Me.sprBalSheetInd_Sheet1.Cells.Get(12, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(12, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(12, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(12, 3).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(12, 3).Value = "Rupee Loans"
        Me.sprBalSheetInd_Sheet1.Cells.Get(12, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Dim TextCellType237 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType237.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(12, 4).CellType = TextCellType237
        Me.sprBalSheetInd_Sheet1.Cells.Get(12, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(12, 4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(12, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(12, 4).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(12, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBalSheetInd_Sheet1.Cells.Get(12, 5).StyleName = "Font2819"
        Me.sprBalSheetInd_Sheet1.Cells.Get(12, 6).StyleName = "Color3260"
        Me.sprBalSheetInd_Sheet1.Cells.Get(13, 0).BackColor = System.Drawing.Color.Transparent
        Dim TextCellType238 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType238.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(13, 0).CellType = TextCellType238
        Me.sprBalSheetInd_Sheet1.Cells.Get(13, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(13, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(13, 0).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(13, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Dim TextCellType239 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType239.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(13, 1).CellType = TextCellType239
        Me.sprBalSheetInd_Sheet1.Cells.Get(13, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(13, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(13, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(13, 1).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(13, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Dim TextCellType240 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType240.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(13, 2).CellType = TextCellType240
        Me.sprBalSheetInd_Sheet1.Cells.Get(13, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(13, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(13, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(13, 2).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(13, 2).RowSpan = 3
        Me.sprBalSheetInd_Sheet1.Cells.Get(13, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Dim TextCellType241 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType241.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(13, 3).CellType = TextCellType241
        Me.sprBalSheetInd_Sheet1.Cells.Get(13, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(13, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(13, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBalSheetInd_Sheet1.Cells.Get(13, 3).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(13, 3).Value = "A"
        Me.sprBalSheetInd_Sheet1.Cells.Get(13, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Dim TextCellType242 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType242.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(13, 4).CellType = TextCellType242
        Me.sprBalSheetInd_Sheet1.Cells.Get(13, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(13, 4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(13, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(13, 4).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(13, 4).Value = "From Banks"
        Me.sprBalSheetInd_Sheet1.Cells.Get(13, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBalSheetInd_Sheet1.Cells.Get(13, 5).StyleName = "Button3820"
        Me.sprBalSheetInd_Sheet1.Cells.Get(13, 5).Tag = "Secured Loan from Banks-BS"
        Me.sprBalSheetInd_Sheet1.Cells.Get(13, 6).StyleName = "Font3868"
        Me.sprBalSheetInd_Sheet1.Cells.Get(14, 0).BackColor = System.Drawing.Color.Transparent
        Dim TextCellType243 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType243.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(14, 0).CellType = TextCellType243
        Me.sprBalSheetInd_Sheet1.Cells.Get(14, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(14, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(14, 0).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(14, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Dim TextCellType244 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType244.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(14, 1).CellType = TextCellType244
        Me.sprBalSheetInd_Sheet1.Cells.Get(14, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(14, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(14, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(14, 1).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(14, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Dim TextCellType245 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType245.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(14, 2).CellType = TextCellType245
        Me.sprBalSheetInd_Sheet1.Cells.Get(14, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(14, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(14, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(14, 2).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(14, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Dim TextCellType246 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType246.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(14, 3).CellType = TextCellType246
        Me.sprBalSheetInd_Sheet1.Cells.Get(14, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(14, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(14, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBalSheetInd_Sheet1.Cells.Get(14, 3).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(14, 3).Value = "B"
        Me.sprBalSheetInd_Sheet1.Cells.Get(14, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Dim TextCellType247 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType247.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(14, 4).CellType = TextCellType247
        Me.sprBalSheetInd_Sheet1.Cells.Get(14, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(14, 4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(14, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(14, 4).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(14, 4).Value = "From others"
        Me.sprBalSheetInd_Sheet1.Cells.Get(14, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBalSheetInd_Sheet1.Cells.Get(14, 5).StyleName = "Button3820"
        Me.sprBalSheetInd_Sheet1.Cells.Get(14, 5).Tag = "Secured Lons From others-BS"
        Me.sprBalSheetInd_Sheet1.Cells.Get(14, 6).StyleName = "Font3868"
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 0).BackColor = System.Drawing.Color.Transparent
        Dim TextCellType248 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType248.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 0).CellType = TextCellType248
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 0).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Dim TextCellType249 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType249.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 1).CellType = TextCellType249
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 1).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Dim TextCellType250 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType250.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 2).CellType = TextCellType250
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 2).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Dim TextCellType251 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType251.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 3).CellType = TextCellType251
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 3).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 3).Value = "C"
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Dim TextCellType252 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType252.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 4).CellType = TextCellType252
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 4).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 4).Value = "Total (iiA + iiB)"
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 5).StyleName = "Font2819"
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 5).Value = "iiC"
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 6).Formula = "R14C7+R15C7"
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 6).StyleName = "Color3260"
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 6).Value = 0.0R
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 7).Formula = "R14C8+R15C8"
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 7).StyleName = "Color231"
        Me.sprBalSheetInd_Sheet1.Cells.Get(15, 7).Value = 0.0R
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 0).BackColor = System.Drawing.Color.Transparent
        Dim TextCellType253 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType253.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 0).CellType = TextCellType253
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 0).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Dim TextCellType254 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType254.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 1).CellType = TextCellType254
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 1).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 1).Value = "iii"
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Dim TextCellType255 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType255.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 2).CellType = TextCellType255
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 2).ColumnSpan = 3
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 2).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 2).Value = "Total (ai + aiiC)"
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Dim TextCellType256 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType256.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 3).CellType = TextCellType256
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 3).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Dim TextCellType257 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType257.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 4).CellType = TextCellType257
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 4).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 5).StyleName = "Font2819"
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 5).Value = "aiii"
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 6).Formula = "R12C7+R16C7"
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 6).StyleName = "Color3260"
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 6).Value = 0.0R
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 7).Formula = "R12C8+R16C8"
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 7).StyleName = "Color231"
        Me.sprBalSheetInd_Sheet1.Cells.Get(16, 7).Value = 0.0R
        Me.sprBalSheetInd_Sheet1.Cells.Get(17, 0).BackColor = System.Drawing.Color.Transparent
        Dim TextCellType258 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType258.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(17, 0).CellType = TextCellType258
        Me.sprBalSheetInd_Sheet1.Cells.Get(17, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(17, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(17, 0).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(17, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Dim TextCellType259 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType259.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(17, 1).CellType = TextCellType259
        Me.sprBalSheetInd_Sheet1.Cells.Get(17, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(17, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(17, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBalSheetInd_Sheet1.Cells.Get(17, 1).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(17, 1).Value = "b"
        Me.sprBalSheetInd_Sheet1.Cells.Get(17, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBalSheetInd_Sheet1.Cells.Get(17, 2).BackColor = System.Drawing.Color.Transparent
        Dim TextCellType260 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType260.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(17, 2).CellType = TextCellType260
        Me.sprBalSheetInd_Sheet1.Cells.Get(17, 2).ColumnSpan = 3
        Me.sprBalSheetInd_Sheet1.Cells.Get(17, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(17, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(17, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(17, 2).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(17, 2).Value = "Unsecured loans (including deposits)"
        Me.sprBalSheetInd_Sheet1.Cells.Get(17, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBalSheetInd_Sheet1.Cells.Get(17, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Dim TextCellType261 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType261.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(17, 3).CellType = TextCellType261
        Me.sprBalSheetInd_Sheet1.Cells.Get(17, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(17, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(17, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(17, 3).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(17, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBalSheetInd_Sheet1.Cells.Get(17, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Dim TextCellType262 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType262.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(17, 4).CellType = TextCellType262
        Me.sprBalSheetInd_Sheet1.Cells.Get(17, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(17, 4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(17, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(17, 4).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(17, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBalSheetInd_Sheet1.Cells.Get(17, 5).StyleName = "Font2819"
        Me.sprBalSheetInd_Sheet1.Cells.Get(17, 6).StyleName = "Color3260"
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 0).BackColor = System.Drawing.Color.Transparent
        Dim TextCellType263 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType263.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 0).CellType = TextCellType263
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 0).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Dim TextCellType264 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType264.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 1).CellType = TextCellType264
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 1).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 1).RowSpan = 3
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 2).BackColor = System.Drawing.Color.Transparent
        Dim TextCellType265 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType265.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 2).CellType = TextCellType265
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 2).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 2).Value = "i"
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Dim TextCellType266 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType266.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 3).CellType = TextCellType266
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 3).ColumnSpan = 2
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 3).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 3).Value = "From Banks"
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Dim TextCellType267 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType267.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 4).CellType = TextCellType267
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 4).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 5).StyleName = "Button3820"
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 5).Tag = "Unsecured Loans from banks-BS"
        Me.sprBalSheetInd_Sheet1.Cells.Get(18, 6).StyleName = "Font3868"
        Me.sprBalSheetInd_Sheet1.Cells.Get(19, 0).BackColor = System.Drawing.Color.Transparent
        Dim TextCellType268 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType268.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(19, 0).CellType = TextCellType268
        Me.sprBalSheetInd_Sheet1.Cells.Get(19, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(19, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(19, 0).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(19, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Dim TextCellType269 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType269.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(19, 1).CellType = TextCellType269
        Me.sprBalSheetInd_Sheet1.Cells.Get(19, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(19, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(19, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(19, 1).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(19, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBalSheetInd_Sheet1.Cells.Get(19, 2).BackColor = System.Drawing.Color.Transparent
        Dim TextCellType270 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType270.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(19, 2).CellType = TextCellType270
        Me.sprBalSheetInd_Sheet1.Cells.Get(19, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(19, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(19, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBalSheetInd_Sheet1.Cells.Get(19, 2).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(19, 2).Value = "ii"
        Me.sprBalSheetInd_Sheet1.Cells.Get(19, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Dim TextCellType271 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType271.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(19, 3).CellType = TextCellType271
        Me.sprBalSheetInd_Sheet1.Cells.Get(19, 3).ColumnSpan = 2
        Me.sprBalSheetInd_Sheet1.Cells.Get(19, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(19, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(19, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(19, 3).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(19, 3).Value = "From others"
        Me.sprBalSheetInd_Sheet1.Cells.Get(19, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBalSheetInd_Sheet1.Cells.Get(19, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Dim TextCellType272 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType272.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(19, 4).CellType = TextCellType272
        Me.sprBalSheetInd_Sheet1.Cells.Get(19, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(19, 4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(19, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(19, 4).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(19, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBalSheetInd_Sheet1.Cells.Get(19, 5).StyleName = "Button3820"
        Me.sprBalSheetInd_Sheet1.Cells.Get(19, 5).Tag = "Unsecured Loans from others-BS"
        Me.sprBalSheetInd_Sheet1.Cells.Get(19, 6).StyleName = "Font3868"
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 0).BackColor = System.Drawing.Color.Transparent
        Dim TextCellType273 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType273.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 0).CellType = TextCellType273
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 0).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Dim TextCellType274 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType274.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 1).CellType = TextCellType274
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 1).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 2).BackColor = System.Drawing.Color.Transparent
        Dim TextCellType275 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType275.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 2).CellType = TextCellType275
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 2).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 2).Value = "iii"
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Dim TextCellType276 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType276.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 3).CellType = TextCellType276
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 3).ColumnSpan = 2
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 3).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 3).Value = "Total (bi + bii)"
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Dim TextCellType277 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType277.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 4).CellType = TextCellType277
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 4).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 5).StyleName = "Font2819"
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 5).Value = "biii"
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 6).Formula = "R19C7+R20C7"
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 6).StyleName = "Color3260"
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 6).Value = 0.0R
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 7).Formula = "R19C8+R20C8"
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 7).StyleName = "Color231"
        Me.sprBalSheetInd_Sheet1.Cells.Get(20, 7).Value = 0.0R
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 0).BackColor = System.Drawing.Color.Transparent
        Dim TextCellType278 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType278.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 0).CellType = TextCellType278
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 0).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Dim TextCellType279 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType279.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 1).CellType = TextCellType279
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 1).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 1).Value = "c"
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 2).BackColor = System.Drawing.Color.Transparent
        Dim TextCellType280 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType280.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 2).CellType = TextCellType280
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 2).ColumnSpan = 3
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 2).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 2).Value = "Total Loan Funds (aiii + biii)"
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Dim TextCellType281 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType281.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 3).CellType = TextCellType281
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 3).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Dim TextCellType282 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType282.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 4).CellType = TextCellType282
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 4).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 5).StyleName = "Font2819"
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 5).Value = "2c"
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 6).Formula = "R17C7+R21C7"
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 6).StyleName = "Color3260"
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 6).Value = 0.0R
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 7).Formula = "R17C8+R21C8"
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 7).StyleName = "Color231"
        Me.sprBalSheetInd_Sheet1.Cells.Get(21, 7).Value = 0.0R
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 0).BackColor = System.Drawing.Color.Transparent
        Dim TextCellType283 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType283.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 0).CellType = TextCellType283
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 0).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 0).Value = "3"
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Dim TextCellType284 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType284.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 1).CellType = TextCellType284
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 1).ColumnSpan = 4
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 1).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 1).Value = "Deferred tax liability"
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Dim TextCellType285 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType285.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 2).CellType = TextCellType285
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 2).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Dim TextCellType286 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType286.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 3).CellType = TextCellType286
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 3).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Dim TextCellType287 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType287.Static = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 4).CellType = TextCellType287
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 4).Locked = False
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 5).StyleName = "Button3820"
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 5).Tag = "Deferred tax liability-BS"
        Me.sprBalSheetInd_Sheet1.Cells.Get(22, 6).StyleName = "Font3868"
        Me.sprBalSheetInd_Sheet1.Cells.Get(23, 0).Value = "4"
        Me.sprBalSheetInd_Sheet1.Cells.Get(23, 1).ColumnSpan = 4
        Me.sprBalSheetInd_Sheet1.Cells.Get(23, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalSheetInd_Sheet1.Cells.Get(23, 1).ForeColor = System.Drawing.Color.Black
        Me.sprBalSheetInd_Sheet1.Cells.Get(23, 1).Value = "Advances"
        Me.sprBalSheetInd_Sheet1.Cells.Get(23, 5).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(23, 5).Locked = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(23, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprBalSheetInd_Sheet1.Cells.Get(23, 6).Locked = True
        Me.sprBalSheetInd_Sheet1.Cells.Get(24, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalSheetInd_Sheet1.Cells.Get(24, 1).ForeColor = System.Drawing.Color.Black
        Me.sprBalSheetInd_Sheet1.Cells.Get(24, 1).Value = "i"
        Me.sprBalSheetInd_Sheet1.Cells.Get(24, 2).ColumnSpan = 3
        Me.sprBalSheetInd_Sheet1.Cells.Get(24, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalSheetInd_Sheet1.Cells.Get(24, 2).ForeColor = System.Drawing.Color.Black
        Me.sprBalSheetInd_Sheet1.Cells.Get(24, 2).Value = "From persons specified in section 40A(2)(b) of the I. T.Act"
        Me.sprBalSheetInd_Sheet1.Cells.Get(24, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalSheetInd_Sheet1.Cells.Get(24, 5).Value = "4i"
        Me.sprBalSheetInd_Sheet1.Cells.Get(25, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalSheetInd_Sheet1.Cells.Get(25, 1).ForeColor = System.Drawing.Color.Black
        Me.sprBalSheetInd_Sheet1.Cells.Get(25, 1).Value = "ii"
        Me.sprBalSheetInd_Sheet1.Cells.Get(25, 2).ColumnSpan = 3
        Me.sprBalSheetInd_Sheet1.Cells.Get(25, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalSheetInd_Sheet1.Cells.Get(25, 2).ForeColor = System.Drawing.Color.Black
        Me.sprBalSheetInd_Sheet1.Cells.Get(25, 2).Value = "From others ii"
        Me.sprBalSheetInd_Sheet1.Cells.Get(25, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalSheetInd_Sheet1.Cells.Get(25, 5).Value = "4ii"
        Me.sprBalSheetInd_Sheet1.Cells.Get(26, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalSheetInd_Sheet1.Cells.Get(26, 1).ForeColor = System.Drawing.Color.Black
        Me.sprBalSheetInd_Sheet1.Cells.Get(26, 1).Value = "iii"
        Me.sprBalSheetInd_Sheet1.Cells.Get(26, 2).ColumnSpan = 3
        Me.sprBalSheetInd_Sheet1.Cells.Get(26, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalSheetInd_Sheet1.Cells.Get(26, 2).ForeColor = System.Drawing.Color.Black
        Me.sprBalSheetInd_Sheet1.Cells.Get(26, 2).Value = "Total Advances (i + ii)"
        Me.sprBalSheetInd_Sheet1.Cells.Get(26, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

    End Sub

End Class
