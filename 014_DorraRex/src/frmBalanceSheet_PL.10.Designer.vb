Partial Class frmBalanceSheet_PL
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart10()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBalanceSheet_PL))
        Dim FarPoint_Win_Spread_NamedStyle16 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("BorderEx624", "DataAreaDefault")
        Dim ComplexBorder60 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim FarPoint_Win_Spread_NamedStyle17 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text4008", "DataAreaDefault")
        Dim ComplexBorder61 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim FarPoint_Win_Spread_CellType_TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FarPoint_Win_Spread_NamedStyle18 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color40")
        Dim FarPoint_Win_Spread_NamedStyle19 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static153")
        Dim FarPoint_Win_Spread_CellType_TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FarPoint_Win_Spread_NamedStyle20 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number362")
        Dim FarPoint_Win_Spread_CellType_NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim FarPoint_Win_Spread_NamedStyle21 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color384")
        Dim FarPoint_Win_Spread_NamedStyle22 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number471")
        Dim FarPoint_Win_Spread_CellType_NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim FarPoint_Win_Spread_NamedStyle23 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font708")
        Dim FarPoint_Win_Spread_NamedStyle24 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static726")
        Dim FarPoint_Win_Spread_CellType_TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FarPoint_Win_Spread_NamedStyle25 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static776")
        Dim FarPoint_Win_Spread_CellType_TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FarPoint_Win_Spread_NamedStyle26 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font869")
        Dim FarPoint_Win_Spread_NamedStyle27 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static902")
        Dim FarPoint_Win_Spread_CellType_TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FarPoint_Win_Spread_NamedStyle28 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color290")
        Dim FarPoint_Win_Spread_NamedStyle29 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text997")
        Dim FarPoint_Win_Spread_CellType_TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FarPoint_Win_Spread_NamedStyle30 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1101")
        Dim FarPoint_Win_Spread_CellType_TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FarPoint_Win_Spread_NamedStyle31 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Style1")
        Dim FarPoint_Win_Spread_NamedStyle32 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color234")
        Dim FarPoint_Win_Spread_NamedStyle33 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color1052")
        Dim FarPoint_Win_Spread_NamedStyle34 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1659")
        Dim FarPoint_Win_Spread_CellType_TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FarPoint_Win_Spread_NamedStyle35 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color1123")
        Dim FarPoint_Win_Spread_NamedStyle36 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font1345")
        Dim FarPoint_Win_Spread_NamedStyle37 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text1961")
        Dim FarPoint_Win_Spread_CellType_TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FarPoint_Win_Spread_NamedStyle38 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font1993")
        Dim FarPoint_Win_Spread_NamedStyle39 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Button2182")
        Dim FarPoint_Win_Spread_CellType_ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim FarPoint_Win_Spread_NamedStyle40 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2935")
        Dim FarPoint_Win_Spread_CellType_TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FarPoint_Win_Spread_NamedStyle41 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3495")
        Dim FarPoint_Win_Spread_CellType_TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FarPoint_Win_Spread_NamedStyle42 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3615")
        Dim FarPoint_Win_Spread_CellType_TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FarPoint_Win_Spread_NamedStyle43 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color4025")
        Dim FarPoint_Win_Spread_NamedStyle44 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2823")
        Dim FarPoint_Win_Spread_NamedStyle45 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text2880")
        Dim FarPoint_Win_Spread_CellType_TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FarPoint_Win_Spread_NamedStyle46 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3007")
        Dim FarPoint_Win_Spread_NamedStyle47 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Button3081")
        Dim FarPoint_Win_Spread_CellType_ButtonCellType2 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim FarPoint_Win_Spread_NamedStyle48 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color835")
        Dim FarPoint_Win_Spread_NamedStyle49 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text3260")
        Dim FarPoint_Win_Spread_CellType_TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FarPoint_Win_Spread_NamedStyle50 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3535")
        Dim FarPoint_Win_Spread_NamedStyle51 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color470")
        Dim FarPoint_Win_Spread_NamedStyle52 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1546")
        Dim FarPoint_Win_Spread_CellType_TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FarPoint_Win_Spread_NamedStyle53 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font3148")
        Dim FarPoint_Win_Spread_NamedStyle54 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3166")
        Dim FarPoint_Win_Spread_CellType_TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FarPoint_Win_Spread_NamedStyle55 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1489")
        Dim FarPoint_Win_Spread_CellType_TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance7 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim FarPoint_Win_Spread_NamedStyle56 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("BorderEx540", "DataAreaDefault")
        Dim ComplexBorder62 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim FarPoint_Win_Spread_NamedStyle57 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text1924", "DataAreaDefault")
        Dim ComplexBorder63 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim FarPoint_Win_Spread_CellType_TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FarPoint_Win_Spread_NamedStyle58 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2133")
        Dim FarPoint_Win_Spread_CellType_TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FarPoint_Win_Spread_NamedStyle59 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number2342")
        Dim FarPoint_Win_Spread_CellType_NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim FarPoint_Win_Spread_NamedStyle60 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2364")
        Dim FarPoint_Win_Spread_NamedStyle61 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number2451")
        Dim FarPoint_Win_Spread_CellType_NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim FarPoint_Win_Spread_NamedStyle62 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Style1")
        Dim FarPoint_Win_Spread_NamedStyle63 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2773")
        Dim FarPoint_Win_Spread_NamedStyle64 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2270")
        Dim FarPoint_Win_Spread_NamedStyle65 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2877")
        Dim FarPoint_Win_Spread_CellType_TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FarPoint_Win_Spread_NamedStyle66 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2915")
        Dim FarPoint_Win_Spread_NamedStyle67 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3072")
        Dim FarPoint_Win_Spread_CellType_TextCellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FarPoint_Win_Spread_NamedStyle68 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3023")
        Dim FarPoint_Win_Spread_NamedStyle69 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2043")
        Dim FarPoint_Win_Spread_NamedStyle70 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font2670")
        Dim FarPoint_Win_Spread_NamedStyle71 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text3360")
        Dim FarPoint_Win_Spread_CellType_TextCellType24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FarPoint_Win_Spread_NamedStyle72 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font3376")
        Dim FarPoint_Win_Spread_NamedStyle73 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text3417")
        Dim FarPoint_Win_Spread_CellType_TextCellType25 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FarPoint_Win_Spread_NamedStyle74 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font3449")
        Dim FarPoint_Win_Spread_NamedStyle75 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Button3683")
        Dim FarPoint_Win_Spread_CellType_ButtonCellType3 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim FarPoint_Win_Spread_NamedStyle76 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3822")
        Dim FarPoint_Win_Spread_CellType_TextCellType26 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FarPoint_Win_Spread_NamedStyle77 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1713")
        Dim FarPoint_Win_Spread_CellType_TextCellType27 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FarPoint_Win_Spread_NamedStyle78 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text2240")
        Dim FarPoint_Win_Spread_CellType_TextCellType28 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FarPoint_Win_Spread_NamedStyle79 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3963")
        Dim FarPoint_Win_Spread_NamedStyle80 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Style2")
        Dim FarPoint_Win_Spread_NamedStyle81 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Button937")
        Dim FarPoint_Win_Spread_CellType_ButtonCellType4 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim FarPoint_Win_Spread_NamedStyle82 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text271")
        Dim FarPoint_Win_Spread_CellType_TextCellType29 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FarPoint_Win_Spread_NamedStyle83 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3254")
        Dim FarPoint_Win_Spread_NamedStyle84 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2675")
        Dim FarPoint_Win_Spread_NamedStyle85 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color1823")
        Dim FarPoint_Win_Spread_NamedStyle86 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text1297")
        Dim FarPoint_Win_Spread_CellType_TextCellType30 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FarPoint_Win_Spread_NamedStyle87 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text1479")
        Dim FarPoint_Win_Spread_CellType_TextCellType31 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FarPoint_Win_Spread_NamedStyle88 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color4018")
        Dim FarPoint_Win_Spread_NamedStyle89 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text1851")
        Dim FarPoint_Win_Spread_CellType_TextCellType32 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FarPoint_Win_Spread_NamedStyle90 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text1978")
        Dim FarPoint_Win_Spread_CellType_TextCellType33 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FarPoint_Win_Spread_NamedStyle91 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color1889")
        Dim FarPoint_Win_Spread_NamedStyle92 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text3389")
        Dim FarPoint_Win_Spread_CellType_TextCellType34 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FarPoint_Win_Spread_NamedStyle93 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3411")
        Dim FarPoint_Win_Spread_NamedStyle94 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2810")
        Dim FarPoint_Win_Spread_CellType_TextCellType35 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance8 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        FarPoint_Win_Spread_NamedStyle16.Border = ComplexBorder60
        FarPoint_Win_Spread_NamedStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        FarPoint_Win_Spread_NamedStyle16.Parent = "DataAreaDefault"
        FarPoint_Win_Spread_NamedStyle17.Border = ComplexBorder61
        FarPoint_Win_Spread_CellType_TextCellType2.MaxLength = 60
        FarPoint_Win_Spread_NamedStyle17.CellType = FarPoint_Win_Spread_CellType_TextCellType2
        FarPoint_Win_Spread_NamedStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        FarPoint_Win_Spread_NamedStyle17.Parent = "DataAreaDefault"
        FarPoint_Win_Spread_NamedStyle18.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_CellType_TextCellType3.Static = True
        FarPoint_Win_Spread_NamedStyle19.CellType = FarPoint_Win_Spread_CellType_TextCellType3
        FarPoint_Win_Spread_NamedStyle19.HorizontalAlignment = CType(1, FarPoint.Win.Spread.CellHorizontalAlignment)
        FarPoint_Win_Spread_NamedStyle19.VerticalAlignment = CType(1, FarPoint.Win.Spread.CellVerticalAlignment)
        FarPoint_Win_Spread_NamedStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FarPoint_Win_Spread_CellType_NumberCellType1.DecimalPlaces = 0
        FarPoint_Win_Spread_CellType_NumberCellType1.DecimalSeparator = "."
        FarPoint_Win_Spread_CellType_NumberCellType1.MaximumValue = 99999999999999.0R
        FarPoint_Win_Spread_CellType_NumberCellType1.MinimumValue = 0R
        FarPoint_Win_Spread_CellType_NumberCellType1.Separator = ","
        FarPoint_Win_Spread_NamedStyle20.CellType = FarPoint_Win_Spread_CellType_NumberCellType1
        FarPoint_Win_Spread_NamedStyle20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle20.HorizontalAlignment = CType(3, FarPoint.Win.Spread.CellHorizontalAlignment)
        FarPoint_Win_Spread_NamedStyle20.VerticalAlignment = CType(1, FarPoint.Win.Spread.CellVerticalAlignment)
        FarPoint_Win_Spread_NamedStyle21.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle21.Locked = True
        FarPoint_Win_Spread_NamedStyle22.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        FarPoint_Win_Spread_CellType_NumberCellType2.DecimalPlaces = 0
        FarPoint_Win_Spread_CellType_NumberCellType2.DecimalSeparator = "."
        FarPoint_Win_Spread_CellType_NumberCellType2.MaximumValue = 99999999999999.0R
        FarPoint_Win_Spread_CellType_NumberCellType2.MinimumValue = -99999999999999.0R
        FarPoint_Win_Spread_CellType_NumberCellType2.Separator = ","
        FarPoint_Win_Spread_NamedStyle22.CellType = FarPoint_Win_Spread_CellType_NumberCellType2
        FarPoint_Win_Spread_NamedStyle22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle22.HorizontalAlignment = CType(3, FarPoint.Win.Spread.CellHorizontalAlignment)
        FarPoint_Win_Spread_NamedStyle22.Locked = True
        FarPoint_Win_Spread_NamedStyle22.VerticalAlignment = CType(1, FarPoint.Win.Spread.CellVerticalAlignment)
        FarPoint_Win_Spread_NamedStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        FarPoint_Win_Spread_CellType_TextCellType4.Static = True
        FarPoint_Win_Spread_NamedStyle24.CellType = FarPoint_Win_Spread_CellType_TextCellType4
        FarPoint_Win_Spread_NamedStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        FarPoint_Win_Spread_NamedStyle24.HorizontalAlignment = CType(2, FarPoint.Win.Spread.CellHorizontalAlignment)
        FarPoint_Win_Spread_NamedStyle24.VerticalAlignment = CType(2, FarPoint.Win.Spread.CellVerticalAlignment)
        FarPoint_Win_Spread_CellType_TextCellType5.Static = True
        FarPoint_Win_Spread_NamedStyle25.CellType = FarPoint_Win_Spread_CellType_TextCellType5
        FarPoint_Win_Spread_NamedStyle25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        FarPoint_Win_Spread_NamedStyle25.HorizontalAlignment = CType(1, FarPoint.Win.Spread.CellHorizontalAlignment)
        FarPoint_Win_Spread_NamedStyle25.VerticalAlignment = CType(2, FarPoint.Win.Spread.CellVerticalAlignment)
        FarPoint_Win_Spread_NamedStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_NamedStyle26.Locked = True
        FarPoint_Win_Spread_CellType_TextCellType6.Static = True
        FarPoint_Win_Spread_NamedStyle27.CellType = FarPoint_Win_Spread_CellType_TextCellType6
        FarPoint_Win_Spread_NamedStyle27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_NamedStyle27.HorizontalAlignment = CType(1, FarPoint.Win.Spread.CellHorizontalAlignment)
        FarPoint_Win_Spread_NamedStyle27.Locked = True
        FarPoint_Win_Spread_NamedStyle27.VerticalAlignment = CType(1, FarPoint.Win.Spread.CellVerticalAlignment)
        FarPoint_Win_Spread_NamedStyle28.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_NamedStyle28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle28.Locked = False
        FarPoint_Win_Spread_NamedStyle29.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FarPoint_Win_Spread_CellType_TextCellType7.MaxLength = 60
        FarPoint_Win_Spread_NamedStyle29.CellType = FarPoint_Win_Spread_CellType_TextCellType7
        FarPoint_Win_Spread_NamedStyle29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_NamedStyle29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle29.HorizontalAlignment = CType(1, FarPoint.Win.Spread.CellHorizontalAlignment)
        FarPoint_Win_Spread_NamedStyle29.Locked = False
        FarPoint_Win_Spread_NamedStyle29.VerticalAlignment = CType(1, FarPoint.Win.Spread.CellVerticalAlignment)
        FarPoint_Win_Spread_NamedStyle30.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FarPoint_Win_Spread_CellType_TextCellType8.Static = True
        FarPoint_Win_Spread_CellType_TextCellType8.WordWrap = True
        FarPoint_Win_Spread_NamedStyle30.CellType = FarPoint_Win_Spread_CellType_TextCellType8
        FarPoint_Win_Spread_NamedStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_NamedStyle30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle30.HorizontalAlignment = CType(1, FarPoint.Win.Spread.CellHorizontalAlignment)
        FarPoint_Win_Spread_NamedStyle30.Locked = False
        FarPoint_Win_Spread_NamedStyle30.VerticalAlignment = CType(1, FarPoint.Win.Spread.CellVerticalAlignment)
        FarPoint_Win_Spread_NamedStyle31.Locked = True
        FarPoint_Win_Spread_NamedStyle32.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_NamedStyle32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle32.Locked = True
        FarPoint_Win_Spread_NamedStyle33.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_NamedStyle33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle33.Locked = True
        FarPoint_Win_Spread_NamedStyle34.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FarPoint_Win_Spread_CellType_TextCellType9.Static = True
        FarPoint_Win_Spread_NamedStyle34.CellType = FarPoint_Win_Spread_CellType_TextCellType9
        FarPoint_Win_Spread_NamedStyle34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_NamedStyle34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle34.HorizontalAlignment = CType(1, FarPoint.Win.Spread.CellHorizontalAlignment)
        FarPoint_Win_Spread_NamedStyle34.Locked = True
        FarPoint_Win_Spread_NamedStyle34.VerticalAlignment = CType(1, FarPoint.Win.Spread.CellVerticalAlignment)
        FarPoint_Win_Spread_NamedStyle35.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_NamedStyle35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_NamedStyle36.Locked = False
        FarPoint_Win_Spread_CellType_TextCellType10.MaxLength = 60
        FarPoint_Win_Spread_NamedStyle37.CellType = FarPoint_Win_Spread_CellType_TextCellType10
        FarPoint_Win_Spread_NamedStyle37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_NamedStyle37.HorizontalAlignment = CType(1, FarPoint.Win.Spread.CellHorizontalAlignment)
        FarPoint_Win_Spread_NamedStyle37.Locked = False
        FarPoint_Win_Spread_NamedStyle37.VerticalAlignment = CType(1, FarPoint.Win.Spread.CellVerticalAlignment)
        FarPoint_Win_Spread_NamedStyle38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_CellType_ButtonCellType1.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        FarPoint_Win_Spread_CellType_ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        FarPoint_Win_Spread_CellType_ButtonCellType1.DarkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        FarPoint_Win_Spread_CellType_ButtonCellType1.Text = "Details"
        FarPoint_Win_Spread_CellType_ButtonCellType1.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle39.CellType = FarPoint_Win_Spread_CellType_ButtonCellType1
        FarPoint_Win_Spread_CellType_TextCellType11.Static = True
        FarPoint_Win_Spread_NamedStyle40.CellType = FarPoint_Win_Spread_CellType_TextCellType11
        FarPoint_Win_Spread_NamedStyle40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_NamedStyle40.HorizontalAlignment = CType(1, FarPoint.Win.Spread.CellHorizontalAlignment)
        FarPoint_Win_Spread_NamedStyle40.Locked = True
        FarPoint_Win_Spread_NamedStyle40.VerticalAlignment = CType(2, FarPoint.Win.Spread.CellVerticalAlignment)
        FarPoint_Win_Spread_CellType_TextCellType12.Static = True
        FarPoint_Win_Spread_NamedStyle41.CellType = FarPoint_Win_Spread_CellType_TextCellType12
        FarPoint_Win_Spread_NamedStyle41.HorizontalAlignment = CType(2, FarPoint.Win.Spread.CellHorizontalAlignment)
        FarPoint_Win_Spread_NamedStyle41.VerticalAlignment = CType(2, FarPoint.Win.Spread.CellVerticalAlignment)
        FarPoint_Win_Spread_CellType_TextCellType13.Static = True
        FarPoint_Win_Spread_NamedStyle42.CellType = FarPoint_Win_Spread_CellType_TextCellType13
        FarPoint_Win_Spread_NamedStyle42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_NamedStyle42.HorizontalAlignment = CType(2, FarPoint.Win.Spread.CellHorizontalAlignment)
        FarPoint_Win_Spread_NamedStyle42.Locked = True
        FarPoint_Win_Spread_NamedStyle42.VerticalAlignment = CType(2, FarPoint.Win.Spread.CellVerticalAlignment)
        FarPoint_Win_Spread_NamedStyle43.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle44.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_NamedStyle44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle44.Locked = True
        FarPoint_Win_Spread_NamedStyle45.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FarPoint_Win_Spread_CellType_TextCellType14.MaxLength = 60
        FarPoint_Win_Spread_NamedStyle45.CellType = FarPoint_Win_Spread_CellType_TextCellType14
        FarPoint_Win_Spread_NamedStyle45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_NamedStyle45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle45.HorizontalAlignment = CType(1, FarPoint.Win.Spread.CellHorizontalAlignment)
        FarPoint_Win_Spread_NamedStyle45.Locked = True
        FarPoint_Win_Spread_NamedStyle45.VerticalAlignment = CType(1, FarPoint.Win.Spread.CellVerticalAlignment)
        FarPoint_Win_Spread_NamedStyle46.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle47.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        FarPoint_Win_Spread_CellType_ButtonCellType2.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        FarPoint_Win_Spread_CellType_ButtonCellType2.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        FarPoint_Win_Spread_CellType_ButtonCellType2.DarkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        FarPoint_Win_Spread_CellType_ButtonCellType2.Text = "Details"
        FarPoint_Win_Spread_CellType_ButtonCellType2.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle47.CellType = FarPoint_Win_Spread_CellType_ButtonCellType2
        FarPoint_Win_Spread_NamedStyle47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle48.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_NamedStyle48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle48.Locked = False
        FarPoint_Win_Spread_CellType_TextCellType15.MaxLength = 160
        FarPoint_Win_Spread_CellType_TextCellType15.Multiline = True
        FarPoint_Win_Spread_NamedStyle49.CellType = FarPoint_Win_Spread_CellType_TextCellType15
        FarPoint_Win_Spread_NamedStyle49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_NamedStyle49.HorizontalAlignment = CType(1, FarPoint.Win.Spread.CellHorizontalAlignment)
        FarPoint_Win_Spread_NamedStyle49.VerticalAlignment = CType(1, FarPoint.Win.Spread.CellVerticalAlignment)
        FarPoint_Win_Spread_NamedStyle50.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_NamedStyle50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle51.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_CellType_TextCellType16.Static = True
        FarPoint_Win_Spread_NamedStyle52.CellType = FarPoint_Win_Spread_CellType_TextCellType16
        FarPoint_Win_Spread_NamedStyle52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_NamedStyle52.HorizontalAlignment = CType(1, FarPoint.Win.Spread.CellHorizontalAlignment)
        FarPoint_Win_Spread_NamedStyle52.VerticalAlignment = CType(2, FarPoint.Win.Spread.CellVerticalAlignment)
        FarPoint_Win_Spread_NamedStyle53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        FarPoint_Win_Spread_CellType_TextCellType17.Static = True
        FarPoint_Win_Spread_NamedStyle54.CellType = FarPoint_Win_Spread_CellType_TextCellType17
        FarPoint_Win_Spread_NamedStyle54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        FarPoint_Win_Spread_NamedStyle54.HorizontalAlignment = CType(2, FarPoint.Win.Spread.CellHorizontalAlignment)
        FarPoint_Win_Spread_NamedStyle54.VerticalAlignment = CType(2, FarPoint.Win.Spread.CellVerticalAlignment)
        FarPoint_Win_Spread_CellType_TextCellType18.Static = True
        FarPoint_Win_Spread_NamedStyle55.CellType = FarPoint_Win_Spread_CellType_TextCellType18
        FarPoint_Win_Spread_NamedStyle55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_NamedStyle55.HorizontalAlignment = CType(2, FarPoint.Win.Spread.CellHorizontalAlignment)
        FarPoint_Win_Spread_NamedStyle55.VerticalAlignment = CType(2, FarPoint.Win.Spread.CellVerticalAlignment)
        Me.sprBSComp.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {FarPoint_Win_Spread_NamedStyle16, FarPoint_Win_Spread_NamedStyle17, FarPoint_Win_Spread_NamedStyle18, FarPoint_Win_Spread_NamedStyle19, FarPoint_Win_Spread_NamedStyle20, FarPoint_Win_Spread_NamedStyle21, FarPoint_Win_Spread_NamedStyle22, FarPoint_Win_Spread_NamedStyle23, FarPoint_Win_Spread_NamedStyle24, FarPoint_Win_Spread_NamedStyle25, FarPoint_Win_Spread_NamedStyle26, FarPoint_Win_Spread_NamedStyle27, FarPoint_Win_Spread_NamedStyle28, FarPoint_Win_Spread_NamedStyle29, FarPoint_Win_Spread_NamedStyle30, FarPoint_Win_Spread_NamedStyle31, FarPoint_Win_Spread_NamedStyle32, FarPoint_Win_Spread_NamedStyle33, FarPoint_Win_Spread_NamedStyle34, FarPoint_Win_Spread_NamedStyle35, FarPoint_Win_Spread_NamedStyle36, FarPoint_Win_Spread_NamedStyle37, FarPoint_Win_Spread_NamedStyle38, FarPoint_Win_Spread_NamedStyle39, FarPoint_Win_Spread_NamedStyle40, FarPoint_Win_Spread_NamedStyle41, FarPoint_Win_Spread_NamedStyle42, FarPoint_Win_Spread_NamedStyle43, FarPoint_Win_Spread_NamedStyle44, FarPoint_Win_Spread_NamedStyle45, FarPoint_Win_Spread_NamedStyle46, FarPoint_Win_Spread_NamedStyle47, FarPoint_Win_Spread_NamedStyle48, FarPoint_Win_Spread_NamedStyle49, FarPoint_Win_Spread_NamedStyle50, FarPoint_Win_Spread_NamedStyle51, FarPoint_Win_Spread_NamedStyle52, FarPoint_Win_Spread_NamedStyle53, FarPoint_Win_Spread_NamedStyle54, FarPoint_Win_Spread_NamedStyle55})
        Me.sprBSComp.RetainSelectionBlock = False
        Me.sprBSComp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprBSComp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBSComp_Sheet1})
        Me.sprBSComp.Size = New System.Drawing.Size(66, 51)
        Me.sprBSComp.TabIndex = 285
        TipAppearance7.BackColor = System.Drawing.SystemColors.Info
        TipAppearance7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance7.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprBSComp.TextTipAppearance = TipAppearance7
        Me.sprBSComp.VerticalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.sprBSComp.Visible = False
        Me.sprBSComp.VisualStyles = CType(2, FarPoint.Win.VisualStyles)
        '
        'sprBSComp_Sheet1
        '
        Me.sprBSComp_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprBSComp_Sheet1.Models = CType(resources.GetObject("sprBSComp_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        Me.sprBSComp_Sheet1.RowHeader.Visible = False
        '
        'sprBSFirm
        '
        Me.sprBSFirm.About = "3.0.2004.2005"
        Me.sprBSFirm.AccessibleDescription = "sprBSFirm, Sheet1, Row 0, Column 0, "
        Me.sprBSFirm.BackColor = System.Drawing.Color.Transparent
        Me.sprBSFirm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprBSFirm.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprBSFirm.EditModeReplace = True
        Me.sprBSFirm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBSFirm.HorizontalScrollBarPolicy = CType(2, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.sprBSFirm.Location = New System.Drawing.Point(256, 65)
        Me.sprBSFirm.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.sprBSFirm.Name = "sprBSFirm"
        FarPoint_Win_Spread_NamedStyle56.Border = ComplexBorder62
        FarPoint_Win_Spread_NamedStyle56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        FarPoint_Win_Spread_NamedStyle56.Parent = "DataAreaDefault"
        FarPoint_Win_Spread_NamedStyle57.Border = ComplexBorder63
        FarPoint_Win_Spread_CellType_TextCellType20.MaxLength = 60
        FarPoint_Win_Spread_NamedStyle57.CellType = FarPoint_Win_Spread_CellType_TextCellType20
        FarPoint_Win_Spread_NamedStyle57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        FarPoint_Win_Spread_NamedStyle57.Parent = "DataAreaDefault"
        FarPoint_Win_Spread_CellType_TextCellType21.Static = True
        FarPoint_Win_Spread_NamedStyle58.CellType = FarPoint_Win_Spread_CellType_TextCellType21
        FarPoint_Win_Spread_NamedStyle58.HorizontalAlignment = CType(1, FarPoint.Win.Spread.CellHorizontalAlignment)
        FarPoint_Win_Spread_NamedStyle58.VerticalAlignment = CType(1, FarPoint.Win.Spread.CellVerticalAlignment)
        FarPoint_Win_Spread_NamedStyle59.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FarPoint_Win_Spread_CellType_NumberCellType3.DecimalPlaces = 0
        FarPoint_Win_Spread_CellType_NumberCellType3.DecimalSeparator = "."
        FarPoint_Win_Spread_CellType_NumberCellType3.MaximumValue = 99999999999999.0R
        FarPoint_Win_Spread_CellType_NumberCellType3.MinimumValue = 0R
        FarPoint_Win_Spread_CellType_NumberCellType3.Separator = ","
        FarPoint_Win_Spread_NamedStyle59.CellType = FarPoint_Win_Spread_CellType_NumberCellType3
        FarPoint_Win_Spread_NamedStyle59.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle59.HorizontalAlignment = CType(3, FarPoint.Win.Spread.CellHorizontalAlignment)
        FarPoint_Win_Spread_NamedStyle59.VerticalAlignment = CType(1, FarPoint.Win.Spread.CellVerticalAlignment)
        FarPoint_Win_Spread_NamedStyle60.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle60.Locked = True
        FarPoint_Win_Spread_NamedStyle61.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        FarPoint_Win_Spread_CellType_NumberCellType4.DecimalPlaces = 0
        FarPoint_Win_Spread_CellType_NumberCellType4.DecimalSeparator = "."
        FarPoint_Win_Spread_CellType_NumberCellType4.MaximumValue = 99999999999999.0R
        FarPoint_Win_Spread_CellType_NumberCellType4.MinimumValue = -9999999999999.0R
        FarPoint_Win_Spread_CellType_NumberCellType4.Separator = ","
        FarPoint_Win_Spread_NamedStyle61.CellType = FarPoint_Win_Spread_CellType_NumberCellType4
        FarPoint_Win_Spread_NamedStyle61.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle61.HorizontalAlignment = CType(3, FarPoint.Win.Spread.CellHorizontalAlignment)
        FarPoint_Win_Spread_NamedStyle61.Locked = True
        FarPoint_Win_Spread_NamedStyle61.VerticalAlignment = CType(1, FarPoint.Win.Spread.CellVerticalAlignment)
        FarPoint_Win_Spread_NamedStyle62.Locked = True
        FarPoint_Win_Spread_NamedStyle63.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle63.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle63.Locked = True
        FarPoint_Win_Spread_NamedStyle64.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_NamedStyle64.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle64.Locked = False
        FarPoint_Win_Spread_NamedStyle65.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FarPoint_Win_Spread_CellType_TextCellType22.Static = True
        FarPoint_Win_Spread_NamedStyle65.CellType = FarPoint_Win_Spread_CellType_TextCellType22
        FarPoint_Win_Spread_NamedStyle65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_NamedStyle65.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle65.HorizontalAlignment = CType(1, FarPoint.Win.Spread.CellHorizontalAlignment)
        FarPoint_Win_Spread_NamedStyle65.Locked = False
        FarPoint_Win_Spread_NamedStyle65.VerticalAlignment = CType(1, FarPoint.Win.Spread.CellVerticalAlignment)
        FarPoint_Win_Spread_NamedStyle66.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_NamedStyle66.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle66.Locked = True
        FarPoint_Win_Spread_NamedStyle67.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FarPoint_Win_Spread_CellType_TextCellType23.Static = True
        FarPoint_Win_Spread_NamedStyle67.CellType = FarPoint_Win_Spread_CellType_TextCellType23
        FarPoint_Win_Spread_NamedStyle67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_NamedStyle67.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle67.HorizontalAlignment = CType(1, FarPoint.Win.Spread.CellHorizontalAlignment)
        FarPoint_Win_Spread_NamedStyle67.Locked = True
        FarPoint_Win_Spread_NamedStyle67.VerticalAlignment = CType(1, FarPoint.Win.Spread.CellVerticalAlignment)
        FarPoint_Win_Spread_NamedStyle68.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle68.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_NamedStyle68.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle69.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle69.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_NamedStyle69.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle69.Locked = True
        FarPoint_Win_Spread_NamedStyle70.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_NamedStyle70.Locked = True
        FarPoint_Win_Spread_CellType_TextCellType24.MaxLength = 60
        FarPoint_Win_Spread_NamedStyle71.CellType = FarPoint_Win_Spread_CellType_TextCellType24
        FarPoint_Win_Spread_NamedStyle71.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_NamedStyle71.HorizontalAlignment = CType(1, FarPoint.Win.Spread.CellHorizontalAlignment)
        FarPoint_Win_Spread_NamedStyle71.Locked = True
        FarPoint_Win_Spread_NamedStyle71.VerticalAlignment = CType(1, FarPoint.Win.Spread.CellVerticalAlignment)
        FarPoint_Win_Spread_NamedStyle72.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_NamedStyle72.Locked = False
        FarPoint_Win_Spread_CellType_TextCellType25.MaxLength = 60
        FarPoint_Win_Spread_NamedStyle73.CellType = FarPoint_Win_Spread_CellType_TextCellType25
        FarPoint_Win_Spread_NamedStyle73.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_NamedStyle73.HorizontalAlignment = CType(1, FarPoint.Win.Spread.CellHorizontalAlignment)
        FarPoint_Win_Spread_NamedStyle73.Locked = False
        FarPoint_Win_Spread_NamedStyle73.VerticalAlignment = CType(1, FarPoint.Win.Spread.CellVerticalAlignment)
        FarPoint_Win_Spread_NamedStyle74.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_CellType_ButtonCellType3.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        FarPoint_Win_Spread_CellType_ButtonCellType3.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        FarPoint_Win_Spread_CellType_ButtonCellType3.DarkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        FarPoint_Win_Spread_CellType_ButtonCellType3.Text = "Details"
        FarPoint_Win_Spread_CellType_ButtonCellType3.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle75.CellType = FarPoint_Win_Spread_CellType_ButtonCellType3
        FarPoint_Win_Spread_CellType_TextCellType26.Static = True
        FarPoint_Win_Spread_NamedStyle76.CellType = FarPoint_Win_Spread_CellType_TextCellType26
        FarPoint_Win_Spread_NamedStyle76.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_NamedStyle76.HorizontalAlignment = CType(1, FarPoint.Win.Spread.CellHorizontalAlignment)
        FarPoint_Win_Spread_NamedStyle76.VerticalAlignment = CType(1, FarPoint.Win.Spread.CellVerticalAlignment)
        FarPoint_Win_Spread_CellType_TextCellType27.Static = True
        FarPoint_Win_Spread_CellType_TextCellType27.WordWrap = True
        FarPoint_Win_Spread_NamedStyle77.CellType = FarPoint_Win_Spread_CellType_TextCellType27
        FarPoint_Win_Spread_NamedStyle77.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_NamedStyle77.HorizontalAlignment = CType(1, FarPoint.Win.Spread.CellHorizontalAlignment)
        FarPoint_Win_Spread_NamedStyle77.Locked = True
        FarPoint_Win_Spread_NamedStyle77.VerticalAlignment = CType(1, FarPoint.Win.Spread.CellVerticalAlignment)
        FarPoint_Win_Spread_CellType_TextCellType28.MaxLength = 60
        FarPoint_Win_Spread_NamedStyle78.CellType = FarPoint_Win_Spread_CellType_TextCellType28
        FarPoint_Win_Spread_NamedStyle78.HorizontalAlignment = CType(2, FarPoint.Win.Spread.CellHorizontalAlignment)
        FarPoint_Win_Spread_NamedStyle78.Locked = True
        FarPoint_Win_Spread_NamedStyle78.VerticalAlignment = CType(1, FarPoint.Win.Spread.CellVerticalAlignment)
        FarPoint_Win_Spread_NamedStyle79.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle79.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_NamedStyle79.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle79.Locked = True
        FarPoint_Win_Spread_NamedStyle80.Locked = False
        FarPoint_Win_Spread_CellType_ButtonCellType4.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        FarPoint_Win_Spread_CellType_ButtonCellType4.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        FarPoint_Win_Spread_CellType_ButtonCellType4.DarkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        FarPoint_Win_Spread_CellType_ButtonCellType4.Text = "Details"
        FarPoint_Win_Spread_CellType_ButtonCellType4.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle81.CellType = FarPoint_Win_Spread_CellType_ButtonCellType4
        FarPoint_Win_Spread_NamedStyle81.Locked = False
        FarPoint_Win_Spread_CellType_TextCellType29.MaxLength = 60
        FarPoint_Win_Spread_NamedStyle82.CellType = FarPoint_Win_Spread_CellType_TextCellType29
        FarPoint_Win_Spread_NamedStyle82.HorizontalAlignment = CType(1, FarPoint.Win.Spread.CellHorizontalAlignment)
        FarPoint_Win_Spread_NamedStyle82.Locked = True
        FarPoint_Win_Spread_NamedStyle82.VerticalAlignment = CType(1, FarPoint.Win.Spread.CellVerticalAlignment)
        FarPoint_Win_Spread_NamedStyle83.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle83.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_NamedStyle83.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle83.Locked = False
        FarPoint_Win_Spread_NamedStyle84.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle84.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_NamedStyle84.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle85.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle85.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_CellType_TextCellType30.MaxLength = 60
        FarPoint_Win_Spread_NamedStyle86.CellType = FarPoint_Win_Spread_CellType_TextCellType30
        FarPoint_Win_Spread_NamedStyle86.HorizontalAlignment = CType(1, FarPoint.Win.Spread.CellHorizontalAlignment)
        FarPoint_Win_Spread_NamedStyle86.Locked = True
        FarPoint_Win_Spread_NamedStyle86.VerticalAlignment = CType(2, FarPoint.Win.Spread.CellVerticalAlignment)
        FarPoint_Win_Spread_NamedStyle87.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FarPoint_Win_Spread_CellType_TextCellType31.MaxLength = 60
        FarPoint_Win_Spread_NamedStyle87.CellType = FarPoint_Win_Spread_CellType_TextCellType31
        FarPoint_Win_Spread_NamedStyle87.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_NamedStyle87.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle87.HorizontalAlignment = CType(1, FarPoint.Win.Spread.CellHorizontalAlignment)
        FarPoint_Win_Spread_NamedStyle87.VerticalAlignment = CType(1, FarPoint.Win.Spread.CellVerticalAlignment)
        FarPoint_Win_Spread_NamedStyle88.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle88.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle88.Locked = True
        FarPoint_Win_Spread_NamedStyle89.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FarPoint_Win_Spread_CellType_TextCellType32.MaxLength = 60
        FarPoint_Win_Spread_NamedStyle89.CellType = FarPoint_Win_Spread_CellType_TextCellType32
        FarPoint_Win_Spread_NamedStyle89.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle89.HorizontalAlignment = CType(1, FarPoint.Win.Spread.CellHorizontalAlignment)
        FarPoint_Win_Spread_NamedStyle89.Locked = True
        FarPoint_Win_Spread_NamedStyle89.VerticalAlignment = CType(1, FarPoint.Win.Spread.CellVerticalAlignment)
        FarPoint_Win_Spread_NamedStyle90.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FarPoint_Win_Spread_CellType_TextCellType33.MaxLength = 60
        FarPoint_Win_Spread_NamedStyle90.CellType = FarPoint_Win_Spread_CellType_TextCellType33
        FarPoint_Win_Spread_NamedStyle90.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle90.HorizontalAlignment = CType(1, FarPoint.Win.Spread.CellHorizontalAlignment)
        FarPoint_Win_Spread_NamedStyle90.VerticalAlignment = CType(1, FarPoint.Win.Spread.CellVerticalAlignment)
        FarPoint_Win_Spread_NamedStyle91.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle91.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle91.Locked = False
        FarPoint_Win_Spread_NamedStyle92.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FarPoint_Win_Spread_CellType_TextCellType34.MaxLength = 60
        FarPoint_Win_Spread_NamedStyle92.CellType = FarPoint_Win_Spread_CellType_TextCellType34
        FarPoint_Win_Spread_NamedStyle92.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle92.HorizontalAlignment = CType(1, FarPoint.Win.Spread.CellHorizontalAlignment)
        FarPoint_Win_Spread_NamedStyle92.Locked = False
        FarPoint_Win_Spread_NamedStyle92.VerticalAlignment = CType(1, FarPoint.Win.Spread.CellVerticalAlignment)
        FarPoint_Win_Spread_NamedStyle93.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FarPoint_Win_Spread_NamedStyle93.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        FarPoint_Win_Spread_CellType_TextCellType35.Static = True
        FarPoint_Win_Spread_NamedStyle94.CellType = FarPoint_Win_Spread_CellType_TextCellType35
        FarPoint_Win_Spread_NamedStyle94.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        FarPoint_Win_Spread_NamedStyle94.HorizontalAlignment = CType(1, FarPoint.Win.Spread.CellHorizontalAlignment)
        FarPoint_Win_Spread_NamedStyle94.VerticalAlignment = CType(2, FarPoint.Win.Spread.CellVerticalAlignment)
        Me.sprBSFirm.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {FarPoint_Win_Spread_NamedStyle56, FarPoint_Win_Spread_NamedStyle57, FarPoint_Win_Spread_NamedStyle58, FarPoint_Win_Spread_NamedStyle59, FarPoint_Win_Spread_NamedStyle60, FarPoint_Win_Spread_NamedStyle61, FarPoint_Win_Spread_NamedStyle62, FarPoint_Win_Spread_NamedStyle63, FarPoint_Win_Spread_NamedStyle64, FarPoint_Win_Spread_NamedStyle65, FarPoint_Win_Spread_NamedStyle66, FarPoint_Win_Spread_NamedStyle67, FarPoint_Win_Spread_NamedStyle68, FarPoint_Win_Spread_NamedStyle69, FarPoint_Win_Spread_NamedStyle70, FarPoint_Win_Spread_NamedStyle71, FarPoint_Win_Spread_NamedStyle72, FarPoint_Win_Spread_NamedStyle73, FarPoint_Win_Spread_NamedStyle74, FarPoint_Win_Spread_NamedStyle75, FarPoint_Win_Spread_NamedStyle76, FarPoint_Win_Spread_NamedStyle77, FarPoint_Win_Spread_NamedStyle78, FarPoint_Win_Spread_NamedStyle79, FarPoint_Win_Spread_NamedStyle80, FarPoint_Win_Spread_NamedStyle81, FarPoint_Win_Spread_NamedStyle82, FarPoint_Win_Spread_NamedStyle83, FarPoint_Win_Spread_NamedStyle84, FarPoint_Win_Spread_NamedStyle85, FarPoint_Win_Spread_NamedStyle86, FarPoint_Win_Spread_NamedStyle87, FarPoint_Win_Spread_NamedStyle88, FarPoint_Win_Spread_NamedStyle89, FarPoint_Win_Spread_NamedStyle90, FarPoint_Win_Spread_NamedStyle91, FarPoint_Win_Spread_NamedStyle92, FarPoint_Win_Spread_NamedStyle93, FarPoint_Win_Spread_NamedStyle94})
        Me.sprBSFirm.RetainSelectionBlock = False
        Me.sprBSFirm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprBSFirm.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBSFirm_Sheet1})
        Me.sprBSFirm.Size = New System.Drawing.Size(74, 50)
        Me.sprBSFirm.TabIndex = 284
        TipAppearance8.BackColor = System.Drawing.SystemColors.Info
        TipAppearance8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance8.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprBSFirm.TextTipAppearance = TipAppearance8
        Me.sprBSFirm.VerticalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.sprBSFirm.Visible = False
        Me.sprBSFirm.VisualStyles = CType(2, FarPoint.Win.VisualStyles)
        '
        'sprBSFirm_Sheet1
        '
        Me.sprBSFirm_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprBSFirm_Sheet1.Models = CType(resources.GetObject("sprBSFirm_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        Me.sprBSFirm_Sheet1.RowHeader.Visible = False
        '
        'btnSaveBS
        '
        Me.btnSaveBS.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveBS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSaveBS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveBS.Location = New System.Drawing.Point(464, 4)
        Me.btnSaveBS.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.btnSaveBS.Name = "btnSaveBS"
        Me.btnSaveBS.Size = New System.Drawing.Size(71, 30)
        Me.btnSaveBS.TabIndex = 277
        Me.btnSaveBS.Text = "&Save"
        Me.ToolTip1.SetToolTip(Me.btnSaveBS, "Save Data")
        Me.btnSaveBS.UseVisualStyleBackColor = False
        '
        'btnDeleteBS
        '
        Me.btnDeleteBS.BackColor = System.Drawing.Color.Transparent
        Me.btnDeleteBS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDeleteBS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteBS.Location = New System.Drawing.Point(536, 4)
        Me.btnDeleteBS.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.btnDeleteBS.Name = "btnDeleteBS"
        Me.btnDeleteBS.Size = New System.Drawing.Size(77, 30)
        Me.btnDeleteBS.TabIndex = 276
        Me.btnDeleteBS.Text = "&Delete"
        Me.ToolTip1.SetToolTip(Me.btnDeleteBS, "Delete selected business")
        Me.btnDeleteBS.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(112, 9)
        Me.Label22.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(102, 17)
        Me.Label22.TabIndex = 274
        Me.Label22.Text = "BusinessName"
        '
        'cboBusinessBS
        '
        Me.cboBusinessBS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBusinessBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBusinessBS.FormattingEnabled = True
        Me.cboBusinessBS.Location = New System.Drawing.Point(224, 5)
        Me.cboBusinessBS.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.cboBusinessBS.Name = "cboBusinessBS"
        Me.cboBusinessBS.Size = New System.Drawing.Size(236, 25)
        Me.cboBusinessBS.TabIndex = 273
        '
        'txtProfitAfterTaxBS
        '
        Me.txtProfitAfterTaxBS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProfitAfterTaxBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProfitAfterTaxBS.Location = New System.Drawing.Point(832, 6)
        Me.txtProfitAfterTaxBS.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.txtProfitAfterTaxBS.Name = "txtProfitAfterTaxBS"
        Me.txtProfitAfterTaxBS.ReadOnly = True
        Me.txtProfitAfterTaxBS.Size = New System.Drawing.Size(161, 26)
        Me.txtProfitAfterTaxBS.TabIndex = 269
        Me.txtProfitAfterTaxBS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(753, 10)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 17)
        Me.Label7.TabIndex = 268
        Me.Label7.Text = "Difference"
        '
        'pnlDepreciation
        '
        Me.pnlDepreciation.AutoScroll = True
        Me.pnlDepreciation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDepreciation.Controls.Add(Me.chkeditdep)
        Me.pnlDepreciation.Controls.Add(Me.chkDepAutoPopulate)
        Me.pnlDepreciation.Controls.Add(Me.Label23)
        Me.pnlDepreciation.Controls.Add(Me.pnlDepreciation1)
        Me.pnlDepreciation.Controls.Add(Me.Label15)
        Me.pnlDepreciation.Controls.Add(Me.txtComNetBlock)
        Me.pnlDepreciation.Controls.Add(Me.txtComDep)
        Me.pnlDepreciation.Controls.Add(Me.txtComSalvage)
        Me.pnlDepreciation.Controls.Add(Me.txtComSale)
        Me.pnlDepreciation.Controls.Add(Me.txtComAddition)
        Me.pnlDepreciation.Controls.Add(Me.txtComWDV)
        Me.pnlDepreciation.Controls.Add(Me.txtComPurchase)
        Me.pnlDepreciation.Controls.Add(Me.Label13)
        Me.pnlDepreciation.Controls.Add(Me.txtClosingBal)
        Me.pnlDepreciation.Controls.Add(Me.txtTotalDepriciation)
        Me.pnlDepreciation.Controls.Add(Me.txtHalfRate2)
        Me.pnlDepreciation.Controls.Add(Me.txtTotalValue)
        Me.pnlDepreciation.Controls.Add(Me.txtSTCG)
        Me.pnlDepreciation.Controls.Add(Me.txtFullRate2)
        Me.pnlDepreciation.Controls.Add(Me.txtHalfRate1)
        Me.pnlDepreciation.Controls.Add(Me.txtFullRate1)
        Me.pnlDepreciation.Controls.Add(Me.txtSalesConsideration)
        Me.pnlDepreciation.Controls.Add(Me.pnlDepreciation2)
        Me.pnlDepreciation.Location = New System.Drawing.Point(423, 62)
        Me.pnlDepreciation.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.pnlDepreciation.Name = "pnlDepreciation"
        Me.pnlDepreciation.Size = New System.Drawing.Size(1906, 776)
        Me.pnlDepreciation.TabIndex = 291
        Me.pnlDepreciation.Visible = False
        '
        'chkeditdep
        '
        Me.chkeditdep.AutoSize = True
        Me.chkeditdep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkeditdep.ForeColor = System.Drawing.Color.DarkRed
        Me.chkeditdep.Location = New System.Drawing.Point(1112, 435)
        Me.chkeditdep.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.chkeditdep.Name = "chkeditdep"
        Me.chkeditdep.Size = New System.Drawing.Size(207, 21)
        Me.chkeditdep.TabIndex = 311
        Me.chkeditdep.Text = " Calculate Manually DEP"
        Me.ToolTip1.SetToolTip(Me.chkeditdep, "Select for edit calculation")
        Me.chkeditdep.UseVisualStyleBackColor = True
        '
        'chkDepAutoPopulate
        '
        Me.chkDepAutoPopulate.AutoSize = True
        Me.chkDepAutoPopulate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDepAutoPopulate.ForeColor = System.Drawing.Color.DarkRed
        Me.chkDepAutoPopulate.Location = New System.Drawing.Point(7, 399)
        Me.chkDepAutoPopulate.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.chkDepAutoPopulate.Name = "chkDepAutoPopulate"
        Me.chkDepAutoPopulate.Size = New System.Drawing.Size(236, 21)
        Me.chkDepAutoPopulate.TabIndex = 310
        Me.chkDepAutoPopulate.Text = "Do not Auto populate in P&&L"
        Me.chkDepAutoPopulate.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Maroon
        Me.Label23.Location = New System.Drawing.Point(17, 773)
        Me.Label23.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(245, 17)
        Me.Label23.TabIndex = 309
        Me.Label23.Text = "**   Column E or F is Mandatory. "
        '
        'pnlDepreciation1
        '
        Me.pnlDepreciation1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlDepreciation1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDepreciation1.Controls.Add(Me.ChkRoundoff)
        Me.pnlDepreciation1.Controls.Add(Me.lbldepnote)
        Me.pnlDepreciation1.Controls.Add(Me.BtnRefreshCal)
        Me.pnlDepreciation1.Controls.Add(Me.lblDepAssetMaster)
        Me.pnlDepreciation1.Controls.Add(Me.txtDepName)
        Me.pnlDepreciation1.Controls.Add(Me.TextBox1)
        Me.pnlDepreciation1.Controls.Add(Me.txtDepDate)
        Me.pnlDepreciation1.Controls.Add(Me.btnDepreciationSave)
        Me.pnlDepreciation1.Controls.Add(Me.sprDepChart)
        Me.pnlDepreciation1.Controls.Add(Me.LinkLabel1)
        Me.pnlDepreciation1.Location = New System.Drawing.Point(7, 10)
        Me.pnlDepreciation1.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.pnlDepreciation1.Name = "pnlDepreciation1"
        ' 65535 wide is more than libgdiplus paints (GDI+ GenericError): the panel is as wide as the form shows it.
        Me.pnlDepreciation1.Size = New System.Drawing.Size(1300, 381)
        Me.pnlDepreciation1.TabIndex = 274
        '
        'lbldepnote
        '
        Me.lbldepnote.AutoSize = True
        Me.lbldepnote.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldepnote.ForeColor = System.Drawing.Color.Red
        Me.lbldepnote.Location = New System.Drawing.Point(24, 40)
        Me.lbldepnote.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lbldepnote.Name = "lbldepnote"
        Me.lbldepnote.Size = New System.Drawing.Size(1174, 24)
        Me.lbldepnote.TabIndex = 319
        Me.lbldepnote.Text = "Note : Make consolidate entry of Block of Asset and Rate to avoid rounding differ" & _
    "ence error in Depreciation Schedules of ITR."
        '
        'BtnRefreshCal
        '
        Me.BtnRefreshCal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnRefreshCal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnRefreshCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRefreshCal.Location = New System.Drawing.Point(1176, 3)
        Me.BtnRefreshCal.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.BtnRefreshCal.Name = "BtnRefreshCal"
        Me.BtnRefreshCal.Size = New System.Drawing.Size(201, 30)
        Me.BtnRefreshCal.TabIndex = 318
        Me.BtnRefreshCal.Text = "&Refresh Calculation"
        Me.BtnRefreshCal.UseVisualStyleBackColor = True
        '
        'lblDepAssetMaster
        '
        Me.lblDepAssetMaster.AutoSize = True
        Me.lblDepAssetMaster.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDepAssetMaster.Location = New System.Drawing.Point(1024, 7)
        Me.lblDepAssetMaster.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDepAssetMaster.Name = "lblDepAssetMaster"
        Me.lblDepAssetMaster.Size = New System.Drawing.Size(131, 20)
        Me.lblDepAssetMaster.TabIndex = 311
        Me.lblDepAssetMaster.TabStop = True
        Me.lblDepAssetMaster.Text = "Assets Master"
        Me.ToolTip1.SetToolTip(Me.lblDepAssetMaster, "Click here to Add / Update Depreciation Asset and Rates.")
        '
        'txtDepName
        '
        Me.txtDepName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDepName.Location = New System.Drawing.Point(2, 5)
        Me.txtDepName.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.txtDepName.Name = "txtDepName"
        Me.txtDepName.Size = New System.Drawing.Size(258, 22)
        Me.txtDepName.TabIndex = 263
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(264, 5)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(178, 26)
        Me.TextBox1.TabIndex = 19
        Me.TextBox1.Text = "Depreciation Chart"
        '
        'txtDepDate
        '
        Me.txtDepDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDepDate.Location = New System.Drawing.Point(449, 6)
        Me.txtDepDate.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.txtDepDate.Name = "txtDepDate"
        Me.txtDepDate.Size = New System.Drawing.Size(209, 22)
        Me.txtDepDate.TabIndex = 272
        '
        'btnDepreciationSave
        '
        Me.btnDepreciationSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDepreciationSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDepreciationSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDepreciationSave.Location = New System.Drawing.Point(673, 4)
    End Sub

End Class
