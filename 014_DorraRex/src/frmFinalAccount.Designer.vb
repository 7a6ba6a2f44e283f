Partial Class frmFinalAccount
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFinalAccount))
        Dim LineBorder1 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim LineBorder2 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim LineBorder3 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim LineBorder4 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim LineBorder5 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim LineBorder6 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim LineBorder7 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim LineBorder8 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim LineBorder9 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, False)
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim LineBorder10 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, False)
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim LineBorder11 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, False)
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim LineBorder12 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, False)
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("BorderEx540", "DataAreaDefault")
        Dim ComplexBorder1 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim NamedStyle2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text2068", "DataAreaDefault")
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle3 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2187")
        Dim NamedStyle4 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2300")
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle5 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text2402")
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle6 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number2474")
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyle7 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2358")
        Dim NamedStyle8 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number2583")
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyle9 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font2819")
        Dim NamedStyle10 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2852")
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle11 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2890")
        Dim NamedStyle12 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2939")
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle13 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3260")
        Dim NamedStyle14 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3358")
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle15 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3429")
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle16 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font3223")
        Dim NamedStyle17 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Button3820")
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NamedStyle18 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font3868")
        Dim NamedStyle19 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color231")
        Dim NamedStyle20 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3016")
        Dim NamedStyle21 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static543")
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle22 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3087")
        Dim NamedStyle23 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color895")
        Dim NamedStyle24 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2951")
        Dim NamedStyle25 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3279")
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle26 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3509")
        Dim NamedStyle27 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3558")
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle28 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3607")
        Dim NamedStyle29 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3678")
        Dim NamedStyle30 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1135")
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle31 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static657")
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle32 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static707")
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle33 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Button844")
        Dim ButtonCellType2 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NamedStyle34 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3313")
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle35 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text2668")
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NamedStyle36 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("BorderEx540", "DataAreaDefault")
        Dim ComplexBorder2 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim NamedStyle37 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text2068", "DataAreaDefault")
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle38 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2187")
        Dim NamedStyle39 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2300")
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle40 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text2402")
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle41 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number2474")
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyle42 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2358")
        Dim NamedStyle43 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number2583")
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyle44 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font2819")
        Dim NamedStyle45 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2852")
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle46 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2890")
        Dim NamedStyle47 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2939")
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle48 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3260")
        Dim NamedStyle49 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3358")
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle50 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3429")
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle51 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font3223")
        Dim NamedStyle52 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Button3820")
        Dim ButtonCellType3 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NamedStyle53 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font3868")
        Dim NamedStyle54 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color231")
        Dim NamedStyle55 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3016")
        Dim NamedStyle56 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static543")
        Dim TextCellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle57 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3087")
        Dim NamedStyle58 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color895")
        Dim NamedStyle59 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2951")
        Dim NamedStyle60 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3279")
        Dim TextCellType24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle61 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3509")
        Dim NamedStyle62 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3558")
        Dim TextCellType25 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle63 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3607")
        Dim NamedStyle64 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3678")
        Dim NamedStyle65 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1135")
        Dim TextCellType26 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle66 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static657")
        Dim TextCellType27 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle67 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static707")
        Dim TextCellType28 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle68 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Button844")
        Dim ButtonCellType4 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NamedStyle69 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3313")
        Dim TextCellType29 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle70 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text2668")
        Dim TextCellType30 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NamedStyle71 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("BorderEx540", "DataAreaDefault")
        Dim ComplexBorder3 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim NamedStyle72 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text2068", "DataAreaDefault")
        Dim TextCellType31 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle73 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2187")
        Dim NamedStyle74 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2300")
        Dim TextCellType32 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle75 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text2402")
        Dim TextCellType33 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle76 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number2474")
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyle77 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2358")
        Dim NamedStyle78 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number2583")
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyle79 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font2819")
        Dim NamedStyle80 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2852")
        Dim TextCellType34 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle81 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2890")
        Dim NamedStyle82 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2939")
        Dim TextCellType35 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle83 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3260")
        Dim NamedStyle84 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3358")
        Dim TextCellType36 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle85 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3429")
        Dim TextCellType37 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle86 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font3223")
        Dim NamedStyle87 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Button3820")
        Dim ButtonCellType5 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NamedStyle88 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font3868")
        Dim NamedStyle89 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color231")
        Dim NamedStyle90 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3016")
        Dim NamedStyle91 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static543")
        Dim TextCellType38 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle92 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3087")
        Dim NamedStyle93 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color895")
        Dim NamedStyle94 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2951")
        Dim NamedStyle95 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3279")
        Dim TextCellType39 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle96 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3509")
        Dim NamedStyle97 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3558")
        Dim TextCellType40 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle98 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3607")
        Dim NamedStyle99 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3678")
        Dim NamedStyle100 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1135")
        Dim TextCellType41 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle101 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static657")
        Dim TextCellType42 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle102 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static707")
        Dim TextCellType43 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle103 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Button844")
        Dim ButtonCellType6 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NamedStyle104 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3313")
        Dim TextCellType44 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle105 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text2668")
        Dim TextCellType45 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnViolet = New System.Windows.Forms.Button()
        Me.btnGreen = New System.Windows.Forms.Button()
        Me.picFinDeleteRow = New System.Windows.Forms.PictureBox()
        Me.picFinPreview = New System.Windows.Forms.PictureBox()
        Me.picFinPrint = New System.Windows.Forms.PictureBox()
        Me.picFinInsertRow = New System.Windows.Forms.PictureBox()
        Me.picFinExcel = New System.Windows.Forms.PictureBox()
        Me.picFinMergePreview = New System.Windows.Forms.PictureBox()
        Me.picFinHtml = New System.Windows.Forms.PictureBox()
        Me.picFinWord = New System.Windows.Forms.PictureBox()
        Me.tsFinalAcc = New System.Windows.Forms.ToolStrip()
        Me.tsbAdd = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbLess = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbBold = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbItalic = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbUnderline = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbIndentIn = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbOut = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbDecimal = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbCalculation = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbHide = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbOneAcc = New System.Windows.Forms.ToolStripButton()
        Me.btnParticulars2 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.fpcboAccountList1 = New System.Windows.Forms.ComboBox()
        Me.btnSaveAcc3 = New System.Windows.Forms.Button()
        Me.cboFYAcc2 = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtRHSTotal1 = New System.Windows.Forms.TextBox()
        Me.txtLHSTotal2 = New System.Windows.Forms.TextBox()
        Me.sprFinancialAccount_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprFinancialAccount = New FarPoint.Win.Spread.FpSpread()
        Me.txtLHSDifference2 = New System.Windows.Forms.TextBox()
        Me.txtLHSDifference1 = New System.Windows.Forms.TextBox()
        Me.txtRHSDifference2 = New System.Windows.Forms.TextBox()
        Me.txtRHSDifference1 = New System.Windows.Forms.TextBox()
        Me.txtRHSTotal2 = New System.Windows.Forms.TextBox()
        Me.txtLHSTotal1 = New System.Windows.Forms.TextBox()
        Me.cboSavedFA2 = New System.Windows.Forms.ComboBox()
        Me.fpcboAccount2 = New System.Windows.Forms.ComboBox()
        Me.sprAccount1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprAccount1 = New FarPoint.Win.Spread.FpSpread()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnAccount1 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnFinancialAccount = New System.Windows.Forms.Button()
        Me.cboSavedFA3 = New System.Windows.Forms.ComboBox()
        Me.btnSaveAcc2 = New System.Windows.Forms.Button()
        Me.cboSavedFA1 = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtFinalDate = New System.Windows.Forms.TextBox()
        Me.txtFinalName = New System.Windows.Forms.TextBox()
        Me.btnFSave = New System.Windows.Forms.Button()
        Me.fpcboAccount1 = New System.Windows.Forms.ComboBox()
        Me.btnAccount2 = New System.Windows.Forms.Button()
        Me.txtLHSTotal3 = New System.Windows.Forms.TextBox()
        Me.sprAccount2_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprAccount2 = New FarPoint.Win.Spread.FpSpread()
        Me.txtLHSDifference3 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtRHSDifference3 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboFY = New System.Windows.Forms.ComboBox()
        Me.txtRHSTotal3 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblFYAcc2 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.picFinDeleteRow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFinPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFinPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFinInsertRow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFinExcel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFinMergePreview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFinHtml, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFinWord, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsFinalAcc.SuspendLayout()
        CType(Me.sprFinancialAccount_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprFinancialAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAccount1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAccount1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAccount2_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAccount2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.btnViolet)
        Me.Panel1.Controls.Add(Me.btnGreen)
        Me.Panel1.Controls.Add(Me.picFinDeleteRow)
        Me.Panel1.Controls.Add(Me.picFinPreview)
        Me.Panel1.Controls.Add(Me.picFinPrint)
        Me.Panel1.Controls.Add(Me.picFinInsertRow)
        Me.Panel1.Controls.Add(Me.picFinExcel)
        Me.Panel1.Controls.Add(Me.picFinMergePreview)
        Me.Panel1.Controls.Add(Me.picFinHtml)
        Me.Panel1.Controls.Add(Me.picFinWord)
        Me.Panel1.Controls.Add(Me.tsFinalAcc)
        Me.Panel1.Controls.Add(Me.btnParticulars2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1155, 35)
        Me.Panel1.TabIndex = 1
        '
        'btnViolet
        '
        Me.btnViolet.BackgroundImage = CType(resources.GetObject("btnViolet.BackgroundImage"), System.Drawing.Image)
        Me.btnViolet.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnViolet.Location = New System.Drawing.Point(952, 3)
        Me.btnViolet.Name = "btnViolet"
        Me.btnViolet.Size = New System.Drawing.Size(26, 23)
        Me.btnViolet.TabIndex = 327
        Me.btnViolet.Text = "Button2"
        Me.btnViolet.UseVisualStyleBackColor = True
        Me.btnViolet.Visible = False
        '
        'btnGreen
        '
        Me.btnGreen.BackgroundImage = CType(resources.GetObject("btnGreen.BackgroundImage"), System.Drawing.Image)
        Me.btnGreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGreen.Location = New System.Drawing.Point(926, 3)
        Me.btnGreen.Name = "btnGreen"
        Me.btnGreen.Size = New System.Drawing.Size(23, 23)
        Me.btnGreen.TabIndex = 326
        Me.btnGreen.Text = "Button1"
        Me.btnGreen.UseVisualStyleBackColor = True
        Me.btnGreen.Visible = False
        '
        'picFinDeleteRow
        '
        Me.picFinDeleteRow.Image = Global.DorraRex.My.Resources.Resources.Delete
        Me.picFinDeleteRow.Location = New System.Drawing.Point(516, 6)
        Me.picFinDeleteRow.Margin = New System.Windows.Forms.Padding(2)
        Me.picFinDeleteRow.Name = "picFinDeleteRow"
        Me.picFinDeleteRow.Size = New System.Drawing.Size(24, 25)
        Me.picFinDeleteRow.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFinDeleteRow.TabIndex = 323
        Me.picFinDeleteRow.TabStop = False
        Me.ToolTip2.SetToolTip(Me.picFinDeleteRow, "Delete Selected Row")
        '
        'picFinPreview
        '
        Me.picFinPreview.Image = Global.DorraRex.My.Resources.Resources._8_Preview
        Me.picFinPreview.Location = New System.Drawing.Point(572, 8)
        Me.picFinPreview.Margin = New System.Windows.Forms.Padding(2)
        Me.picFinPreview.Name = "picFinPreview"
        Me.picFinPreview.Size = New System.Drawing.Size(24, 21)
        Me.picFinPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFinPreview.TabIndex = 324
        Me.picFinPreview.TabStop = False
        Me.ToolTip2.SetToolTip(Me.picFinPreview, "Preview")
        '
        'picFinPrint
        '
        Me.picFinPrint.Image = Global.DorraRex.My.Resources.Resources._9_Print
        Me.picFinPrint.Location = New System.Drawing.Point(596, 7)
        Me.picFinPrint.Margin = New System.Windows.Forms.Padding(2)
        Me.picFinPrint.Name = "picFinPrint"
        Me.picFinPrint.Size = New System.Drawing.Size(24, 23)
        Me.picFinPrint.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFinPrint.TabIndex = 1
        Me.picFinPrint.TabStop = False
        Me.ToolTip2.SetToolTip(Me.picFinPrint, "Print")
        '
        'picFinInsertRow
        '
        Me.picFinInsertRow.Image = CType(resources.GetObject("picFinInsertRow.Image"), System.Drawing.Image)
        Me.picFinInsertRow.Location = New System.Drawing.Point(544, 6)
        Me.picFinInsertRow.Name = "picFinInsertRow"
        Me.picFinInsertRow.Size = New System.Drawing.Size(24, 25)
        Me.picFinInsertRow.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFinInsertRow.TabIndex = 322
        Me.picFinInsertRow.TabStop = False
        Me.ToolTip2.SetToolTip(Me.picFinInsertRow, "Insert Row Above")
        '
        'picFinExcel
        '
        Me.picFinExcel.Image = Global.DorraRex.My.Resources.Resources.Excel
        Me.picFinExcel.Location = New System.Drawing.Point(672, 7)
        Me.picFinExcel.Margin = New System.Windows.Forms.Padding(2)
        Me.picFinExcel.Name = "picFinExcel"
        Me.picFinExcel.Size = New System.Drawing.Size(22, 23)
        Me.picFinExcel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFinExcel.TabIndex = 0
        Me.picFinExcel.TabStop = False
        Me.ToolTip2.SetToolTip(Me.picFinExcel, vbCrLf & "Export To Excel")
        '
        'picFinMergePreview
        '
        Me.picFinMergePreview.Image = CType(resources.GetObject("picFinMergePreview.Image"), System.Drawing.Image)
        Me.picFinMergePreview.Location = New System.Drawing.Point(623, 7)
        Me.picFinMergePreview.Name = "picFinMergePreview"
        Me.picFinMergePreview.Size = New System.Drawing.Size(22, 23)
        Me.picFinMergePreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFinMergePreview.TabIndex = 321
        Me.picFinMergePreview.TabStop = False
        Me.ToolTip2.SetToolTip(Me.picFinMergePreview, "Multiple Preview")
        '
        'picFinHtml
        '
        Me.picFinHtml.Image = Global.DorraRex.My.Resources.Resources.html1
        Me.picFinHtml.Location = New System.Drawing.Point(648, 7)
        Me.picFinHtml.Name = "picFinHtml"
        Me.picFinHtml.Size = New System.Drawing.Size(22, 23)
        Me.picFinHtml.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFinHtml.TabIndex = 318
        Me.picFinHtml.TabStop = False
        Me.ToolTip2.SetToolTip(Me.picFinHtml, "Export To HTML")
        '
        'picFinWord
        '
        Me.picFinWord.Image = Global.DorraRex.My.Resources.Resources.WORD
        Me.picFinWord.Location = New System.Drawing.Point(698, 6)
        Me.picFinWord.Margin = New System.Windows.Forms.Padding(2)
        Me.picFinWord.Name = "picFinWord"
        Me.picFinWord.Size = New System.Drawing.Size(29, 26)
        Me.picFinWord.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFinWord.TabIndex = 325
        Me.picFinWord.TabStop = False
        Me.ToolTip2.SetToolTip(Me.picFinWord, "Export To Word")
        '
        'tsFinalAcc
        '
        Me.tsFinalAcc.Dock = System.Windows.Forms.DockStyle.None
        Me.tsFinalAcc.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.tsFinalAcc.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAdd, Me.ToolStripSeparator1, Me.tsbLess, Me.ToolStripSeparator2, Me.tsbBold, Me.ToolStripSeparator3, Me.tsbItalic, Me.ToolStripSeparator4, Me.tsbUnderline, Me.ToolStripSeparator5, Me.tsbIndentIn, Me.ToolStripSeparator6, Me.tsbOut, Me.ToolStripSeparator7, Me.tsbDecimal, Me.ToolStripSeparator8, Me.tsbCalculation, Me.ToolStripSeparator9, Me.tsbHide, Me.ToolStripSeparator10, Me.tsbOneAcc})
        Me.tsFinalAcc.Location = New System.Drawing.Point(151, 6)
        Me.tsFinalAcc.Name = "tsFinalAcc"
        Me.tsFinalAcc.Size = New System.Drawing.Size(336, 27)
        Me.tsFinalAcc.TabIndex = 312
        Me.tsFinalAcc.Text = "ToolStrip1"
        '
        'tsbAdd
        '
        Me.tsbAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAdd.Image = CType(resources.GetObject("tsbAdd.Image"), System.Drawing.Image)
        Me.tsbAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAdd.Name = "tsbAdd"
        Me.tsbAdd.Size = New System.Drawing.Size(24, 24)
        Me.tsbAdd.Text = "ToolStripButton1"
        Me.tsbAdd.ToolTipText = "Insert text( Add: )"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'tsbLess
        '
        Me.tsbLess.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbLess.Image = CType(resources.GetObject("tsbLess.Image"), System.Drawing.Image)
        Me.tsbLess.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbLess.Name = "tsbLess"
        Me.tsbLess.Size = New System.Drawing.Size(24, 24)
        Me.tsbLess.Text = "ToolStripButton2"
        Me.tsbLess.ToolTipText = "Insert text( Less: )"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 27)
        '
        'tsbBold
        '
        Me.tsbBold.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBold.Image = CType(resources.GetObject("tsbBold.Image"), System.Drawing.Image)
        Me.tsbBold.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbBold.Name = "tsbBold"
        Me.tsbBold.Size = New System.Drawing.Size(24, 24)
        Me.tsbBold.Text = "ToolStripButton3"
        Me.tsbBold.ToolTipText = "Bold (crtl+B)"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 27)
        '
        'tsbItalic
        '
        Me.tsbItalic.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbItalic.Image = CType(resources.GetObject("tsbItalic.Image"), System.Drawing.Image)
        Me.tsbItalic.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbItalic.Name = "tsbItalic"
        Me.tsbItalic.Size = New System.Drawing.Size(24, 24)
        Me.tsbItalic.Text = "ToolStripButton4"
        Me.tsbItalic.ToolTipText = "Italic (crtl+I)"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 27)
        '
        'tsbUnderline
        '
        Me.tsbUnderline.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbUnderline.Image = CType(resources.GetObject("tsbUnderline.Image"), System.Drawing.Image)
        Me.tsbUnderline.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbUnderline.Name = "tsbUnderline"
        Me.tsbUnderline.Size = New System.Drawing.Size(24, 24)
        Me.tsbUnderline.Text = "ToolStripButton5"
        Me.tsbUnderline.ToolTipText = "Underline (crtl+U)"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 27)
        '
        'tsbIndentIn
        '
        Me.tsbIndentIn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbIndentIn.Image = CType(resources.GetObject("tsbIndentIn.Image"), System.Drawing.Image)
        Me.tsbIndentIn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbIndentIn.Name = "tsbIndentIn"
        Me.tsbIndentIn.Size = New System.Drawing.Size(24, 24)
        Me.tsbIndentIn.Text = "ToolStripButton6"
        Me.tsbIndentIn.ToolTipText = "decrease Indent"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 27)
        '
        'tsbOut
        '
        Me.tsbOut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbOut.Image = CType(resources.GetObject("tsbOut.Image"), System.Drawing.Image)
        Me.tsbOut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOut.Name = "tsbOut"
        Me.tsbOut.Size = New System.Drawing.Size(24, 24)
        Me.tsbOut.Text = "ToolStripButton7"
        Me.tsbOut.ToolTipText = "Increase Indent"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 27)
        '
        'tsbDecimal
        '
        Me.tsbDecimal.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDecimal.Image = CType(resources.GetObject("tsbDecimal.Image"), System.Drawing.Image)
        Me.tsbDecimal.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDecimal.Name = "tsbDecimal"
        Me.tsbDecimal.Size = New System.Drawing.Size(24, 24)
        Me.tsbDecimal.Text = "ToolStripButton8"
        Me.tsbDecimal.ToolTipText = "Add/Remove Decimal"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 27)
        '
        'tsbCalculation
        '
        Me.tsbCalculation.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCalculation.Image = CType(resources.GetObject("tsbCalculation.Image"), System.Drawing.Image)
        Me.tsbCalculation.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCalculation.Name = "tsbCalculation"
        Me.tsbCalculation.Size = New System.Drawing.Size(24, 24)
        Me.tsbCalculation.Text = "ToolStripButton9"
        Me.tsbCalculation.ToolTipText = "Auto calculate result of the column"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 27)
        '
        'tsbHide
        '
        Me.tsbHide.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbHide.Image = CType(resources.GetObject("tsbHide.Image"), System.Drawing.Image)
        Me.tsbHide.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbHide.Name = "tsbHide"
        Me.tsbHide.Size = New System.Drawing.Size(24, 24)
        Me.tsbHide.Text = "ToolStripButton1"
        Me.tsbHide.ToolTipText = "Hide/Show To and By columns"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 27)
        '
        'tsbOneAcc
        '
        Me.tsbOneAcc.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbOneAcc.Image = CType(resources.GetObject("tsbOneAcc.Image"), System.Drawing.Image)
        Me.tsbOneAcc.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOneAcc.Name = "tsbOneAcc"
        Me.tsbOneAcc.Size = New System.Drawing.Size(24, 24)
        Me.tsbOneAcc.Text = "ToolStripButton2"
        Me.tsbOneAcc.ToolTipText = "View one Accounts"
        '
        'btnParticulars2
        '
        Me.btnParticulars2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnParticulars2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnParticulars2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnParticulars2.Location = New System.Drawing.Point(35, 6)
        Me.btnParticulars2.Name = "btnParticulars2"
        Me.btnParticulars2.Size = New System.Drawing.Size(99, 24)
        Me.btnParticulars2.TabIndex = 283
        Me.btnParticulars2.Text = "C&ustomise List"
        Me.ToolTip2.SetToolTip(Me.btnParticulars2, "Click here to Add/Update account and particulars list")
        Me.btnParticulars2.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(34, 245)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 13)
        Me.Label4.TabIndex = 282
        Me.Label4.Text = "F.Y."
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Location = New System.Drawing.Point(32, 237)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(994, 1)
        Me.Label12.TabIndex = 290
        Me.Label12.Text = "Label12"
        '
        'fpcboAccountList1
        '
        Me.fpcboAccountList1.DropDownWidth = 224
        Me.fpcboAccountList1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fpcboAccountList1.FormattingEnabled = True
        Me.fpcboAccountList1.Location = New System.Drawing.Point(503, 242)
        Me.fpcboAccountList1.Name = "fpcboAccountList1"
        Me.fpcboAccountList1.Size = New System.Drawing.Size(168, 21)
        Me.fpcboAccountList1.TabIndex = 288
        '
        'btnSaveAcc3
        '
        Me.btnSaveAcc3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSaveAcc3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveAcc3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnSaveAcc3.Location = New System.Drawing.Point(711, 240)
        Me.btnSaveAcc3.Name = "btnSaveAcc3"
        Me.btnSaveAcc3.Size = New System.Drawing.Size(58, 23)
        Me.btnSaveAcc3.TabIndex = 293
        Me.btnSaveAcc3.Text = "Save"
        Me.ToolTip2.SetToolTip(Me.btnSaveAcc3, "Save Here")
        Me.btnSaveAcc3.UseVisualStyleBackColor = True
        '
        'cboFYAcc2
        '
        Me.cboFYAcc2.AutoCompleteCustomSource.AddRange(New String() {"2006-2007", "2007-2008", "2008-2009", "2009-2010", "2010-2011", "2011-2012", "2012-2013", "2013-2014", "2014-2015"})
        Me.cboFYAcc2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFYAcc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFYAcc2.FormattingEnabled = True
        Me.cboFYAcc2.Location = New System.Drawing.Point(68, 240)
        Me.cboFYAcc2.Name = "cboFYAcc2"
        Me.cboFYAcc2.Size = New System.Drawing.Size(80, 24)
        Me.cboFYAcc2.TabIndex = 289
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(416, 245)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(84, 13)
        Me.Label6.TabIndex = 282
        Me.Label6.Text = "Accounts List"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label20.Location = New System.Drawing.Point(774, 244)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(118, 13)
        Me.Label20.TabIndex = 297
        Me.Label20.Text = "Saved Account List"
        '
        'txtRHSTotal1
        '
        Me.txtRHSTotal1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRHSTotal1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRHSTotal1.Location = New System.Drawing.Point(724, 208)
        Me.txtRHSTotal1.Name = "txtRHSTotal1"
        Me.txtRHSTotal1.Size = New System.Drawing.Size(104, 20)
        Me.txtRHSTotal1.TabIndex = 276
        Me.txtRHSTotal1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLHSTotal2
        '
        Me.txtLHSTotal2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLHSTotal2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLHSTotal2.Location = New System.Drawing.Point(334, 439)
        Me.txtLHSTotal2.Name = "txtLHSTotal2"
        Me.txtLHSTotal2.Size = New System.Drawing.Size(100, 20)
        Me.txtLHSTotal2.TabIndex = 287
        Me.txtLHSTotal2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sprFinancialAccount_Sheet1
        '
        Me.sprFinancialAccount_Sheet1.Reset()
        Me.sprFinancialAccount_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprFinancialAccount_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprFinancialAccount_Sheet1.ColumnCount = 8
        Me.sprFinancialAccount_Sheet1.RowCount = 10
        Me.sprFinancialAccount_Sheet1.ColumnHeader.Cells.Get(0, 0).Border = LineBorder1
        Me.sprFinancialAccount_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprFinancialAccount_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.sprFinancialAccount_Sheet1.ColumnHeader.Cells.Get(0, 1).Border = LineBorder2
        Me.sprFinancialAccount_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprFinancialAccount_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Particulars"
        Me.sprFinancialAccount_Sheet1.ColumnHeader.Cells.Get(0, 2).Border = LineBorder3
        Me.sprFinancialAccount_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprFinancialAccount_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Rs."
        Me.sprFinancialAccount_Sheet1.ColumnHeader.Cells.Get(0, 3).Border = LineBorder4
        Me.sprFinancialAccount_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprFinancialAccount_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Rs."
        Me.sprFinancialAccount_Sheet1.ColumnHeader.Cells.Get(0, 4).Border = LineBorder5
        Me.sprFinancialAccount_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprFinancialAccount_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = " "
        Me.sprFinancialAccount_Sheet1.ColumnHeader.Cells.Get(0, 5).Border = LineBorder6
        Me.sprFinancialAccount_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprFinancialAccount_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Particulars"
        Me.sprFinancialAccount_Sheet1.ColumnHeader.Cells.Get(0, 6).Border = LineBorder7
        Me.sprFinancialAccount_Sheet1.ColumnHeader.Cells.Get(0, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprFinancialAccount_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Rs."
        Me.sprFinancialAccount_Sheet1.ColumnHeader.Cells.Get(0, 7).Border = LineBorder8
        Me.sprFinancialAccount_Sheet1.ColumnHeader.Cells.Get(0, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprFinancialAccount_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Rs."
        Me.sprFinancialAccount_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprFinancialAccount_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprFinancialAccount_Sheet1.ColumnHeader.Rows.Get(0).Height = 24.0!
        Me.sprFinancialAccount_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprFinancialAccount_Sheet1.Columns.Get(0).Label = " "
        Me.sprFinancialAccount_Sheet1.Columns.Get(0).Width = 24.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Editable = True
        ComboBoxCellType1.ListWidth = 0
        ComboBoxCellType1.MaxDrop = 10
        ComboBoxCellType1.MaxLength = 1000
        Me.sprFinancialAccount_Sheet1.Columns.Get(1).CellType = ComboBoxCellType1
        Me.sprFinancialAccount_Sheet1.Columns.Get(1).Label = "Particulars"
        Me.sprFinancialAccount_Sheet1.Columns.Get(1).Width = 192.0!
        Me.sprFinancialAccount_Sheet1.Columns.Get(2).Border = LineBorder9
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -99999999999999.0R
        NumberCellType1.ShowSeparator = True
        Me.sprFinancialAccount_Sheet1.Columns.Get(2).CellType = NumberCellType1
        Me.sprFinancialAccount_Sheet1.Columns.Get(2).Label = "Rs."
        Me.sprFinancialAccount_Sheet1.Columns.Get(2).Width = 86.0!
        Me.sprFinancialAccount_Sheet1.Columns.Get(3).Border = LineBorder10
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        NumberCellType2.ShowSeparator = True
        Me.sprFinancialAccount_Sheet1.Columns.Get(3).CellType = NumberCellType2
        Me.sprFinancialAccount_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprFinancialAccount_Sheet1.Columns.Get(3).Label = "Rs."
        Me.sprFinancialAccount_Sheet1.Columns.Get(3).Width = 90.0!
        Me.sprFinancialAccount_Sheet1.Columns.Get(4).Label = " "
        Me.sprFinancialAccount_Sheet1.Columns.Get(4).Width = 20.0!
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Editable = True
        ComboBoxCellType2.ListWidth = 0
        ComboBoxCellType2.MaxDrop = 10
        ComboBoxCellType2.MaxLength = 1000
        Me.sprFinancialAccount_Sheet1.Columns.Get(5).CellType = ComboBoxCellType2
        Me.sprFinancialAccount_Sheet1.Columns.Get(5).Label = "Particulars"
        Me.sprFinancialAccount_Sheet1.Columns.Get(5).Width = 185.0!
        Me.sprFinancialAccount_Sheet1.Columns.Get(6).Border = LineBorder11
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        NumberCellType3.ShowSeparator = True
        Me.sprFinancialAccount_Sheet1.Columns.Get(6).CellType = NumberCellType3
        Me.sprFinancialAccount_Sheet1.Columns.Get(6).Label = "Rs."
        Me.sprFinancialAccount_Sheet1.Columns.Get(6).Width = 91.0!
        Me.sprFinancialAccount_Sheet1.Columns.Get(7).Border = LineBorder12
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999999.0R
        NumberCellType4.ShowSeparator = True
        Me.sprFinancialAccount_Sheet1.Columns.Get(7).CellType = NumberCellType4
        Me.sprFinancialAccount_Sheet1.Columns.Get(7).Label = "Rs."
        Me.sprFinancialAccount_Sheet1.Columns.Get(7).Width = 94.0!
        Me.sprFinancialAccount_Sheet1.DefaultStyleName = "Text2068"
        Me.sprFinancialAccount_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprFinancialAccount_Sheet1.PrintInfo.Footer = ""
        Me.sprFinancialAccount_Sheet1.PrintInfo.Header = ""
        Me.sprFinancialAccount_Sheet1.PrintInfo.JobName = ""
        Me.sprFinancialAccount_Sheet1.PrintInfo.Orientation = FarPoint.Win.Spread.PrintOrientation.Portrait
        Me.sprFinancialAccount_Sheet1.PrintInfo.Printer = ""
        Me.sprFinancialAccount_Sheet1.PrintInfo.UseSmartPrint = True
        Me.sprFinancialAccount_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprFinancialAccount_Sheet1.RowHeader.Columns.Get(0).Width = 30.0!
        Me.sprFinancialAccount_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprFinancialAccount_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprFinancialAccount_Sheet1.RowHeader.Visible = False
        Me.sprFinancialAccount_Sheet1.Rows.Default.Height = 27.0!
        Me.sprFinancialAccount_Sheet1.Rows.Get(0).Height = 22.0!
        Me.sprFinancialAccount_Sheet1.Rows.Get(1).Height = 22.0!
        Me.sprFinancialAccount_Sheet1.Rows.Get(2).Height = 22.0!
        Me.sprFinancialAccount_Sheet1.Rows.Get(3).Height = 22.0!
        Me.sprFinancialAccount_Sheet1.Rows.Get(4).Height = 22.0!
        Me.sprFinancialAccount_Sheet1.Rows.Get(5).Height = 22.0!
        Me.sprFinancialAccount_Sheet1.Rows.Get(6).Height = 22.0!
        Me.sprFinancialAccount_Sheet1.Rows.Get(7).Height = 22.0!
        Me.sprFinancialAccount_Sheet1.Rows.Get(8).Height = 22.0!
        Me.sprFinancialAccount_Sheet1.Rows.Get(9).Height = 22.0!
        Me.sprFinancialAccount_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprFinancialAccount_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprFinancialAccount_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        '
        'sprFinancialAccount
        '
        Me.sprFinancialAccount.About = "3.0.2004.2005"
        Me.sprFinancialAccount.AccessibleDescription = "sprFinancialAccount, Sheet1, Row 0, Column 0, "
        Me.sprFinancialAccount.BackColor = System.Drawing.Color.Transparent
        Me.sprFinancialAccount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprFinancialAccount.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.sprFinancialAccount.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprFinancialAccount.EditModeReplace = True
        Me.sprFinancialAccount.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprFinancialAccount.Location = New System.Drawing.Point(32, 270)
        Me.sprFinancialAccount.Name = "sprFinancialAccount"
        NamedStyle1.Border = ComplexBorder1
        NamedStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle1.Parent = "DataAreaDefault"
        TextCellType1.MaxLength = 60
        NamedStyle2.CellType = TextCellType1
        NamedStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle2.Parent = "DataAreaDefault"
        NamedStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        TextCellType2.Static = True
        NamedStyle4.CellType = TextCellType2
        NamedStyle4.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle4.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        TextCellType3.MaxLength = 60
        NamedStyle5.CellType = TextCellType3
        NamedStyle5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle5.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle5.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.DecimalSeparator = "."
        NumberCellType5.MaximumValue = 999999999999.0R
        NumberCellType5.MinimumValue = -999999999999.0R
        NumberCellType5.Separator = ","
        NamedStyle6.CellType = NumberCellType5
        NamedStyle6.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle6.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle7.Locked = True
        NamedStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.DecimalSeparator = "."
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = -99999999999999.0R
        NumberCellType6.Separator = ","
        NamedStyle8.CellType = NumberCellType6
        NamedStyle8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle8.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle8.Locked = True
        NamedStyle8.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle9.Locked = True
        TextCellType4.Static = True
        NamedStyle10.CellType = TextCellType4
        NamedStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle10.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle10.Locked = True
        NamedStyle10.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle11.Locked = True
        NamedStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType5.Static = True
        NamedStyle12.CellType = TextCellType5
        NamedStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle12.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle12.Locked = True
        NamedStyle12.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle13.Locked = True
        TextCellType6.Static = True
        NamedStyle14.CellType = TextCellType6
        NamedStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle14.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle14.Locked = True
        NamedStyle14.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType7.Static = True
        NamedStyle15.CellType = TextCellType7
        NamedStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle15.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle15.Locked = True
        NamedStyle15.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle16.Locked = False
        ButtonCellType1.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.DarkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        ButtonCellType1.Text = "Details"
        ButtonCellType1.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle17.CellType = ButtonCellType1
        NamedStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle17.Locked = False
        NamedStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle19.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle20.Locked = False
        NamedStyle21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType8.Static = True
        NamedStyle21.CellType = TextCellType8
        NamedStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle21.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle21.Locked = False
        NamedStyle21.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle24.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        TextCellType9.Static = True
        NamedStyle25.CellType = TextCellType9
        NamedStyle25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle25.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle25.Locked = False
        NamedStyle25.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle26.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        NamedStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle26.Locked = True
        NamedStyle27.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        TextCellType10.Static = True
        NamedStyle27.CellType = TextCellType10
        NamedStyle27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle27.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle27.Locked = True
        NamedStyle27.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle28.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        NamedStyle28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle29.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        NamedStyle29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle30.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType11.Static = True
        TextCellType11.WordWrap = True
        NamedStyle30.CellType = TextCellType11
        NamedStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle30.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle30.Locked = True
        NamedStyle30.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType12.Static = True
        NamedStyle31.CellType = TextCellType12
        NamedStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle31.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle31.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType13.Static = True
        NamedStyle32.CellType = TextCellType13
        NamedStyle32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle32.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle32.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        ButtonCellType2.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        ButtonCellType2.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType2.DarkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        ButtonCellType2.Text = "Details"
        ButtonCellType2.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle33.CellType = ButtonCellType2
        NamedStyle33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        TextCellType14.Static = True
        NamedStyle34.CellType = TextCellType14
        NamedStyle34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle34.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle34.Locked = True
        NamedStyle34.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle35.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        TextCellType15.MaxLength = 60
        NamedStyle35.CellType = TextCellType15
        NamedStyle35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle35.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle35.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFinancialAccount.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle1, NamedStyle2, NamedStyle3, NamedStyle4, NamedStyle5, NamedStyle6, NamedStyle7, NamedStyle8, NamedStyle9, NamedStyle10, NamedStyle11, NamedStyle12, NamedStyle13, NamedStyle14, NamedStyle15, NamedStyle16, NamedStyle17, NamedStyle18, NamedStyle19, NamedStyle20, NamedStyle21, NamedStyle22, NamedStyle23, NamedStyle24, NamedStyle25, NamedStyle26, NamedStyle27, NamedStyle28, NamedStyle29, NamedStyle30, NamedStyle31, NamedStyle32, NamedStyle33, NamedStyle34, NamedStyle35})
        Me.sprFinancialAccount.RetainSelectionBlock = False
        Me.sprFinancialAccount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprFinancialAccount.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprFinancialAccount_Sheet1})
        Me.sprFinancialAccount.Size = New System.Drawing.Size(908, 163)
        Me.sprFinancialAccount.TabIndex = 283
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprFinancialAccount.TextTipAppearance = TipAppearance1
        Me.sprFinancialAccount.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprFinancialAccount.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'txtLHSDifference2
        '
        Me.txtLHSDifference2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLHSDifference2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLHSDifference2.Location = New System.Drawing.Point(234, 439)
        Me.txtLHSDifference2.Name = "txtLHSDifference2"
        Me.txtLHSDifference2.Size = New System.Drawing.Size(100, 20)
        Me.txtLHSDifference2.TabIndex = 284
        Me.txtLHSDifference2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLHSDifference1
        '
        Me.txtLHSDifference1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLHSDifference1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLHSDifference1.Location = New System.Drawing.Point(238, 208)
        Me.txtLHSDifference1.Name = "txtLHSDifference1"
        Me.txtLHSDifference1.Size = New System.Drawing.Size(92, 20)
        Me.txtLHSDifference1.TabIndex = 275
        Me.txtLHSDifference1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRHSDifference2
        '
        Me.txtRHSDifference2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRHSDifference2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRHSDifference2.Location = New System.Drawing.Point(620, 438)
        Me.txtRHSDifference2.Name = "txtRHSDifference2"
        Me.txtRHSDifference2.Size = New System.Drawing.Size(100, 20)
        Me.txtRHSDifference2.TabIndex = 286
        Me.txtRHSDifference2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRHSDifference1
        '
        Me.txtRHSDifference1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRHSDifference1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRHSDifference1.Location = New System.Drawing.Point(628, 208)
        Me.txtRHSDifference1.Name = "txtRHSDifference1"
        Me.txtRHSDifference1.Size = New System.Drawing.Size(95, 20)
        Me.txtRHSDifference1.TabIndex = 277
        Me.txtRHSDifference1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRHSTotal2
        '
        Me.txtRHSTotal2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRHSTotal2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRHSTotal2.Location = New System.Drawing.Point(722, 438)
        Me.txtRHSTotal2.Name = "txtRHSTotal2"
        Me.txtRHSTotal2.Size = New System.Drawing.Size(96, 20)
        Me.txtRHSTotal2.TabIndex = 285
        Me.txtRHSTotal2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLHSTotal1
        '
        Me.txtLHSTotal1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLHSTotal1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLHSTotal1.Location = New System.Drawing.Point(332, 208)
        Me.txtLHSTotal1.Name = "txtLHSTotal1"
        Me.txtLHSTotal1.Size = New System.Drawing.Size(92, 20)
        Me.txtLHSTotal1.TabIndex = 278
        Me.txtLHSTotal1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboSavedFA2
        '
        Me.cboSavedFA2.DropDownWidth = 224
        Me.cboSavedFA2.FormattingEnabled = True
        Me.cboSavedFA2.Location = New System.Drawing.Point(893, 240)
        Me.cboSavedFA2.Name = "cboSavedFA2"
        Me.cboSavedFA2.Size = New System.Drawing.Size(130, 21)
        Me.cboSavedFA2.TabIndex = 298
        '
        'fpcboAccount2
        '
        Me.fpcboAccount2.DropDownWidth = 224
        Me.fpcboAccount2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.fpcboAccount2.FormattingEnabled = True
        Me.fpcboAccount2.Location = New System.Drawing.Point(511, 473)
        Me.fpcboAccount2.Name = "fpcboAccount2"
        Me.fpcboAccount2.Size = New System.Drawing.Size(168, 21)
        Me.fpcboAccount2.TabIndex = 270
        '
        'sprAccount1_Sheet1
        '
        Me.sprAccount1_Sheet1.ColumnHeader.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Lowered, System.Drawing.Color.White)
        Me.sprAccount1_Sheet1.DefaultStyleName = "Text2068"
        Me.sprAccount1_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprAccount1_Sheet1.Models = CType(resources.GetObject("sprAccount1_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        ' The sheet's layout was kept in the resource Models: eight columns as the code reads them (0 to 7).
        Me.sprAccount1_Sheet1.ColumnCount = 8
        Me.sprAccount1_Sheet1.RowCount = 10
        Me.sprAccount1_Sheet1.PrintInfo.Footer = ""
        Me.sprAccount1_Sheet1.PrintInfo.Header = ""
        Me.sprAccount1_Sheet1.PrintInfo.JobName = ""
        Me.sprAccount1_Sheet1.PrintInfo.Orientation = FarPoint.Win.Spread.PrintOrientation.Portrait
        Me.sprAccount1_Sheet1.PrintInfo.Printer = ""
        Me.sprAccount1_Sheet1.PrintInfo.UseSmartPrint = True
        Me.sprAccount1_Sheet1.RowHeader.Visible = False
        Me.sprAccount1_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.White)
        '
        'sprAccount1
        '
        Me.sprAccount1.About = "3.0.2004.2005"
        Me.sprAccount1.AccessibleDescription = "sprAccount1, Sheet1, Row 0, Column 0, "
        Me.sprAccount1.BackColor = System.Drawing.Color.Transparent
        Me.sprAccount1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAccount1.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.sprAccount1.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprAccount1.EditModeReplace = True
        Me.sprAccount1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAccount1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprAccount1.Location = New System.Drawing.Point(32, 39)
        Me.sprAccount1.Name = "sprAccount1"
        NamedStyle36.Border = ComplexBorder2
        NamedStyle36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle36.Parent = "DataAreaDefault"
        TextCellType16.MaxLength = 60
        NamedStyle37.CellType = TextCellType16
        NamedStyle37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle37.Parent = "DataAreaDefault"
        NamedStyle38.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        TextCellType17.Static = True
        NamedStyle39.CellType = TextCellType17
        NamedStyle39.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle39.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle40.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        TextCellType18.MaxLength = 60
        NamedStyle40.CellType = TextCellType18
        NamedStyle40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle40.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle40.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.DecimalSeparator = "."
        NumberCellType7.MaximumValue = 999999999999.0R
        NumberCellType7.MinimumValue = -99999999.0R
        NumberCellType7.Separator = ","
        NamedStyle41.CellType = NumberCellType7
        NamedStyle41.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle41.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle42.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle42.Locked = True
        NamedStyle43.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.DecimalSeparator = "."
        NumberCellType8.MaximumValue = 99999999999999.0R
        NumberCellType8.MinimumValue = -9999999999999.0R
        NumberCellType8.Separator = ","
        NamedStyle43.CellType = NumberCellType8
        NamedStyle43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle43.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle43.Locked = True
        NamedStyle43.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle44.Locked = True
        TextCellType19.Static = True
        NamedStyle45.CellType = TextCellType19
        NamedStyle45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle45.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle45.Locked = True
        NamedStyle45.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle46.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle46.Locked = True
        NamedStyle47.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType20.Static = True
        NamedStyle47.CellType = TextCellType20
        NamedStyle47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle47.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle47.Locked = True
        NamedStyle47.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle48.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle48.Locked = True
        TextCellType21.Static = True
        NamedStyle49.CellType = TextCellType21
        NamedStyle49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle49.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle49.Locked = True
        NamedStyle49.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle50.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType22.Static = True
        NamedStyle50.CellType = TextCellType22
        NamedStyle50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle50.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle50.Locked = True
        NamedStyle50.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle51.Locked = False
        ButtonCellType3.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        ButtonCellType3.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType3.DarkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        ButtonCellType3.Text = "Details"
        ButtonCellType3.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle52.CellType = ButtonCellType3
        NamedStyle52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle52.Locked = False
        NamedStyle53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle54.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle55.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle55.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle55.Locked = False
        NamedStyle56.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType23.Static = True
        NamedStyle56.CellType = TextCellType23
        NamedStyle56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle56.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle56.Locked = False
        NamedStyle56.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle57.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle57.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle58.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle59.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle59.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        TextCellType24.Static = True
        NamedStyle60.CellType = TextCellType24
        NamedStyle60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle60.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle60.Locked = False
        NamedStyle60.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle61.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        NamedStyle61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle61.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle61.Locked = True
        NamedStyle62.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        TextCellType25.Static = True
        NamedStyle62.CellType = TextCellType25
        NamedStyle62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle62.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle62.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle62.Locked = True
        NamedStyle62.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle63.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        NamedStyle63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle63.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle64.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        NamedStyle64.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle65.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType26.Static = True
        TextCellType26.WordWrap = True
        NamedStyle65.CellType = TextCellType26
        NamedStyle65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle65.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle65.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle65.Locked = True
        NamedStyle65.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType27.Static = True
        NamedStyle66.CellType = TextCellType27
        NamedStyle66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle66.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle66.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType28.Static = True
        NamedStyle67.CellType = TextCellType28
        NamedStyle67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle67.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle67.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        ButtonCellType4.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        ButtonCellType4.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType4.DarkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        ButtonCellType4.Text = "Details"
        ButtonCellType4.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle68.CellType = ButtonCellType4
        NamedStyle68.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        TextCellType29.Static = True
        NamedStyle69.CellType = TextCellType29
        NamedStyle69.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle69.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle69.Locked = True
        NamedStyle69.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle70.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        TextCellType30.MaxLength = 60
        NamedStyle70.CellType = TextCellType30
        NamedStyle70.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle70.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle70.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAccount1.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle36, NamedStyle37, NamedStyle38, NamedStyle39, NamedStyle40, NamedStyle41, NamedStyle42, NamedStyle43, NamedStyle44, NamedStyle45, NamedStyle46, NamedStyle47, NamedStyle48, NamedStyle49, NamedStyle50, NamedStyle51, NamedStyle52, NamedStyle53, NamedStyle54, NamedStyle55, NamedStyle56, NamedStyle57, NamedStyle58, NamedStyle59, NamedStyle60, NamedStyle61, NamedStyle62, NamedStyle63, NamedStyle64, NamedStyle65, NamedStyle66, NamedStyle67, NamedStyle68, NamedStyle69, NamedStyle70})
        Me.sprAccount1.RetainSelectionBlock = False
        Me.sprAccount1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAccount1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAccount1_Sheet1})
        Me.sprAccount1.Size = New System.Drawing.Size(908, 163)
        Me.sprAccount1.TabIndex = 263
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAccount1.TextTipAppearance = TipAppearance2
        Me.sprAccount1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprAccount1.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(424, 479)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 269
        Me.Label1.Text = "Accounts List"
        '
        'btnAccount1
        '
        Me.btnAccount1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAccount1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAccount1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAccount1.Location = New System.Drawing.Point(686, 8)
        Me.btnAccount1.Name = "btnAccount1"
        Me.btnAccount1.Size = New System.Drawing.Size(31, 23)
        Me.btnAccount1.TabIndex = 303
        Me.btnAccount1.Text = "...."
        Me.ToolTip2.SetToolTip(Me.btnAccount1, "Copy Selected Account list Data from Previous Year")
        Me.btnAccount1.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label8.Location = New System.Drawing.Point(778, 475)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(118, 13)
        Me.Label8.TabIndex = 265
        Me.Label8.Text = "Saved Account List"
        '
        'btnFinancialAccount
        '
        Me.btnFinancialAccount.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFinancialAccount.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFinancialAccount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFinancialAccount.Location = New System.Drawing.Point(677, 240)
        Me.btnFinancialAccount.Name = "btnFinancialAccount"
        Me.btnFinancialAccount.Size = New System.Drawing.Size(29, 23)
        Me.btnFinancialAccount.TabIndex = 304
        Me.btnFinancialAccount.Text = "..."
        Me.ToolTip2.SetToolTip(Me.btnFinancialAccount, "Copy Selected Account list Data from Previous Year")
        Me.btnFinancialAccount.UseVisualStyleBackColor = True
        '
        'cboSavedFA3
        '
        Me.cboSavedFA3.DropDownWidth = 224
        Me.cboSavedFA3.FormattingEnabled = True
        Me.cboSavedFA3.Location = New System.Drawing.Point(901, 473)
        Me.cboSavedFA3.Name = "cboSavedFA3"
        Me.cboSavedFA3.Size = New System.Drawing.Size(122, 21)
        Me.cboSavedFA3.TabIndex = 266
        '
        'btnSaveAcc2
        '
        Me.btnSaveAcc2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSaveAcc2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveAcc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnSaveAcc2.Location = New System.Drawing.Point(716, 470)
        Me.btnSaveAcc2.Name = "btnSaveAcc2"
        Me.btnSaveAcc2.Size = New System.Drawing.Size(58, 23)
        Me.btnSaveAcc2.TabIndex = 300
        Me.btnSaveAcc2.Text = "&Save"
        Me.ToolTip2.SetToolTip(Me.btnSaveAcc2, "Save Here")
        Me.btnSaveAcc2.UseVisualStyleBackColor = True
        '
        'cboSavedFA1
        '
        Me.cboSavedFA1.DropDownWidth = 224
        Me.cboSavedFA1.FormattingEnabled = True
        Me.cboSavedFA1.Location = New System.Drawing.Point(902, 11)
        Me.cboSavedFA1.Name = "cboSavedFA1"
        Me.cboSavedFA1.Size = New System.Drawing.Size(121, 21)
        Me.cboSavedFA1.TabIndex = 296
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.Point(783, 14)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(118, 13)
        Me.Label9.TabIndex = 295
        Me.Label9.Text = "Saved Account List"
        '
        'txtFinalDate
        '
        Me.txtFinalDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFinalDate.Location = New System.Drawing.Point(299, 10)
        Me.txtFinalDate.Name = "txtFinalDate"
        Me.txtFinalDate.Size = New System.Drawing.Size(125, 20)
        Me.txtFinalDate.TabIndex = 292
        '
        'txtFinalName
        '
        Me.txtFinalName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFinalName.Location = New System.Drawing.Point(123, 10)
        Me.txtFinalName.Name = "txtFinalName"
        Me.txtFinalName.Size = New System.Drawing.Size(174, 20)
        Me.txtFinalName.TabIndex = 291
        '
        'btnFSave
        '
        Me.btnFSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFSave.Location = New System.Drawing.Point(720, 8)
        Me.btnFSave.Name = "btnFSave"
        Me.btnFSave.Size = New System.Drawing.Size(58, 23)
        Me.btnFSave.TabIndex = 279
        Me.btnFSave.Text = "&Save"
        Me.ToolTip2.SetToolTip(Me.btnFSave, "Save Here")
        Me.btnFSave.UseVisualStyleBackColor = True
        '
        'fpcboAccount1
        '
        Me.fpcboAccount1.DropDownWidth = 224
        Me.fpcboAccount1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fpcboAccount1.FormattingEnabled = True
        Me.fpcboAccount1.Location = New System.Drawing.Point(512, 10)
        Me.fpcboAccount1.MaxDropDownItems = 15
        Me.fpcboAccount1.Name = "fpcboAccount1"
        Me.fpcboAccount1.Size = New System.Drawing.Size(168, 21)
        Me.fpcboAccount1.TabIndex = 274
        '
        'btnAccount2
        '
        Me.btnAccount2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAccount2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAccount2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAccount2.Location = New System.Drawing.Point(682, 470)
        Me.btnAccount2.Name = "btnAccount2"
        Me.btnAccount2.Size = New System.Drawing.Size(29, 23)
        Me.btnAccount2.TabIndex = 306
        Me.btnAccount2.Text = "..."
        Me.ToolTip2.SetToolTip(Me.btnAccount2, "Copy Selected Account list Data from Previous Year")
        Me.btnAccount2.UseVisualStyleBackColor = True
        '
        'txtLHSTotal3
        '
        Me.txtLHSTotal3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLHSTotal3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLHSTotal3.Location = New System.Drawing.Point(330, 664)
        Me.txtLHSTotal3.Name = "txtLHSTotal3"
        Me.txtLHSTotal3.Size = New System.Drawing.Size(92, 20)
        Me.txtLHSTotal3.TabIndex = 272
        Me.txtLHSTotal3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sprAccount2_Sheet1
        '
        Me.sprAccount2_Sheet1.DefaultStyleName = "Text2068"
        Me.sprAccount2_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprAccount2_Sheet1.Models = CType(resources.GetObject("sprAccount2_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        ' The sheet's layout was kept in the resource Models: eight columns as the code reads them (0 to 7).
        Me.sprAccount2_Sheet1.ColumnCount = 8
        Me.sprAccount2_Sheet1.RowCount = 10
        Me.sprAccount2_Sheet1.PrintInfo.Footer = ""
        Me.sprAccount2_Sheet1.PrintInfo.Header = ""
        Me.sprAccount2_Sheet1.PrintInfo.JobName = ""
        Me.sprAccount2_Sheet1.PrintInfo.Orientation = FarPoint.Win.Spread.PrintOrientation.Portrait
        Me.sprAccount2_Sheet1.PrintInfo.Printer = ""
        Me.sprAccount2_Sheet1.PrintInfo.UseSmartPrint = True
        Me.sprAccount2_Sheet1.RowHeader.Visible = False
        Me.sprAccount2_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        '
        'sprAccount2
        '
        Me.sprAccount2.About = "3.0.2004.2005"
        Me.sprAccount2.AccessibleDescription = "sprAccount2, Sheet1, Row 0, Column 0, "
        Me.sprAccount2.BackColor = System.Drawing.Color.Transparent
        Me.sprAccount2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAccount2.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.sprAccount2.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprAccount2.EditModeReplace = True
        Me.sprAccount2.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprAccount2.Location = New System.Drawing.Point(32, 499)
        Me.sprAccount2.Name = "sprAccount2"
        NamedStyle71.Border = ComplexBorder3
        NamedStyle71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle71.Parent = "DataAreaDefault"
        TextCellType31.MaxLength = 60
        NamedStyle72.CellType = TextCellType31
        NamedStyle72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle72.Parent = "DataAreaDefault"
        NamedStyle73.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle73.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        TextCellType32.Static = True
        NamedStyle74.CellType = TextCellType32
        NamedStyle74.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle74.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle75.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        TextCellType33.MaxLength = 60
        NamedStyle75.CellType = TextCellType33
        NamedStyle75.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle75.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle75.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.DecimalSeparator = "."
        NumberCellType9.MaximumValue = 999999999999.0R
        NumberCellType9.MinimumValue = -99999999999.0R
        NumberCellType9.Separator = ","
        NamedStyle76.CellType = NumberCellType9
        NamedStyle76.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle76.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle77.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle77.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle77.Locked = True
        NamedStyle78.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType10.DecimalPlaces = 0
        NumberCellType10.DecimalSeparator = "."
        NumberCellType10.MaximumValue = 99999999999999.0R
        NumberCellType10.MinimumValue = -9999999999999.0R
        NumberCellType10.Separator = ","
        NamedStyle78.CellType = NumberCellType10
        NamedStyle78.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle78.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle78.Locked = True
        NamedStyle78.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle79.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle79.Locked = True
        TextCellType34.Static = True
        NamedStyle80.CellType = TextCellType34
        NamedStyle80.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle80.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle80.Locked = True
        NamedStyle80.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle81.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle81.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle81.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle81.Locked = True
        NamedStyle82.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType35.Static = True
        NamedStyle82.CellType = TextCellType35
        NamedStyle82.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle82.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle82.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle82.Locked = True
        NamedStyle82.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle83.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle83.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle83.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle83.Locked = True
        TextCellType36.Static = True
        NamedStyle84.CellType = TextCellType36
        NamedStyle84.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle84.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle84.Locked = True
        NamedStyle84.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle85.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType37.Static = True
        NamedStyle85.CellType = TextCellType37
        NamedStyle85.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle85.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle85.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle85.Locked = True
        NamedStyle85.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle86.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle86.Locked = False
        ButtonCellType5.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        ButtonCellType5.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType5.DarkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        ButtonCellType5.Text = "Details"
        ButtonCellType5.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle87.CellType = ButtonCellType5
        NamedStyle87.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle87.Locked = False
        NamedStyle88.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle89.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle89.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle89.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle90.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle90.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle90.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle90.Locked = False
        NamedStyle91.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType38.Static = True
        NamedStyle91.CellType = TextCellType38
        NamedStyle91.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle91.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle91.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle91.Locked = False
        NamedStyle91.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle92.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle92.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle92.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle93.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle93.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle94.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle94.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        TextCellType39.Static = True
        NamedStyle95.CellType = TextCellType39
        NamedStyle95.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle95.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle95.Locked = False
        NamedStyle95.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle96.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        NamedStyle96.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle96.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle96.Locked = True
        NamedStyle97.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        TextCellType40.Static = True
        NamedStyle97.CellType = TextCellType40
        NamedStyle97.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle97.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle97.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle97.Locked = True
        NamedStyle97.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle98.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        NamedStyle98.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle98.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle99.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        NamedStyle99.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle100.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType41.Static = True
        TextCellType41.WordWrap = True
        NamedStyle100.CellType = TextCellType41
        NamedStyle100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle100.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle100.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle100.Locked = True
        NamedStyle100.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType42.Static = True
        NamedStyle101.CellType = TextCellType42
        NamedStyle101.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle101.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle101.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType43.Static = True
        NamedStyle102.CellType = TextCellType43
        NamedStyle102.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle102.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle102.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        ButtonCellType6.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        ButtonCellType6.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType6.DarkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        ButtonCellType6.Text = "Details"
        ButtonCellType6.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle103.CellType = ButtonCellType6
        NamedStyle103.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        TextCellType44.Static = True
        NamedStyle104.CellType = TextCellType44
        NamedStyle104.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle104.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle104.Locked = True
        NamedStyle104.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle105.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        TextCellType45.MaxLength = 60
        NamedStyle105.CellType = TextCellType45
        NamedStyle105.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle105.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle105.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAccount2.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle71, NamedStyle72, NamedStyle73, NamedStyle74, NamedStyle75, NamedStyle76, NamedStyle77, NamedStyle78, NamedStyle79, NamedStyle80, NamedStyle81, NamedStyle82, NamedStyle83, NamedStyle84, NamedStyle85, NamedStyle86, NamedStyle87, NamedStyle88, NamedStyle89, NamedStyle90, NamedStyle91, NamedStyle92, NamedStyle93, NamedStyle94, NamedStyle95, NamedStyle96, NamedStyle97, NamedStyle98, NamedStyle99, NamedStyle100, NamedStyle101, NamedStyle102, NamedStyle103, NamedStyle104, NamedStyle105})
        Me.sprAccount2.RetainSelectionBlock = False
        Me.sprAccount2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAccount2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAccount2_Sheet1})
        Me.sprAccount2.Size = New System.Drawing.Size(908, 163)
        Me.sprAccount2.TabIndex = 299
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAccount2.TextTipAppearance = TipAppearance3
        Me.sprAccount2.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprAccount2.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'txtLHSDifference3
        '
        Me.txtLHSDifference3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLHSDifference3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLHSDifference3.Location = New System.Drawing.Point(238, 664)
        Me.txtLHSDifference3.Name = "txtLHSDifference3"
        Me.txtLHSDifference3.Size = New System.Drawing.Size(91, 20)
        Me.txtLHSDifference3.TabIndex = 271
        Me.txtLHSDifference3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(425, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 13)
        Me.Label5.TabIndex = 273
        Me.Label5.Text = "Accounts List"
        '
        'txtRHSDifference3
        '
        Me.txtRHSDifference3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRHSDifference3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRHSDifference3.Location = New System.Drawing.Point(622, 664)
        Me.txtRHSDifference3.Name = "txtRHSDifference3"
        Me.txtRHSDifference3.Size = New System.Drawing.Size(96, 20)
        Me.txtRHSDifference3.TabIndex = 273
        Me.txtRHSDifference3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 15)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "F.Y."
        '
        'cboFY
        '
        Me.cboFY.AutoCompleteCustomSource.AddRange(New String() {"2006-2007", "2007-2008", "2008-2009", "2009-2010", "2010-2011", "2011-2012", "2012-2013", "2013-2014", "2014-2015"})
        Me.cboFY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFY.FormattingEnabled = True
        Me.cboFY.Location = New System.Drawing.Point(32, 9)
        Me.cboFY.Name = "cboFY"
        Me.cboFY.Size = New System.Drawing.Size(85, 24)
        Me.cboFY.TabIndex = 5
        '
        'txtRHSTotal3
        '
        Me.txtRHSTotal3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRHSTotal3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRHSTotal3.Location = New System.Drawing.Point(719, 664)
        Me.txtRHSTotal3.Name = "txtRHSTotal3"
        Me.txtRHSTotal3.Size = New System.Drawing.Size(93, 20)
        Me.txtRHSTotal3.TabIndex = 274
        Me.txtRHSTotal3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Location = New System.Drawing.Point(32, 467)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(994, 1)
        Me.Label24.TabIndex = 307
        Me.Label24.Text = "Label24"
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblFYAcc2)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.txtRHSTotal3)
        Me.Panel2.Controls.Add(Me.cboFY)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.txtRHSDifference3)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.txtLHSDifference3)
        Me.Panel2.Controls.Add(Me.sprAccount2)
        Me.Panel2.Controls.Add(Me.txtLHSTotal3)
        Me.Panel2.Controls.Add(Me.btnAccount2)
        Me.Panel2.Controls.Add(Me.fpcboAccount1)
        Me.Panel2.Controls.Add(Me.btnFSave)
        Me.Panel2.Controls.Add(Me.txtFinalName)
        Me.Panel2.Controls.Add(Me.txtFinalDate)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.cboSavedFA1)
        Me.Panel2.Controls.Add(Me.btnSaveAcc2)
        Me.Panel2.Controls.Add(Me.cboSavedFA3)
        Me.Panel2.Controls.Add(Me.btnFinancialAccount)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.btnAccount1)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.sprAccount1)
        Me.Panel2.Controls.Add(Me.fpcboAccount2)
        Me.Panel2.Controls.Add(Me.cboSavedFA2)
        Me.Panel2.Controls.Add(Me.txtLHSTotal1)
        Me.Panel2.Controls.Add(Me.txtRHSTotal2)
        Me.Panel2.Controls.Add(Me.txtRHSDifference1)
        Me.Panel2.Controls.Add(Me.txtRHSDifference2)
        Me.Panel2.Controls.Add(Me.txtLHSDifference1)
        Me.Panel2.Controls.Add(Me.txtLHSDifference2)
        Me.Panel2.Controls.Add(Me.sprFinancialAccount)
        Me.Panel2.Controls.Add(Me.txtLHSTotal2)
        Me.Panel2.Controls.Add(Me.txtRHSTotal1)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.cboFYAcc2)
        Me.Panel2.Controls.Add(Me.btnSaveAcc3)
        Me.Panel2.Controls.Add(Me.fpcboAccountList1)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 35)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1155, 569)
        Me.Panel2.TabIndex = 2
        '
        'lblFYAcc2
        '
        Me.lblFYAcc2.AutoSize = True
        Me.lblFYAcc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblFYAcc2.Location = New System.Drawing.Point(68, 479)
        Me.lblFYAcc2.Name = "lblFYAcc2"
        Me.lblFYAcc2.Size = New System.Drawing.Size(33, 13)
        Me.lblFYAcc2.TabIndex = 309
        Me.lblFYAcc2.Text = "Year"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(34, 479)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 13)
        Me.Label2.TabIndex = 308
        Me.Label2.Text = "F.Y."
        '
        'ToolTip2
        '
        Me.ToolTip2.IsBalloon = True
        '
        'frmFinalAccount
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1155, 604)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmFinalAccount"
        Me.Text = "frmFinalAccount"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picFinDeleteRow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFinPreview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFinPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFinInsertRow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFinExcel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFinMergePreview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFinHtml, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFinWord, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsFinalAcc.ResumeLayout(False)
        Me.tsFinalAcc.PerformLayout()
        CType(Me.sprFinancialAccount_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprFinancialAccount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAccount1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAccount1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAccount2_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAccount2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
