Partial Class frmIAS_BS_PL
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart15()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIAS_BS_PL))
        Dim NamedStyle624 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("BorderEx624", "DataAreaDefault")
        Dim ComplexBorder624 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim NamedStyle3519 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text3519", "DataAreaDefault")
        Dim ComplexBorder3519 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim TextCellType3519 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle3638 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3638")
        Dim NamedStyle3751 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3751")
        Dim TextCellType3751 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle3876 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text3876")
        Dim TextCellType3876 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle3948 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number3948")
        Dim NumberCellType3948 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NamedStyle3832 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3832")
        Dim NamedStyle4057 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number4057")
        Dim NumberCellType4057 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NamedStyle185 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static185")
        Dim TextCellType185 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle217 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font217")
        Dim NamedStyle235 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static235")
        Dim TextCellType235 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle347 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static347")
        Dim TextCellType347 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle385 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color385")
        Dim NamedStyle434 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static434")
        Dim TextCellType434 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle640 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static640")
        Dim TextCellType640 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle767 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Button767")
        Dim ButtonCellType767 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim NamedStyle1138 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1138")
        Dim TextCellType1138 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle2181 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text2181")
        Dim TextCellType2181 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle329 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font329")
        Dim NamedStyle2378 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2378")
        Dim TextCellType2378 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle2394 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font2394")
        Dim NamedStyle2696 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Button2696")
        Dim ButtonCellType2696 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim NamedStyle2783 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font2783")
        Dim NamedStyle65 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static65")
        Dim TextCellType65 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle146 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static146")
        Dim TextCellType146 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle383 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static383")
        Dim TextCellType383 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle295 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color295")
        Dim NamedStyle794 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color794")
        Dim NamedStyle843 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static843")
        Dim TextCellType843 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle892 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color892")
        Dim NamedStyle963 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color963")
        Dim NamedStyle2688 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2688")
        Dim TextCellType2688 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle3693 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3693")
        Dim TextCellType3693 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle1104 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color1104")
        Dim NamedStyle1401 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1401")
        Dim TextCellType1401 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle674 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color674")
        Dim NamedStyle1768 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color1768")
        Dim NamedStyle2686 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2686")
        Dim TextCellType2686 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle2735 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2735")
        Dim TextCellType2735 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle2788 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2788")
        Dim NamedStyle3780 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3780")
        Dim TextCellType3780 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle2867 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ComboEx2867")
        Dim ComboBoxCellType2867 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim NamedStyle1554 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1554")
        Dim TextCellType1554 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle1352 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color1352")
        Dim NamedStyle1140 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1140")
        Dim TextCellType1140 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle1696 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color1696")
        Dim NamedStyle1745 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1745")
        Dim TextCellType1745 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle2295 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2295")
        Dim TextCellType2295 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle3466 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3466")
        Dim TextCellType3466 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyleText185 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text185")
        Dim TextCellTypeText185 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle1469 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font1469")
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        NamedStyle624.Border = ComplexBorder624
        NamedStyle624.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle624.Parent = "DataAreaDefault"
        NamedStyle3519.Border = ComplexBorder3519
        TextCellType3519.MaxLength = 60
        NamedStyle3519.CellType = TextCellType3519
        NamedStyle3519.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle3519.Parent = "DataAreaDefault"
        NamedStyle3638.BackColor = System.Drawing.Color.FromArgb(195, 225, 255)
        NamedStyle3638.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        TextCellType3751.Static = True
        NamedStyle3751.CellType = TextCellType3751
        NamedStyle3751.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle3751.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle3876.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        TextCellType3876.MaxLength = 60
        NamedStyle3876.CellType = TextCellType3876
        NamedStyle3876.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        NamedStyle3876.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle3876.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NumberCellType3948.DecimalPlaces = 0
        NumberCellType3948.DecimalSeparator = "."
        NumberCellType3948.MaximumValue = 99999999999999.0R
        NumberCellType3948.MinimumValue = 0.0R
        NumberCellType3948.Separator = ","
        NumberCellType3948.ShowSeparator = True
        NamedStyle3948.CellType = NumberCellType3948
        NamedStyle3948.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle3948.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle3832.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        NamedStyle3832.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        NamedStyle3832.Locked = True
        NamedStyle4057.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        NumberCellType4057.DecimalPlaces = 0
        NumberCellType4057.DecimalSeparator = "."
        NumberCellType4057.MaximumValue = 99999999999999.0R
        NumberCellType4057.MinimumValue = 0.0R
        NumberCellType4057.Separator = ","
        NamedStyle4057.CellType = NumberCellType4057
        NamedStyle4057.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        NamedStyle4057.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle4057.Locked = True
        NamedStyle4057.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        TextCellType185.Static = True
        NamedStyle185.CellType = TextCellType185
        NamedStyle185.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle185.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle217.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        TextCellType235.Static = True
        NamedStyle235.CellType = TextCellType235
        NamedStyle235.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        NamedStyle235.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle235.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType347.Static = True
        NamedStyle347.CellType = TextCellType347
        NamedStyle347.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle347.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle347.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle385.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        NamedStyle385.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle385.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        NamedStyle385.Locked = False
        NamedStyle434.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        TextCellType434.Static = True
        TextCellType434.WordWrap = True
        NamedStyle434.CellType = TextCellType434
        NamedStyle434.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle434.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        NamedStyle434.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle434.Locked = False
        NamedStyle434.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        TextCellType640.Static = True
        NamedStyle640.CellType = TextCellType640
        NamedStyle640.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle640.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle640.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        ButtonCellType767.ButtonColor = System.Drawing.Color.FromArgb(192, 192, 192)
        ButtonCellType767.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType767.DarkColor = System.Drawing.Color.FromArgb(128, 128, 128)
        ButtonCellType767.Text = "Details"
        ButtonCellType767.TextColor = System.Drawing.Color.FromArgb(0, 0, 0)
        NamedStyle767.CellType = ButtonCellType767
        NamedStyle767.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle1138.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        TextCellType1138.Static = True
        NamedStyle1138.CellType = TextCellType1138
        NamedStyle1138.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle1138.ForeColor = System.Drawing.Color.FromArgb(0, 0, 255)
        NamedStyle1138.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle1138.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType2181.MaxLength = 160
        TextCellType2181.Multiline = True
        NamedStyle2181.CellType = TextCellType2181
        NamedStyle2181.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle2181.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle2181.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle329.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle329.Locked = True
        TextCellType2378.Static = True
        NamedStyle2378.CellType = TextCellType2378
        NamedStyle2378.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle2378.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle2378.Locked = True
        NamedStyle2378.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle2394.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle2394.Locked = False
        ButtonCellType2696.ButtonColor = System.Drawing.Color.FromArgb(192, 192, 192)
        ButtonCellType2696.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType2696.DarkColor = System.Drawing.Color.FromArgb(128, 128, 128)
        ButtonCellType2696.Text = "Details"
        ButtonCellType2696.TextColor = System.Drawing.Color.FromArgb(0, 0, 0)
        NamedStyle2696.CellType = ButtonCellType2696
        NamedStyle2696.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle2696.Locked = False
        NamedStyle2783.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        TextCellType65.Static = True
        NamedStyle65.CellType = TextCellType65
        NamedStyle65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle65.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle65.Locked = True
        NamedStyle65.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType146.Static = True
        NamedStyle146.CellType = TextCellType146
        NamedStyle146.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle146.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle146.Locked = True
        NamedStyle146.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType383.Static = True
        NamedStyle383.CellType = TextCellType383
        NamedStyle383.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle383.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle383.Locked = False
        NamedStyle383.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle295.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        NamedStyle295.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle295.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        NamedStyle295.Locked = True
        NamedStyle794.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        NamedStyle794.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle794.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        NamedStyle794.Locked = True
        NamedStyle843.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        TextCellType843.Static = True
        NamedStyle843.CellType = TextCellType843
        NamedStyle843.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle843.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        NamedStyle843.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle843.Locked = True
        NamedStyle843.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle892.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        NamedStyle892.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle892.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        NamedStyle963.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        NamedStyle963.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        TextCellType2688.Static = True
        TextCellType2688.WordWrap = True
        NamedStyle2688.CellType = TextCellType2688
        NamedStyle2688.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle2688.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle2688.Locked = True
        NamedStyle2688.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType3693.Static = True
        TextCellType3693.WordWrap = True
        NamedStyle3693.CellType = TextCellType3693
        NamedStyle3693.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle3693.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle3693.Locked = True
        NamedStyle3693.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle1104.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        NamedStyle1104.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle1104.ForeColor = System.Drawing.Color.FromArgb(0, 0, 255)
        NamedStyle1104.Locked = True
        NamedStyle1401.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        TextCellType1401.Static = True
        NamedStyle1401.CellType = TextCellType1401
        NamedStyle1401.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle1401.ForeColor = System.Drawing.Color.FromArgb(0, 0, 255)
        NamedStyle1401.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle1401.Locked = True
        NamedStyle1401.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle674.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        NamedStyle674.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle674.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        NamedStyle674.Locked = False
        NamedStyle1768.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        NamedStyle1768.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle1768.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        NamedStyle2686.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        TextCellType2686.Static = True
        NamedStyle2686.CellType = TextCellType2686
        NamedStyle2686.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle2686.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        NamedStyle2686.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle2686.Locked = False
        NamedStyle2686.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        TextCellType2735.Static = True
        NamedStyle2735.CellType = TextCellType2735
        NamedStyle2735.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle2735.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle2735.Locked = False
        NamedStyle2735.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle2788.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        NamedStyle2788.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        NamedStyle3780.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        TextCellType3780.Static = True
        NamedStyle3780.CellType = TextCellType3780
        NamedStyle3780.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle3780.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        NamedStyle3780.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle3780.Locked = True
        NamedStyle3780.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        ComboBoxCellType2867.AutoSearch = FarPoint.Win.AutoSearch.None
        ComboBoxCellType2867.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2867.Items = New String() {"Yes", "No"}
        ComboBoxCellType2867.MaxDrop = 6
        ComboBoxCellType2867.MaxLength = 150
        NamedStyle2867.CellType = ComboBoxCellType2867
        NamedStyle2867.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle2867.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle1554.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        TextCellType1554.Static = True
        TextCellType1554.WordWrap = True
        NamedStyle1554.CellType = TextCellType1554
        NamedStyle1554.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle1554.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        NamedStyle1554.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle1554.Locked = True
        NamedStyle1554.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle1352.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        NamedStyle1352.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle1352.ForeColor = System.Drawing.Color.FromArgb(0, 0, 255)
        NamedStyle1140.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        TextCellType1140.Static = True
        TextCellType1140.WordWrap = True
        NamedStyle1140.CellType = TextCellType1140
        NamedStyle1140.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle1140.ForeColor = System.Drawing.Color.FromArgb(0, 0, 255)
        NamedStyle1140.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle1140.Locked = True
        NamedStyle1140.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle1696.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        NamedStyle1696.ForeColor = System.Drawing.Color.FromArgb(0, 0, 255)
        NamedStyle1745.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        TextCellType1745.Static = True
        TextCellType1745.WordWrap = True
        NamedStyle1745.CellType = TextCellType1745
        NamedStyle1745.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle1745.ForeColor = System.Drawing.Color.FromArgb(0, 0, 255)
        NamedStyle1745.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle1745.Locked = True
        NamedStyle1745.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        TextCellType2295.Static = True
        NamedStyle2295.CellType = TextCellType2295
        NamedStyle2295.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle2295.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle2295.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle3466.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        TextCellType3466.Static = True
        TextCellType3466.WordWrap = True
        NamedStyle3466.CellType = TextCellType3466
        NamedStyle3466.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle3466.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        NamedStyle3466.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle3466.Locked = True
        NamedStyle3466.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyleText185.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        TextCellTypeText185.MaxLength = 60
        NamedStyleText185.CellType = TextCellTypeText185
        NamedStyleText185.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyleText185.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        NamedStyleText185.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyleText185.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle1469.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.spr_Trading_Ind.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle624, NamedStyle3519, NamedStyle3638, NamedStyle3751, NamedStyle3876, NamedStyle3948, NamedStyle3832, NamedStyle4057, NamedStyle185, NamedStyle217, NamedStyle235, NamedStyle347, NamedStyle385, NamedStyle434, NamedStyle640, NamedStyle767, NamedStyle1138, NamedStyle2181, NamedStyle329, NamedStyle2378, NamedStyle2394, NamedStyle2696, NamedStyle2783, NamedStyle65, NamedStyle146, NamedStyle383, NamedStyle295, NamedStyle794, NamedStyle843, NamedStyle892, NamedStyle963, NamedStyle2688, NamedStyle3693, NamedStyle1104, NamedStyle1401, NamedStyle674, NamedStyle1768, NamedStyle2686, NamedStyle2735, NamedStyle2788, NamedStyle3780, NamedStyle2867, NamedStyle1554, NamedStyle1352, NamedStyle1140, NamedStyle1696, NamedStyle1745, NamedStyle2295, NamedStyle3466, NamedStyleText185, NamedStyle1469})
        Me.spr_Trading_Ind.RetainSelectionBlock = False
        Me.spr_Trading_Ind.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr_Trading_Ind.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_Trading_Ind_Sheet1})
        Me.spr_Trading_Ind.Size = New System.Drawing.Size(139, 83)
        Me.spr_Trading_Ind.TabIndex = 292
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr_Trading_Ind.TextTipAppearance = TipAppearance1
        Me.spr_Trading_Ind.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr_Trading_Ind.Visible = False
        Me.spr_Trading_Ind.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spr_Trading_Ind_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.spr_Trading_Ind_Sheet1.Models = CType(resources.GetObject("spr_Trading_Ind_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        Me.spr_Trading_Ind_Sheet1.RowHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.spr_Trading_Ind_Sheet1.RowHeader.Visible = False
        '
        'pnlMain
        '
        Me.pnlMain.AutoScroll = True
        Me.pnlMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMain.Controls.Add(Me.btnImport)
        Me.pnlMain.Controls.Add(Me.rdoTrading)
        Me.pnlMain.Controls.Add(Me.rdoPL)
        Me.pnlMain.Controls.Add(Me.rdoManufacturing)
        Me.pnlMain.Controls.Add(Me.txtProfitAfterTaxPL)
        Me.pnlMain.Controls.Add(Me.Label10)
        Me.pnlMain.Controls.Add(Me.btnPLPrint)
        Me.pnlMain.Controls.Add(Me.btnDeletePl_19)
        Me.pnlMain.Controls.Add(Me.btnSavePl_19)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(1548, 75)
        Me.pnlMain.TabIndex = 293
        '
        'btnImport
        '
        Me.btnImport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnImport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImport.Location = New System.Drawing.Point(643, 11)
        Me.btnImport.Margin = New System.Windows.Forms.Padding(4)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(93, 30)
        Me.btnImport.TabIndex = 301
        Me.btnImport.Text = "&Import"
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'rdoTrading
        '
        Me.rdoTrading.AutoSize = True
        Me.rdoTrading.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoTrading.Location = New System.Drawing.Point(531, 47)
        Me.rdoTrading.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoTrading.Name = "rdoTrading"
        Me.rdoTrading.Size = New System.Drawing.Size(151, 22)
        Me.rdoTrading.TabIndex = 300
        Me.rdoTrading.TabStop = True
        Me.rdoTrading.Text = "Trading Account"
        Me.rdoTrading.UseVisualStyleBackColor = True
        '
        'rdoPL
        '
        Me.rdoPL.AutoSize = True
        Me.rdoPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoPL.Location = New System.Drawing.Point(704, 48)
        Me.rdoPL.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoPL.Name = "rdoPL"
        Me.rdoPL.Size = New System.Drawing.Size(215, 22)
        Me.rdoPL.TabIndex = 299
        Me.rdoPL.TabStop = True
        Me.rdoPL.Text = "Profit and Loss Account "
        Me.rdoPL.UseVisualStyleBackColor = True
        '
        'rdoManufacturing
        '
        Me.rdoManufacturing.AutoSize = True
        Me.rdoManufacturing.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoManufacturing.Location = New System.Drawing.Point(285, 47)
        Me.rdoManufacturing.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoManufacturing.Name = "rdoManufacturing"
        Me.rdoManufacturing.Size = New System.Drawing.Size(211, 22)
        Me.rdoManufacturing.TabIndex = 298
        Me.rdoManufacturing.TabStop = True
        Me.rdoManufacturing.Text = "Manufacturing  Account "
        Me.rdoManufacturing.UseVisualStyleBackColor = True
        '
        'txtProfitAfterTaxPL
        '
        Me.txtProfitAfterTaxPL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProfitAfterTaxPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProfitAfterTaxPL.Location = New System.Drawing.Point(1041, 10)
        Me.txtProfitAfterTaxPL.Margin = New System.Windows.Forms.Padding(4)
        Me.txtProfitAfterTaxPL.Name = "txtProfitAfterTaxPL"
        Me.txtProfitAfterTaxPL.ReadOnly = True
        Me.txtProfitAfterTaxPL.Size = New System.Drawing.Size(158, 26)
        Me.txtProfitAfterTaxPL.TabIndex = 277
        Me.txtProfitAfterTaxPL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(896, 15)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(122, 20)
        Me.Label10.TabIndex = 276
        Me.Label10.Text = "Profit After Tax"
        '
        'btnPLPrint
        '
        Me.btnPLPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPLPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPLPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPLPrint.Location = New System.Drawing.Point(541, 11)
        Me.btnPLPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPLPrint.Name = "btnPLPrint"
        Me.btnPLPrint.Size = New System.Drawing.Size(97, 30)
        Me.btnPLPrint.TabIndex = 290
        Me.btnPLPrint.Text = "&Preview"
        Me.btnPLPrint.UseVisualStyleBackColor = True
        '
        'btnDeletePl_19
        '
        Me.btnDeletePl_19.BackColor = System.Drawing.Color.Transparent
        Me.btnDeletePl_19.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDeletePl_19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeletePl_19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeletePl_19.Location = New System.Drawing.Point(740, 11)
        Me.btnDeletePl_19.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDeletePl_19.Name = "btnDeletePl_19"
        Me.btnDeletePl_19.Size = New System.Drawing.Size(103, 30)
        Me.btnDeletePl_19.TabIndex = 100
        Me.btnDeletePl_19.Text = "&Delete"
        Me.btnDeletePl_19.UseVisualStyleBackColor = False
        '
        'btnSavePl_19
        '
        Me.btnSavePl_19.BackColor = System.Drawing.Color.Transparent
        Me.btnSavePl_19.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSavePl_19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSavePl_19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSavePl_19.Location = New System.Drawing.Point(431, 11)
        Me.btnSavePl_19.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSavePl_19.Name = "btnSavePl_19"
        Me.btnSavePl_19.Size = New System.Drawing.Size(104, 30)
        Me.btnSavePl_19.TabIndex = 11
        Me.btnSavePl_19.Text = "&Save"
        Me.btnSavePl_19.UseVisualStyleBackColor = False
        '
        'frmIAS_BS_PL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1556, 814)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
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
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprBSDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBSAsset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBSAsset_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBSLiability, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBSLiability_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.pnlPL.ResumeLayout(False)
        CType(Me.sprPLComp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPLComp_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.sprPLComp_19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPLComp_19_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprManu_Ac_Ind, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprManu_Ac_Ind_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_Trading_Ind, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_Trading_Ind_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
