Partial Class frmBalanceSheet_PL
	Inherits System.Windows.Forms.Form

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart12()
        Dim NamedStyle91 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("BorderEx540", "DataAreaDefault")
        Dim ComplexBorder66 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim NamedStyle92 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text2068", "DataAreaDefault")
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle93 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2187")
        Dim NamedStyle94 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2300")
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle95 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text2402")
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle96 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number2474")
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyle97 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2358")
        Dim NamedStyle98 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number2583")
        Dim NumberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyle99 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font2819")
        Dim NamedStyle100 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2852")
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle101 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2890")
        Dim NamedStyle102 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2939")
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle103 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3260")
        Dim NamedStyle104 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3358")
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle105 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3429")
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle106 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font3223")
        Dim NamedStyle107 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Button3820")
        Dim ButtonCellType4 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NamedStyle108 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font3868")
        Dim NamedStyle109 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color231")
        Dim NamedStyle110 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3016")
        Dim NamedStyle111 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static543")
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle112 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3087")
        Dim NamedStyle113 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color895")
        Dim NamedStyle114 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2951")
        Dim NamedStyle115 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3279")
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle116 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3509")
        Dim NamedStyle117 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3558")
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle118 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3607")
        Dim NamedStyle119 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3678")
        Dim NamedStyle120 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1135")
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle121 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static657")
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle122 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static707")
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle123 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Button844")
        Dim ButtonCellType5 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NamedStyle124 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3313")
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle125 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text2668")
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType3 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType20 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType21 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType22 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType23 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType24 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType25 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType26 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim MaskCellType4 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType27 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType28 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType29 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType30 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType31 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType32 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        NamedStyle91.Border = ComplexBorder66
        NamedStyle91.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle91.Parent = "DataAreaDefault"
        TextCellType5.MaxLength = 60
        NamedStyle92.CellType = TextCellType5
        NamedStyle92.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle92.Parent = "DataAreaDefault"
        NamedStyle93.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle93.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        TextCellType6.Static = True
        NamedStyle94.CellType = TextCellType6
        NamedStyle94.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle94.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle95.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        TextCellType7.MaxLength = 60
        NamedStyle95.CellType = TextCellType7
        NamedStyle95.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle95.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle95.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NumberCellType17.DecimalPlaces = 0
        NumberCellType17.DecimalSeparator = "."
        NumberCellType17.MaximumValue = 999999999999.0R
        NumberCellType17.MinimumValue = -99999999999.0R
        NumberCellType17.Separator = ","
        NamedStyle96.CellType = NumberCellType17
        NamedStyle96.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle96.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle97.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle97.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle97.Locked = True
        NamedStyle98.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType18.DecimalPlaces = 0
        NumberCellType18.DecimalSeparator = "."
        NumberCellType18.MaximumValue = 99999999999999.0R
        NumberCellType18.MinimumValue = -9999999999999.0R
        NumberCellType18.Separator = ","
        NamedStyle98.CellType = NumberCellType18
        NamedStyle98.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle98.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle98.Locked = True
        NamedStyle98.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle99.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle99.Locked = True
        TextCellType8.Static = True
        NamedStyle100.CellType = TextCellType8
        NamedStyle100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle100.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle100.Locked = True
        NamedStyle100.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle101.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle101.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle101.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle101.Locked = True
        NamedStyle102.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType9.Static = True
        NamedStyle102.CellType = TextCellType9
        NamedStyle102.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle102.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle102.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle102.Locked = True
        NamedStyle102.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle103.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle103.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle103.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle103.Locked = True
        TextCellType10.Static = True
        NamedStyle104.CellType = TextCellType10
        NamedStyle104.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle104.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle104.Locked = True
        NamedStyle104.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle105.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType11.Static = True
        NamedStyle105.CellType = TextCellType11
        NamedStyle105.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle105.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle105.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle105.Locked = True
        NamedStyle105.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle106.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle106.Locked = False
        ButtonCellType4.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        ButtonCellType4.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType4.DarkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        ButtonCellType4.Text = "Details"
        ButtonCellType4.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle107.CellType = ButtonCellType4
        NamedStyle107.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle107.Locked = False
        NamedStyle108.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle109.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle109.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle109.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle110.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle110.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle110.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle110.Locked = False
        NamedStyle111.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType12.Static = True
        NamedStyle111.CellType = TextCellType12
        NamedStyle111.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle111.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle111.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle111.Locked = False
        NamedStyle111.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle112.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle112.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle112.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle113.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle113.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle114.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle114.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        TextCellType13.Static = True
        NamedStyle115.CellType = TextCellType13
        NamedStyle115.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle115.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle115.Locked = False
        NamedStyle115.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle116.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        NamedStyle116.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle116.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle116.Locked = True
        NamedStyle117.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        TextCellType14.Static = True
        NamedStyle117.CellType = TextCellType14
        NamedStyle117.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle117.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle117.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle117.Locked = True
        NamedStyle117.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle118.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        NamedStyle118.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle118.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle119.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        NamedStyle119.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle120.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType15.Static = True
        TextCellType15.WordWrap = True
        NamedStyle120.CellType = TextCellType15
        NamedStyle120.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle120.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle120.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle120.Locked = True
        NamedStyle120.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        TextCellType16.Static = True
        NamedStyle121.CellType = TextCellType16
        NamedStyle121.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle121.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle121.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        TextCellType17.Static = True
        NamedStyle122.CellType = TextCellType17
        NamedStyle122.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle122.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle122.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        ButtonCellType5.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        ButtonCellType5.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType5.DarkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        ButtonCellType5.Text = "Details"
        ButtonCellType5.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle123.CellType = ButtonCellType5
        NamedStyle123.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        TextCellType18.Static = True
        NamedStyle124.CellType = TextCellType18
        NamedStyle124.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle124.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle124.Locked = True
        NamedStyle124.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle125.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        TextCellType19.MaxLength = 60
        NamedStyle125.CellType = TextCellType19
        NamedStyle125.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle125.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle125.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprDepChart2.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle91, NamedStyle92, NamedStyle93, NamedStyle94, NamedStyle95, NamedStyle96, NamedStyle97, NamedStyle98, NamedStyle99, NamedStyle100, NamedStyle101, NamedStyle102, NamedStyle103, NamedStyle104, NamedStyle105, NamedStyle106, NamedStyle107, NamedStyle108, NamedStyle109, NamedStyle110, NamedStyle111, NamedStyle112, NamedStyle113, NamedStyle114, NamedStyle115, NamedStyle116, NamedStyle117, NamedStyle118, NamedStyle119, NamedStyle120, NamedStyle121, NamedStyle122, NamedStyle123, NamedStyle124, NamedStyle125})
        Me.sprDepChart2.RetainSelectionBlock = False
        Me.sprDepChart2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDepChart2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDepChart2_Sheet1})
        Me.sprDepChart2.Size = New System.Drawing.Size(1268, 296)
        Me.sprDepChart2.TabIndex = 273
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDepChart2.TextTipAppearance = TipAppearance1
        Me.sprDepChart2.VerticalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
        '
        'sprDepChart2_Sheet1
        '
        Me.sprDepChart2_Sheet1.Reset()
        Me.sprDepChart2_Sheet1.SheetName = "Sheet1"
        Me.sprDepChart2_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDepChart2_Sheet1.ColumnCount = 18
        Me.sprDepChart2_Sheet1.ColumnHeader.RowCount = 2
        Me.sprDepChart2_Sheet1.RowCount = 5
        Me.sprDepChart2_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Asset Type as per sch. II"
        Me.sprDepChart2_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Asset Name"
        Me.sprDepChart2_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Date Of Purchase Of New / Put to Use"
        Me.sprDepChart2_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Original Cost"
        Me.sprDepChart2_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "WDV as on"
        Me.sprDepChart2_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Addition during the Year"
        Me.sprDepChart2_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Useful life as per Sch II, Co. Act, 2013"
        Me.sprDepChart2_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Salvage Value(5 % of D Or F)"
        Me.sprDepChart2_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Depreciable Value (D or F - H)"
        Me.sprDepChart2_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Sale during the Year"
        Me.sprDepChart2_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Sale Date"
        Me.sprDepChart2_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "Balance days of Assets per Remaning life"
        Me.sprDepChart2_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "Days used in year"
        Me.sprDepChart2_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "Rate of Dep. "
        Me.sprDepChart2_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "Dep. Amount"
        Me.sprDepChart2_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "Net block as On"
        Me.sprDepChart2_Sheet1.ColumnHeader.Cells.Get(0, 17).Value = "Profit / Loss on Sale of Asset"
        Me.sprDepChart2_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "E **"
        Me.sprDepChart2_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "F **"
        Me.sprDepChart2_Sheet1.ColumnHeader.Cells.Get(1, 17).Value = "Q=J-(E+F-O)"
        Me.sprDepChart2_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprDepChart2_Sheet1.ColumnHeader.Rows.Get(0).Height = 49.0!
        Me.sprDepChart2_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        NumberCellType19.DecimalPlaces = 0
        NumberCellType19.MaximumValue = 99999999999999.0R
        NumberCellType19.MinimumValue = 0R
        Me.sprDepChart2_Sheet1.Columns.Get(0).CellType = NumberCellType19
        Me.sprDepChart2_Sheet1.Columns.Get(0).Visible = False
        Me.sprDepChart2_Sheet1.Columns.Get(0).Width = 38.0!
        Me.sprDepChart2_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.White
        Me.sprDepChart2_Sheet1.Columns.Get(1).CellType = TextCellType20
        Me.sprDepChart2_Sheet1.Columns.Get(1).Width = 220.0!
        TextCellType21.WordWrap = True
        Me.sprDepChart2_Sheet1.Columns.Get(2).CellType = TextCellType21
        Me.sprDepChart2_Sheet1.Columns.Get(2).Width = 96.0!
        MaskCellType3.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType3.Mask = "##/##/####"
        Me.sprDepChart2_Sheet1.Columns.Get(3).CellType = MaskCellType3
        Me.sprDepChart2_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprDepChart2_Sheet1.Columns.Get(3).Width = 108.0!
        NumberCellType20.DecimalPlaces = 0
        NumberCellType20.MaximumValue = 99999999999999.0R
        NumberCellType20.MinimumValue = 0R
        NumberCellType20.ShowSeparator = True
        Me.sprDepChart2_Sheet1.Columns.Get(4).CellType = NumberCellType20
        Me.sprDepChart2_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprDepChart2_Sheet1.Columns.Get(4).Width = 80.0!
        NumberCellType21.DecimalPlaces = 0
        NumberCellType21.MaximumValue = 99999999999999.0R
        NumberCellType21.MinimumValue = 0R
        NumberCellType21.ShowSeparator = True
        Me.sprDepChart2_Sheet1.Columns.Get(5).CellType = NumberCellType21
        Me.sprDepChart2_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprDepChart2_Sheet1.Columns.Get(5).Label = "E **"
        NumberCellType22.DecimalPlaces = 0
        NumberCellType22.MaximumValue = 99999999999999.0R
        NumberCellType22.MinimumValue = 0R
        NumberCellType22.ShowSeparator = True
        Me.sprDepChart2_Sheet1.Columns.Get(6).CellType = NumberCellType22
        Me.sprDepChart2_Sheet1.Columns.Get(6).Label = "F **"
        Me.sprDepChart2_Sheet1.Columns.Get(6).Width = 76.0!
        NumberCellType23.DecimalPlaces = 0
        NumberCellType23.MaximumValue = 99999999999999.0R
        NumberCellType23.MinimumValue = 0R
        Me.sprDepChart2_Sheet1.Columns.Get(7).CellType = NumberCellType23
        Me.sprDepChart2_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprDepChart2_Sheet1.Columns.Get(7).Width = 91.0!
        Me.sprDepChart2_Sheet1.Columns.Get(8).BackColor = System.Drawing.Color.Silver
        NumberCellType24.DecimalPlaces = 0
        NumberCellType24.MaximumValue = 99999999999999.0R
        NumberCellType24.MinimumValue = 0R
        NumberCellType24.ShowSeparator = True
        Me.sprDepChart2_Sheet1.Columns.Get(8).CellType = NumberCellType24
        Me.sprDepChart2_Sheet1.Columns.Get(8).Width = 93.0!
        Me.sprDepChart2_Sheet1.Columns.Get(9).BackColor = System.Drawing.Color.Silver
        NumberCellType25.DecimalPlaces = 0
        NumberCellType25.MaximumValue = 99999999999999.0R
        NumberCellType25.MinimumValue = 0R
        NumberCellType25.ShowSeparator = True
        Me.sprDepChart2_Sheet1.Columns.Get(9).CellType = NumberCellType25
        Me.sprDepChart2_Sheet1.Columns.Get(9).Width = 90.0!
        NumberCellType26.DecimalPlaces = 0
        NumberCellType26.MaximumValue = 99999999999999.0R
        NumberCellType26.MinimumValue = 0R
        NumberCellType26.ShowSeparator = True
        Me.sprDepChart2_Sheet1.Columns.Get(10).CellType = NumberCellType26
        Me.sprDepChart2_Sheet1.Columns.Get(10).Width = 69.0!
        MaskCellType4.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType4.Mask = "##/##/####"
        Me.sprDepChart2_Sheet1.Columns.Get(11).CellType = MaskCellType4
        Me.sprDepChart2_Sheet1.Columns.Get(11).Width = 73.0!
        Me.sprDepChart2_Sheet1.Columns.Get(12).BackColor = System.Drawing.Color.Silver
        NumberCellType27.DecimalPlaces = 0
        NumberCellType27.MaximumValue = 99999999999999.0R
        NumberCellType27.MinimumValue = -99999999999999.0R
        NumberCellType27.ShowSeparator = True
        Me.sprDepChart2_Sheet1.Columns.Get(12).CellType = NumberCellType27
        Me.sprDepChart2_Sheet1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprDepChart2_Sheet1.Columns.Get(12).Width = 40.0!
        Me.sprDepChart2_Sheet1.Columns.Get(13).BackColor = System.Drawing.Color.Silver
        NumberCellType28.DecimalPlaces = 0
        NumberCellType28.MaximumValue = 99999999999999.0R
        NumberCellType28.MinimumValue = -99999999999999.0R
        Me.sprDepChart2_Sheet1.Columns.Get(13).CellType = NumberCellType28
        Me.sprDepChart2_Sheet1.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprDepChart2_Sheet1.Columns.Get(13).Width = 62.0!
        Me.sprDepChart2_Sheet1.Columns.Get(14).BackColor = System.Drawing.Color.Silver
        NumberCellType29.DecimalPlaces = 2
        NumberCellType29.MaximumValue = 1000.0R
        NumberCellType29.MinimumValue = -1000.0R
        Me.sprDepChart2_Sheet1.Columns.Get(14).CellType = NumberCellType29
        Me.sprDepChart2_Sheet1.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprDepChart2_Sheet1.Columns.Get(14).Width = 62.0!
        Me.sprDepChart2_Sheet1.Columns.Get(15).BackColor = System.Drawing.Color.Silver
        NumberCellType30.DecimalPlaces = 0
        NumberCellType30.MaximumValue = 99999999999999.0R
        NumberCellType30.MinimumValue = -99999999999999.0R
        NumberCellType30.ShowSeparator = True
        Me.sprDepChart2_Sheet1.Columns.Get(15).CellType = NumberCellType30
        Me.sprDepChart2_Sheet1.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprDepChart2_Sheet1.Columns.Get(15).Width = 71.0!
        Me.sprDepChart2_Sheet1.Columns.Get(16).BackColor = System.Drawing.Color.Silver
        NumberCellType31.DecimalPlaces = 0
        NumberCellType31.MaximumValue = 99999999999999.0R
        NumberCellType31.MinimumValue = -99999999999999.0R
        NumberCellType31.ShowSeparator = True
        Me.sprDepChart2_Sheet1.Columns.Get(16).CellType = NumberCellType31
        Me.sprDepChart2_Sheet1.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprDepChart2_Sheet1.Columns.Get(16).Width = 63.0!
        NumberCellType32.DecimalPlaces = 0
        NumberCellType32.MaximumValue = 99999999999999.0R
        NumberCellType32.MinimumValue = -99999999999999.0R
        Me.sprDepChart2_Sheet1.Columns.Get(17).CellType = NumberCellType32
        Me.sprDepChart2_Sheet1.Columns.Get(17).Label = "Q=J-(E+F-O)"
        Me.sprDepChart2_Sheet1.Columns.Get(17).Width = 134.0!
        Me.sprDepChart2_Sheet1.DefaultStyleName = "Text2068"
        Me.sprDepChart2_Sheet1.FrozenColumnCount = 3
        Me.sprDepChart2_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprDepChart2_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprDepChart2_Sheet1.RowHeader.Columns.Get(0).Width = 30.0!
        Me.sprDepChart2_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDepChart2_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDepChart2_Sheet1.Rows.Default.Height = 27.0!
        Me.sprDepChart2_Sheet1.Rows.Get(0).Height = 23.0!
        Me.sprDepChart2_Sheet1.Rows.Get(1).Height = 23.0!
        Me.sprDepChart2_Sheet1.Rows.Get(2).Height = 23.0!
        Me.sprDepChart2_Sheet1.Rows.Get(3).Height = 23.0!
        Me.sprDepChart2_Sheet1.Rows.Get(4).Height = 23.0!
        Me.sprDepChart2_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDepChart2_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDepChart2_Sheet1.StartingColumnNumber = 0
        Me.sprDepChart2_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprDepChart2.SetViewportLeftColumn(0, 0, 3)
        Me.sprDepChart2.SetActiveViewport(0, 0, -1)
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.pnlDepreciation)
        Me.Panel2.Controls.Add(Me.pnlBS)
        Me.Panel2.Controls.Add(Me.pnlPL)
        Me.Panel2.Controls.Add(Me.grbBSDetail)
        Me.Panel2.Controls.Add(Me.pnlHoriBSPL)
        Me.Panel2.Controls.Add(Me.grbGrossBlock)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 80)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1768, 806)
        Me.Panel2.TabIndex = 0
        '
        'pnlPL
        '
        Me.pnlPL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPL.Controls.Add(Me.picUpdateBussName)
        Me.pnlPL.Controls.Add(Me.picAddBussName)
        Me.pnlPL.Controls.Add(Me.sprPLAccountInd)
        Me.pnlPL.Controls.Add(Me.Label17)
        Me.pnlPL.Controls.Add(Me.btnPLImport)
        Me.pnlPL.Controls.Add(Me.sprPLComp)
        Me.pnlPL.Controls.Add(Me.sprPLFirm)
        Me.pnlPL.Controls.Add(Me.Label11)
        Me.pnlPL.Controls.Add(Me.cboBusinessPL)
        Me.pnlPL.Controls.Add(Me.txtProfitAfterTaxPL)
        Me.pnlPL.Controls.Add(Me.Label10)
        Me.pnlPL.Controls.Add(Me.btnSavePL)
        Me.pnlPL.Controls.Add(Me.btnDeletePL)
        Me.pnlPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlPL.Location = New System.Drawing.Point(320, 41)
        Me.pnlPL.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.pnlPL.Name = "pnlPL"
        Me.pnlPL.Size = New System.Drawing.Size(161, 69)
        Me.pnlPL.TabIndex = 278
        Me.pnlPL.Visible = False
        '
        'picUpdateBussName
        '
        Me.picUpdateBussName.BackgroundImage = Global.DorraRex.My.Resources.Resources.updatenew
        Me.picUpdateBussName.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picUpdateBussName.Location = New System.Drawing.Point(49, 5)
        Me.picUpdateBussName.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.picUpdateBussName.Name = "picUpdateBussName"
        Me.picUpdateBussName.Size = New System.Drawing.Size(31, 23)
        Me.picUpdateBussName.TabIndex = 297
        Me.picUpdateBussName.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picUpdateBussName, "Update selected Business Name")
        '
        'picAddBussName
        '
        Me.picAddBussName.BackgroundImage = Global.DorraRex.My.Resources.Resources.Add
        Me.picAddBussName.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picAddBussName.Location = New System.Drawing.Point(16, 5)
        Me.picAddBussName.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.picAddBussName.Name = "picAddBussName"
        Me.picAddBussName.Size = New System.Drawing.Size(31, 23)
        Me.picAddBussName.TabIndex = 296
        Me.picAddBussName.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picAddBussName, "Add New Business in List")
        '
        'sprPLAccountInd
        '
        Me.sprPLAccountInd.About = "3.0.2004.2005"
        Me.sprPLAccountInd.AccessibleDescription = "sprPLAccountInd, Sheet1, Row 0, Column 0, "
        Me.sprPLAccountInd.AllowEditOverflow = True
        Me.sprPLAccountInd.BackColor = System.Drawing.Color.Transparent
        Me.sprPLAccountInd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprPLAccountInd.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprPLAccountInd.EditModeReplace = True
        Me.sprPLAccountInd.HorizontalScrollBarPolicy = CType(2, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.sprPLAccountInd.Location = New System.Drawing.Point(39, 57)
        Me.sprPLAccountInd.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.sprPLAccountInd.Name = "sprPLAccountInd"
    End Sub
End Class
