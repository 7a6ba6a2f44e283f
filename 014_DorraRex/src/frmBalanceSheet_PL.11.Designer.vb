Partial Class frmBalanceSheet_PL
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart11()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBalanceSheet_PL))
        Dim NamedStyle540 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("BorderEx540", "DataAreaDefault")
        Dim ComplexBorder55 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.DoubleLine))
        Dim NamedStyle541 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text2068", "DataAreaDefault")
        Dim TextCellType51 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle542 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2187")
        Dim NamedStyle543 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2300")
        Dim TextCellType52 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle544 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text2402")
        Dim TextCellType53 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle545 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number2474")
        Dim NumberCellType54 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyle546 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2358")
        Dim NamedStyle547 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number2583")
        Dim NumberCellType55 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyle548 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font2819")
        Dim NamedStyle549 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2852")
        Dim TextCellType54 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle550 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2890")
        Dim NamedStyle551 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2939")
        Dim TextCellType55 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle552 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3260")
        Dim NamedStyle553 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3358")
        Dim TextCellType56 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle554 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3429")
        Dim TextCellType57 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle555 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font3223")
        Dim NamedStyle556 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Button3820")
        Dim ButtonCellType2 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NamedStyle557 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font3868")
        Dim NamedStyle558 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color231")
        Dim NamedStyle559 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3016")
        Dim NamedStyle560 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static543")
        Dim TextCellType58 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle561 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3087")
        Dim NamedStyle562 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color895")
        Dim NamedStyle563 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2951")
        Dim NamedStyle564 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3279")
        Dim TextCellType59 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle565 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3509")
        Dim NamedStyle566 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3558")
        Dim TextCellType60 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle567 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3607")
        Dim NamedStyle568 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3678")
        Dim NamedStyle569 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1135")
        Dim TextCellType61 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle570 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static657")
        Dim TextCellType62 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle571 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static707")
        Dim TextCellType63 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle572 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Button844")
        Dim ButtonCellType3 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NamedStyle573 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3313")
        Dim TextCellType64 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle574 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text2668")
        Dim TextCellType65 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance33 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.btnDepreciationSave.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.btnDepreciationSave.Name = "btnDepreciationSave"
        Me.btnDepreciationSave.Size = New System.Drawing.Size(112, 30)
        Me.btnDepreciationSave.TabIndex = 271
        Me.btnDepreciationSave.Text = "&Save"
        Me.ToolTip1.SetToolTip(Me.btnDepreciationSave, "Save Depreciation")
        Me.btnDepreciationSave.UseVisualStyleBackColor = True
        '
        'sprDepChart
        '
        Me.sprDepChart.About = "3.0.2004.2005"
        Me.sprDepChart.AccessibleDescription = "sprDepChart, Sheet1, Row 0, Column 0, "
        Me.sprDepChart.BackColor = System.Drawing.Color.Transparent
        Me.sprDepChart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDepChart.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.sprDepChart.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDepChart.ContextMenuStrip = Me.ContextMenuStrip2
        Me.sprDepChart.EditModeReplace = True
        Me.sprDepChart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDepChart.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDepChart.Location = New System.Drawing.Point(-6, 82)
        Me.sprDepChart.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.sprDepChart.Name = "sprDepChart"
        NamedStyle540.Border = ComplexBorder55
        NamedStyle540.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle540.Parent = "DataAreaDefault"
        TextCellType51.MaxLength = 60
        NamedStyle541.CellType = TextCellType51
        NamedStyle541.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle541.Parent = "DataAreaDefault"
        NamedStyle542.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle542.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        TextCellType52.Static = True
        NamedStyle543.CellType = TextCellType52
        NamedStyle543.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle543.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle544.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        TextCellType53.MaxLength = 60
        NamedStyle544.CellType = TextCellType53
        NamedStyle544.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle544.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle544.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NumberCellType54.DecimalPlaces = 0
        NumberCellType54.DecimalSeparator = "."
        NumberCellType54.MaximumValue = 999999999999.0R
        NumberCellType54.MinimumValue = -999999999999.0R
        NumberCellType54.Separator = ","
        NamedStyle545.CellType = NumberCellType54
        NamedStyle545.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle545.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle546.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle546.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle546.Locked = True
        NamedStyle547.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType55.DecimalPlaces = 0
        NumberCellType55.DecimalSeparator = "."
        NumberCellType55.MaximumValue = 99999999999999.0R
        NumberCellType55.MinimumValue = -9999999999999.0R
        NumberCellType55.Separator = ","
        NamedStyle547.CellType = NumberCellType55
        NamedStyle547.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle547.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle547.Locked = True
        NamedStyle547.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle548.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle548.Locked = True
        TextCellType54.Static = True
        NamedStyle549.CellType = TextCellType54
        NamedStyle549.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle549.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle549.Locked = True
        NamedStyle549.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle550.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle550.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle550.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle550.Locked = True
        NamedStyle551.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType55.Static = True
        NamedStyle551.CellType = TextCellType55
        NamedStyle551.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle551.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle551.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle551.Locked = True
        NamedStyle551.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle552.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle552.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle552.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle552.Locked = True
        TextCellType56.Static = True
        NamedStyle553.CellType = TextCellType56
        NamedStyle553.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle553.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle553.Locked = True
        NamedStyle553.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle554.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType57.Static = True
        NamedStyle554.CellType = TextCellType57
        NamedStyle554.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle554.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle554.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle554.Locked = True
        NamedStyle554.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle555.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle555.Locked = False
        ButtonCellType2.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        ButtonCellType2.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType2.DarkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        ButtonCellType2.Text = "Details"
        ButtonCellType2.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle556.CellType = ButtonCellType2
        NamedStyle556.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle556.Locked = False
        NamedStyle557.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle558.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle558.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle558.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle559.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle559.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle559.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle559.Locked = False
        NamedStyle560.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType58.Static = True
        NamedStyle560.CellType = TextCellType58
        NamedStyle560.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle560.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle560.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle560.Locked = False
        NamedStyle560.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle561.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle561.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle561.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle562.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle562.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle563.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle563.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        TextCellType59.Static = True
        NamedStyle564.CellType = TextCellType59
        NamedStyle564.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle564.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle564.Locked = False
        NamedStyle564.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle565.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        NamedStyle565.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle565.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle565.Locked = True
        NamedStyle566.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        TextCellType60.Static = True
        NamedStyle566.CellType = TextCellType60
        NamedStyle566.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle566.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle566.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle566.Locked = True
        NamedStyle566.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle567.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        NamedStyle567.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle567.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle568.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        NamedStyle568.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle569.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType61.Static = True
        TextCellType61.WordWrap = True
        NamedStyle569.CellType = TextCellType61
        NamedStyle569.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle569.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle569.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle569.Locked = True
        NamedStyle569.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        TextCellType62.Static = True
        NamedStyle570.CellType = TextCellType62
        NamedStyle570.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle570.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle570.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        TextCellType63.Static = True
        NamedStyle571.CellType = TextCellType63
        NamedStyle571.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle571.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle571.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        ButtonCellType3.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        ButtonCellType3.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType3.DarkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        ButtonCellType3.Text = "Details"
        ButtonCellType3.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle572.CellType = ButtonCellType3
        NamedStyle572.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        TextCellType64.Static = True
        NamedStyle573.CellType = TextCellType64
        NamedStyle573.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle573.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle573.Locked = True
        NamedStyle573.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle574.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        TextCellType65.MaxLength = 60
        NamedStyle574.CellType = TextCellType65
        NamedStyle574.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle574.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle574.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprDepChart.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle540, NamedStyle541, NamedStyle542, NamedStyle543, NamedStyle544, NamedStyle545, NamedStyle546, NamedStyle547, NamedStyle548, NamedStyle549, NamedStyle550, NamedStyle551, NamedStyle552, NamedStyle553, NamedStyle554, NamedStyle555, NamedStyle556, NamedStyle557, NamedStyle558, NamedStyle559, NamedStyle560, NamedStyle561, NamedStyle562, NamedStyle563, NamedStyle564, NamedStyle565, NamedStyle566, NamedStyle567, NamedStyle568, NamedStyle569, NamedStyle570, NamedStyle571, NamedStyle572, NamedStyle573, NamedStyle574})
        Me.sprDepChart.RetainSelectionBlock = False
        Me.sprDepChart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDepChart.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDepChart_Sheet1})
        Me.sprDepChart.Size = New System.Drawing.Size(1362, 305)
        Me.sprDepChart.TabIndex = 262
        TipAppearance33.BackColor = System.Drawing.SystemColors.Info
        TipAppearance33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance33.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDepChart.TextTipAppearance = TipAppearance33
        Me.sprDepChart.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PreviewToolStripMenuItem, Me.PrintToolStripMenuItem, Me.DeleteSelectedRowToolStripMenuItem, Me.ExportToExcelToolStripMenuItem, Me.ExportToPDFToolStripMenuItem, Me.Preview2ToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(230, 148)
        '
        'PreviewToolStripMenuItem
        '
        Me.PreviewToolStripMenuItem.Name = "PreviewToolStripMenuItem"
        Me.PreviewToolStripMenuItem.Size = New System.Drawing.Size(229, 24)
        Me.PreviewToolStripMenuItem.Text = "Preview"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(229, 24)
        Me.PrintToolStripMenuItem.Text = "Print"
        Me.PrintToolStripMenuItem.Visible = False
        '
        'DeleteSelectedRowToolStripMenuItem
        '
        Me.DeleteSelectedRowToolStripMenuItem.Name = "DeleteSelectedRowToolStripMenuItem"
        Me.DeleteSelectedRowToolStripMenuItem.Size = New System.Drawing.Size(229, 24)
        Me.DeleteSelectedRowToolStripMenuItem.Text = "Delete Selected Row"
        '
        'ExportToExcelToolStripMenuItem
        '
        Me.ExportToExcelToolStripMenuItem.Name = "ExportToExcelToolStripMenuItem"
        Me.ExportToExcelToolStripMenuItem.Size = New System.Drawing.Size(229, 24)
        Me.ExportToExcelToolStripMenuItem.Text = "Export To Excel"
        '
        'ExportToPDFToolStripMenuItem
        '
        Me.ExportToPDFToolStripMenuItem.Name = "ExportToPDFToolStripMenuItem"
        Me.ExportToPDFToolStripMenuItem.Size = New System.Drawing.Size(229, 24)
        Me.ExportToPDFToolStripMenuItem.Text = "Export To PDF"
        '
        'Preview2ToolStripMenuItem
        '
        Me.Preview2ToolStripMenuItem.Name = "Preview2ToolStripMenuItem"
        Me.Preview2ToolStripMenuItem.Size = New System.Drawing.Size(229, 24)
        Me.Preview2ToolStripMenuItem.Text = "Export To PDF All Data"
        '
        'sprDepChart_Sheet1
        '
        Me.sprDepChart_Sheet1.DefaultStyleName = "Text2068"
        Me.sprDepChart_Sheet1.FrozenColumnCount = 3
        Me.sprDepChart_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprDepChart_Sheet1.Models = CType(resources.GetObject("sprDepChart_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        Me.sprDepChart_Sheet1.RowFilter = CType(resources.GetObject("sprDepChart_Sheet1.RowFilter"), FarPoint.Win.Spread.IRowFilter)
        Me.sprDepChart_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprDepChart.SetViewportLeftColumn(0, 0, 3)
        Me.sprDepChart.SetActiveViewport(0, 0, -1)
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(792, 9)
        Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(213, 20)
        Me.LinkLabel1.TabIndex = 269
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Depreciation Rate Chart"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(322, 775)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(45, 17)
        Me.Label15.TabIndex = 308
        Me.Label15.Text = "Total"
        '
        'txtComNetBlock
        '
        Me.txtComNetBlock.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtComNetBlock.Location = New System.Drawing.Point(1112, 772)
        Me.txtComNetBlock.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.txtComNetBlock.Name = "txtComNetBlock"
        Me.txtComNetBlock.ReadOnly = True
        Me.txtComNetBlock.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtComNetBlock.Size = New System.Drawing.Size(98, 22)
        Me.txtComNetBlock.TabIndex = 306
        '
        'txtComDep
        '
        Me.txtComDep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtComDep.Location = New System.Drawing.Point(991, 772)
        Me.txtComDep.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.txtComDep.Name = "txtComDep"
        Me.txtComDep.ReadOnly = True
        Me.txtComDep.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtComDep.Size = New System.Drawing.Size(98, 22)
        Me.txtComDep.TabIndex = 305
        '
        'txtComSalvage
        '
        Me.txtComSalvage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtComSalvage.Location = New System.Drawing.Point(744, 772)
        Me.txtComSalvage.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.txtComSalvage.Name = "txtComSalvage"
        Me.txtComSalvage.ReadOnly = True
        Me.txtComSalvage.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtComSalvage.Size = New System.Drawing.Size(98, 22)
        Me.txtComSalvage.TabIndex = 304
        '
        'txtComSale
        '
        Me.txtComSale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtComSale.Location = New System.Drawing.Point(866, 772)
        Me.txtComSale.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.txtComSale.Name = "txtComSale"
        Me.txtComSale.ReadOnly = True
        Me.txtComSale.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtComSale.Size = New System.Drawing.Size(98, 22)
        Me.txtComSale.TabIndex = 302
        '
        'txtComAddition
        '
        Me.txtComAddition.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtComAddition.Location = New System.Drawing.Point(623, 772)
        Me.txtComAddition.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.txtComAddition.Name = "txtComAddition"
        Me.txtComAddition.ReadOnly = True
        Me.txtComAddition.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtComAddition.Size = New System.Drawing.Size(98, 22)
        Me.txtComAddition.TabIndex = 301
        '
        'txtComWDV
        '
        Me.txtComWDV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtComWDV.Location = New System.Drawing.Point(498, 772)
        Me.txtComWDV.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.txtComWDV.Name = "txtComWDV"
        Me.txtComWDV.ReadOnly = True
        Me.txtComWDV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtComWDV.Size = New System.Drawing.Size(98, 22)
        Me.txtComWDV.TabIndex = 300
        '
        'txtComPurchase
        '
        Me.txtComPurchase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtComPurchase.Location = New System.Drawing.Point(376, 772)
        Me.txtComPurchase.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.txtComPurchase.Name = "txtComPurchase"
        Me.txtComPurchase.ReadOnly = True
        Me.txtComPurchase.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtComPurchase.Size = New System.Drawing.Size(98, 22)
        Me.txtComPurchase.TabIndex = 299
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(322, 402)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(45, 17)
        Me.Label13.TabIndex = 298
        Me.Label13.Text = "Total"
        '
        'txtClosingBal
        '
        Me.txtClosingBal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtClosingBal.Location = New System.Drawing.Point(1087, 399)
        Me.txtClosingBal.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.txtClosingBal.Name = "txtClosingBal"
        Me.txtClosingBal.ReadOnly = True
        Me.txtClosingBal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtClosingBal.Size = New System.Drawing.Size(98, 22)
        Me.txtClosingBal.TabIndex = 297
        Me.ToolTip1.SetToolTip(Me.txtClosingBal, "Total Closing Balance")
        '
        'txtTotalDepriciation
        '
        Me.txtTotalDepriciation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalDepriciation.Location = New System.Drawing.Point(984, 399)
        Me.txtTotalDepriciation.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.txtTotalDepriciation.Name = "txtTotalDepriciation"
        Me.txtTotalDepriciation.ReadOnly = True
        Me.txtTotalDepriciation.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTotalDepriciation.Size = New System.Drawing.Size(98, 22)
        Me.txtTotalDepriciation.TabIndex = 296
        Me.ToolTip1.SetToolTip(Me.txtTotalDepriciation, "Total Depreciation")
        '
        'txtHalfRate2
        '
        Me.txtHalfRate2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHalfRate2.Location = New System.Drawing.Point(882, 399)
        Me.txtHalfRate2.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.txtHalfRate2.Name = "txtHalfRate2"
        Me.txtHalfRate2.ReadOnly = True
        Me.txtHalfRate2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtHalfRate2.Size = New System.Drawing.Size(98, 22)
        Me.txtHalfRate2.TabIndex = 295
        Me.ToolTip1.SetToolTip(Me.txtHalfRate2, "Depreciation @ Half Rate")
        '
        'txtTotalValue
        '
        Me.txtTotalValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalValue.Location = New System.Drawing.Point(680, 399)
        Me.txtTotalValue.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.txtTotalValue.Name = "txtTotalValue"
        Me.txtTotalValue.ReadOnly = True
        Me.txtTotalValue.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTotalValue.Size = New System.Drawing.Size(98, 22)
        Me.txtTotalValue.TabIndex = 294
        Me.ToolTip1.SetToolTip(Me.txtTotalValue, "Total Written Down Value")
        '
        'txtSTCG
        '
        Me.txtSTCG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSTCG.Location = New System.Drawing.Point(1186, 399)
        Me.txtSTCG.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.txtSTCG.Name = "txtSTCG"
        Me.txtSTCG.ReadOnly = True
        Me.txtSTCG.Size = New System.Drawing.Size(98, 22)
        Me.txtSTCG.TabIndex = 293
        Me.txtSTCG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtSTCG, "Total STCG")
        '
        'txtFullRate2
        '
        Me.txtFullRate2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFullRate2.Location = New System.Drawing.Point(783, 399)
        Me.txtFullRate2.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.txtFullRate2.Name = "txtFullRate2"
        Me.txtFullRate2.ReadOnly = True
        Me.txtFullRate2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtFullRate2.Size = New System.Drawing.Size(98, 22)
        Me.txtFullRate2.TabIndex = 292
        Me.ToolTip1.SetToolTip(Me.txtFullRate2, "Depreciation @ Full Rate")
        '
        'txtHalfRate1
        '
        Me.txtHalfRate1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHalfRate1.Location = New System.Drawing.Point(578, 399)
        Me.txtHalfRate1.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.txtHalfRate1.Name = "txtHalfRate1"
        Me.txtHalfRate1.ReadOnly = True
        Me.txtHalfRate1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtHalfRate1.Size = New System.Drawing.Size(98, 22)
        Me.txtHalfRate1.TabIndex = 291
        Me.ToolTip1.SetToolTip(Me.txtHalfRate1, "Amount on which Depreciation @ half rate")
        '
        'txtFullRate1
        '
        Me.txtFullRate1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFullRate1.Location = New System.Drawing.Point(478, 399)
        Me.txtFullRate1.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.txtFullRate1.Name = "txtFullRate1"
        Me.txtFullRate1.ReadOnly = True
        Me.txtFullRate1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtFullRate1.Size = New System.Drawing.Size(98, 22)
        Me.txtFullRate1.TabIndex = 290
        Me.ToolTip1.SetToolTip(Me.txtFullRate1, "Amount on which Depreciation @ full rate")
        '
        'txtSalesConsideration
        '
        Me.txtSalesConsideration.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSalesConsideration.Location = New System.Drawing.Point(376, 399)
        Me.txtSalesConsideration.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.txtSalesConsideration.Name = "txtSalesConsideration"
        Me.txtSalesConsideration.ReadOnly = True
        Me.txtSalesConsideration.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSalesConsideration.Size = New System.Drawing.Size(98, 22)
        Me.txtSalesConsideration.TabIndex = 289
        Me.ToolTip1.SetToolTip(Me.txtSalesConsideration, "Sale Consideration during the year")
        '
        'pnlDepreciation2
        '
        Me.pnlDepreciation2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlDepreciation2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDepreciation2.Controls.Add(Me.Label1)
        Me.pnlDepreciation2.Controls.Add(Me.btnExpand)
        Me.pnlDepreciation2.Controls.Add(Me.Label18)
        Me.pnlDepreciation2.Controls.Add(Me.Label21)
        Me.pnlDepreciation2.Controls.Add(Me.cboDep2FY)
        Me.pnlDepreciation2.Controls.Add(Me.Label16)
        Me.pnlDepreciation2.Controls.Add(Me.sprDepChart2)
        Me.pnlDepreciation2.Location = New System.Drawing.Point(6, 427)
        Me.pnlDepreciation2.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.pnlDepreciation2.Name = "pnlDepreciation2"
        ' 65535 wide is more than libgdiplus paints (GDI+ GenericError): the panel is as wide as the form shows it.
        Me.pnlDepreciation2.Size = New System.Drawing.Size(1300, 337)
        Me.pnlDepreciation2.TabIndex = 275
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(32297, 159)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(159, 17)
        Me.Label1.TabIndex = 299
        Me.Label1.Text = "As per Company Act."
        '
        'btnExpand
        '
        Me.btnExpand.BackgroundImage = CType(resources.GetObject("btnExpand.BackgroundImage"), System.Drawing.Image)
        Me.btnExpand.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnExpand.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExpand.Location = New System.Drawing.Point(416, 5)
        Me.btnExpand.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.btnExpand.Name = "btnExpand"
        Me.btnExpand.Size = New System.Drawing.Size(31, 26)
        Me.btnExpand.TabIndex = 298
        Me.ToolTip1.SetToolTip(Me.btnExpand, "Click to Expand all the clauses")
        Me.btnExpand.UseVisualStyleBackColor = True
        Me.btnExpand.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Maroon
        Me.Label18.Location = New System.Drawing.Point(503, 7)
        Me.Label18.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(522, 17)
        Me.Label18.TabIndex = 296
        Me.Label18.Text = "Right click on the sheet for Delete / Print / Preview and Export options."
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Maroon
        Me.Label21.Location = New System.Drawing.Point(192, 7)
        Me.Label21.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(159, 17)
        Me.Label21.TabIndex = 297
        Me.Label21.Text = "As per Company Act."
        '
        'cboDep2FY
        '
        Me.cboDep2FY.AutoCompleteCustomSource.AddRange(New String() {"2006-2007", "2007-2008", "2008-2009", "2009-2010", "2010-2011", "2011-2012", "2012-2013", "2013-2014"})
        Me.cboDep2FY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDep2FY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDep2FY.FormattingEnabled = True
        Me.cboDep2FY.Location = New System.Drawing.Point(53, 4)
        Me.cboDep2FY.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.cboDep2FY.Name = "cboDep2FY"
        Me.cboDep2FY.Size = New System.Drawing.Size(132, 25)
        Me.cboDep2FY.TabIndex = 265
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(9, 10)
        Me.Label16.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(37, 17)
        Me.Label16.TabIndex = 266
        Me.Label16.Text = "F.Y."
        '
        'sprDepChart2
        '
        Me.sprDepChart2.About = "3.0.2004.2005"
        Me.sprDepChart2.AccessibleDescription = "sprDepChart2, Sheet1, Row 0, Column 0, "
        Me.sprDepChart2.BackColor = System.Drawing.Color.Transparent
        Me.sprDepChart2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDepChart2.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.sprDepChart2.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDepChart2.ContextMenuStrip = Me.ContextMenuStrip2
        Me.sprDepChart2.EditModeReplace = True
        Me.sprDepChart2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDepChart2.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDepChart2.Location = New System.Drawing.Point(15, 37)
        Me.sprDepChart2.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.sprDepChart2.Name = "sprDepChart2"
    End Sub

End Class
