Partial Class frmIAS_BS_PL
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIAS_BS_PL))
        Dim NamedStyle31 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("BorderEx624", "DataAreaDefault")
        Dim ComplexBorder31 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim NamedStyle32 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text4008", "DataAreaDefault")
        Dim ComplexBorder32 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim TextCellType47 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle33 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color40")
        Dim NamedStyle34 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static153")
        Dim TextCellType48 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle35 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number362")
        Dim NumberCellType23 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyle36 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color384")
        Dim NamedStyle37 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number471")
        Dim NumberCellType24 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyle38 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font708")
        Dim NamedStyle39 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static726")
        Dim TextCellType49 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle40 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static776")
        Dim TextCellType50 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle41 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font869")
        Dim NamedStyle42 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static902")
        Dim TextCellType51 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle43 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color290")
        Dim NamedStyle44 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text997")
        Dim TextCellType52 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle45 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1101")
        Dim TextCellType53 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle46 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Style1")
        Dim NamedStyle47 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color234")
        Dim NamedStyle48 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color1052")
        Dim NamedStyle49 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1659")
        Dim TextCellType54 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle50 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color1123")
        Dim NamedStyle51 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font1345")
        Dim NamedStyle52 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text1961")
        Dim TextCellType55 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle53 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font1993")
        Dim NamedStyle54 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Button2182")
        Dim ButtonCellType6 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NamedStyle55 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2935")
        Dim TextCellType56 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle56 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3495")
        Dim TextCellType57 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle57 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3615")
        Dim TextCellType58 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle58 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color4025")
        Dim NamedStyle59 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2823")
        Dim NamedStyle60 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text2880")
        Dim TextCellType59 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle61 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3007")
        Dim NamedStyle62 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Button3081")
        Dim ButtonCellType7 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NamedStyle63 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color835")
        Dim NamedStyle64 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text3260")
        Dim TextCellType60 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle65 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3535")
        Dim NamedStyle66 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color470")
        Dim NamedStyle67 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1546")
        Dim TextCellType61 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle68 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font3148")
        Dim NamedStyle69 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3166")
        Dim TextCellType62 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle70 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1489")
        Dim TextCellType63 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance8 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        NamedStyle31.Border = ComplexBorder31
        NamedStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle31.Parent = "DataAreaDefault"
        NamedStyle32.Border = ComplexBorder32
        TextCellType47.MaxLength = 60
        NamedStyle32.CellType = TextCellType47
        NamedStyle32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle32.Parent = "DataAreaDefault"
        NamedStyle33.BackColor = System.Drawing.Color.FromArgb(195, 225, 255)
        NamedStyle33.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        TextCellType48.Static = True
        NamedStyle34.CellType = TextCellType48
        NamedStyle34.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle34.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle35.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        NumberCellType23.DecimalPlaces = 0
        NumberCellType23.DecimalSeparator = "."
        NumberCellType23.MaximumValue = 99999999999999.0R
        NumberCellType23.MinimumValue = 0.0R
        NumberCellType23.Separator = ","
        NamedStyle35.CellType = NumberCellType23
        NamedStyle35.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        NamedStyle35.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle35.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle36.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        NamedStyle36.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        NamedStyle36.Locked = True
        NamedStyle37.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        NumberCellType24.DecimalPlaces = 0
        NumberCellType24.DecimalSeparator = "."
        NumberCellType24.MaximumValue = 99999999999999.0R
        NumberCellType24.MinimumValue = -99999999999999.0R
        NumberCellType24.Separator = ","
        NamedStyle37.CellType = NumberCellType24
        NamedStyle37.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        NamedStyle37.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle37.Locked = True
        NamedStyle37.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        TextCellType49.Static = True
        NamedStyle39.CellType = TextCellType49
        NamedStyle39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        NamedStyle39.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle39.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType50.Static = True
        NamedStyle40.CellType = TextCellType50
        NamedStyle40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        NamedStyle40.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle40.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle41.Locked = True
        TextCellType51.Static = True
        NamedStyle42.CellType = TextCellType51
        NamedStyle42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle42.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle42.Locked = True
        NamedStyle42.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle43.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        NamedStyle43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle43.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        NamedStyle43.Locked = False
        NamedStyle44.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        TextCellType52.MaxLength = 60
        NamedStyle44.CellType = TextCellType52
        NamedStyle44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle44.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        NamedStyle44.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle44.Locked = False
        NamedStyle44.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle45.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        TextCellType53.Static = True
        TextCellType53.WordWrap = True
        NamedStyle45.CellType = TextCellType53
        NamedStyle45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle45.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        NamedStyle45.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle45.Locked = False
        NamedStyle45.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle46.Locked = True
        NamedStyle47.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        NamedStyle47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle47.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        NamedStyle47.Locked = True
        NamedStyle48.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        NamedStyle48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle48.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        NamedStyle48.Locked = True
        NamedStyle49.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        TextCellType54.Static = True
        NamedStyle49.CellType = TextCellType54
        NamedStyle49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle49.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        NamedStyle49.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle49.Locked = True
        NamedStyle49.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle50.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        NamedStyle50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle50.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        NamedStyle51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle51.Locked = False
        TextCellType55.MaxLength = 60
        NamedStyle52.CellType = TextCellType55
        NamedStyle52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle52.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle52.Locked = False
        NamedStyle52.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        ButtonCellType6.ButtonColor = System.Drawing.Color.FromArgb(192, 192, 192)
        ButtonCellType6.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType6.DarkColor = System.Drawing.Color.FromArgb(128, 128, 128)
        ButtonCellType6.Text = "Details"
        ButtonCellType6.TextColor = System.Drawing.Color.FromArgb(0, 0, 0)
        NamedStyle54.CellType = ButtonCellType6
        TextCellType56.Static = True
        NamedStyle55.CellType = TextCellType56
        NamedStyle55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle55.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle55.Locked = True
        NamedStyle55.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType57.Static = True
        NamedStyle56.CellType = TextCellType57
        NamedStyle56.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle56.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType58.Static = True
        NamedStyle57.CellType = TextCellType58
        NamedStyle57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle57.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle57.Locked = True
        NamedStyle57.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle58.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        NamedStyle58.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        NamedStyle59.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        NamedStyle59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle59.ForeColor = System.Drawing.Color.FromArgb(0, 0, 255)
        NamedStyle59.Locked = True
        NamedStyle60.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        TextCellType59.MaxLength = 60
        NamedStyle60.CellType = TextCellType59
        NamedStyle60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle60.ForeColor = System.Drawing.Color.FromArgb(0, 0, 255)
        NamedStyle60.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle60.Locked = True
        NamedStyle60.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle61.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        NamedStyle61.ForeColor = System.Drawing.Color.FromArgb(0, 0, 255)
        NamedStyle62.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        ButtonCellType7.ButtonColor = System.Drawing.Color.FromArgb(192, 192, 192)
        ButtonCellType7.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType7.DarkColor = System.Drawing.Color.FromArgb(128, 128, 128)
        ButtonCellType7.Text = "Details"
        ButtonCellType7.TextColor = System.Drawing.Color.FromArgb(0, 0, 0)
        NamedStyle62.CellType = ButtonCellType7
        NamedStyle62.ForeColor = System.Drawing.Color.FromArgb(0, 0, 255)
        NamedStyle63.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        NamedStyle63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle63.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        NamedStyle63.Locked = False
        TextCellType60.MaxLength = 160
        TextCellType60.Multiline = True
        NamedStyle64.CellType = TextCellType60
        NamedStyle64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle64.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle64.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle65.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        NamedStyle65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle65.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        NamedStyle66.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        NamedStyle66.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        TextCellType61.Static = True
        NamedStyle67.CellType = TextCellType61
        NamedStyle67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle67.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle67.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle68.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        TextCellType62.Static = True
        NamedStyle69.CellType = TextCellType62
        NamedStyle69.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        NamedStyle69.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle69.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType63.Static = True
        NamedStyle70.CellType = TextCellType63
        NamedStyle70.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle70.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle70.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        '
        'sprBSLiability
        '
        Me.sprBSLiability.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle31, NamedStyle32, NamedStyle33, NamedStyle34, NamedStyle35, NamedStyle36, NamedStyle37, NamedStyle38, NamedStyle39, NamedStyle40, NamedStyle41, NamedStyle42, NamedStyle43, NamedStyle44, NamedStyle45, NamedStyle46, NamedStyle47, NamedStyle48, NamedStyle49, NamedStyle50, NamedStyle51, NamedStyle52, NamedStyle53, NamedStyle54, NamedStyle55, NamedStyle56, NamedStyle57, NamedStyle58, NamedStyle59, NamedStyle60, NamedStyle61, NamedStyle62, NamedStyle63, NamedStyle64, NamedStyle65, NamedStyle66, NamedStyle67, NamedStyle68, NamedStyle69, NamedStyle70})
        Me.sprBSLiability.RetainSelectionBlock = False
        Me.sprBSLiability.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprBSLiability.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBSLiability_Sheet1})
        Me.sprBSLiability.Size = New System.Drawing.Size(789, 697)
        Me.sprBSLiability.TabIndex = 286
        Me.sprBSLiability.TabStripRatio = 0.209800918836141R
        TipAppearance8.BackColor = System.Drawing.SystemColors.Info
        TipAppearance8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance8.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprBSLiability.TextTipAppearance = TipAppearance8
        Me.sprBSLiability.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprBSLiability.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprBSLiability_Sheet1
        '
        Me.sprBSLiability_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprBSLiability_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprBSLiability_Sheet1.Models = CType(resources.GetObject("sprBSLiability_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        Me.sprBSLiability_Sheet1.RowHeader.Visible = False
        '
        'btnSaveBS
        '
        Me.btnSaveBS.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveBS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSaveBS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveBS.Location = New System.Drawing.Point(513, 706)
        Me.btnSaveBS.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSaveBS.Name = "btnSaveBS"
        Me.btnSaveBS.Size = New System.Drawing.Size(153, 30)
        Me.btnSaveBS.TabIndex = 289
        Me.btnSaveBS.Text = "&Save"
        Me.btnSaveBS.UseVisualStyleBackColor = False
        '
        'btnDeleteBS
        '
        Me.btnDeleteBS.BackColor = System.Drawing.Color.Transparent
        Me.btnDeleteBS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDeleteBS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteBS.Location = New System.Drawing.Point(8, 706)
        Me.btnDeleteBS.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDeleteBS.Name = "btnDeleteBS"
        Me.btnDeleteBS.Size = New System.Drawing.Size(140, 30)
        Me.btnDeleteBS.TabIndex = 290
        Me.btnDeleteBS.Text = "&Delete"
        Me.btnDeleteBS.UseVisualStyleBackColor = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.pnlPL)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Size = New System.Drawing.Size(1548, 785)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Profit And Loss Account"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'pnlPL
        '
        Me.pnlPL.AutoScroll = True
        Me.pnlPL.Controls.Add(Me.btnPL1819)
        Me.pnlPL.Controls.Add(Me.btnPLImport)
        Me.pnlPL.Controls.Add(Me.btnSavePL)
        Me.pnlPL.Controls.Add(Me.btnDeletePL)
        Me.pnlPL.Controls.Add(Me.sprPLComp)
        Me.pnlPL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPL.Location = New System.Drawing.Point(4, 4)
        Me.pnlPL.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlPL.Name = "pnlPL"
        Me.pnlPL.Size = New System.Drawing.Size(1540, 777)
        Me.pnlPL.TabIndex = 293
        '
        'btnPL1819
        '
        Me.btnPL1819.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPL1819.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPL1819.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPL1819.Location = New System.Drawing.Point(432, 6)
        Me.btnPL1819.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPL1819.Name = "btnPL1819"
        Me.btnPL1819.Size = New System.Drawing.Size(97, 30)
        Me.btnPL1819.TabIndex = 295
        Me.btnPL1819.Text = "&Preview"
        Me.btnPL1819.UseVisualStyleBackColor = True
        '
        'btnPLImport
        '
        Me.btnPLImport.BackColor = System.Drawing.Color.Transparent
        Me.btnPLImport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPLImport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPLImport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPLImport.Location = New System.Drawing.Point(180, 6)
        Me.btnPLImport.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPLImport.Name = "btnPLImport"
        Me.btnPLImport.Size = New System.Drawing.Size(144, 30)
        Me.btnPLImport.TabIndex = 294
        Me.btnPLImport.Text = "&Import Excel"
        Me.btnPLImport.UseVisualStyleBackColor = False
        '
        'btnSavePL
        '
        Me.btnSavePL.BackColor = System.Drawing.Color.Transparent
        Me.btnSavePL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSavePL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSavePL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSavePL.Location = New System.Drawing.Point(712, 6)
        Me.btnSavePL.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSavePL.Name = "btnSavePL"
        Me.btnSavePL.Size = New System.Drawing.Size(213, 30)
        Me.btnSavePL.TabIndex = 292
        Me.btnSavePL.Text = "&Save"
        Me.btnSavePL.UseVisualStyleBackColor = False
        '
        'btnDeletePL
        '
        Me.btnDeletePL.BackColor = System.Drawing.Color.Transparent
        Me.btnDeletePL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDeletePL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeletePL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeletePL.Location = New System.Drawing.Point(15, 6)
        Me.btnDeletePL.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDeletePL.Name = "btnDeletePL"
        Me.btnDeletePL.Size = New System.Drawing.Size(144, 30)
        Me.btnDeletePL.TabIndex = 293
        Me.btnDeletePL.Text = "&Delete"
        Me.btnDeletePL.UseVisualStyleBackColor = False
        '
        'sprPLComp
        '
        Me.sprPLComp.About = "3.0.2004.2005"
        Me.sprPLComp.AccessibleDescription = "sprPLComp, Sheet1, Row 0, Column 0, "
        Me.sprPLComp.AllowEditOverflow = True
        Me.sprPLComp.BackColor = System.Drawing.Color.Transparent
        Me.sprPLComp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprPLComp.EditModeReplace = True
        Me.sprPLComp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprPLComp.Location = New System.Drawing.Point(15, 43)
        Me.sprPLComp.Margin = New System.Windows.Forms.Padding(4)
        Me.sprPLComp.Name = "sprPLComp"
    End Sub

End Class
