Partial Class frmBusinessOtherDetails
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim TipAppearance45 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType81 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType81 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType82 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType83 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType22 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType82 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType83 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TipAppearance46 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType84 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType84 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType85 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType86 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType23 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType85 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType86 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TipAppearance47 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType87 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType87 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType88 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType89 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType24 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType88 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType89 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TipAppearance48 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType90 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType90 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType91 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType92 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType25 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType91 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType92 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TipAppearance49 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType93 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType93 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType94 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType95 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType96 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType97 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance50 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.lblResultingCpy.Location = New System.Drawing.Point(12, 567)
        Me.lblResultingCpy.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblResultingCpy.Name = "lblResultingCpy"
        Me.lblResultingCpy.Size = New System.Drawing.Size(620, 18)
        Me.lblResultingCpy.TabIndex = 14
        Me.lblResultingCpy.Text = "4.  In a case of resulting company, mention the details of demerged company(ies)"
        '
        'lblDemergedCpy
        '
        Me.lblDemergedCpy.AutoSize = True
        Me.lblDemergedCpy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDemergedCpy.Location = New System.Drawing.Point(15, 382)
        Me.lblDemergedCpy.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDemergedCpy.Name = "lblDemergedCpy"
        Me.lblDemergedCpy.Size = New System.Drawing.Size(634, 18)
        Me.lblDemergedCpy.TabIndex = 13
        Me.lblDemergedCpy.Text = "3.  In the case of demerged company, mention the details of resulting company(ies" & _
    ")"
        '
        'lblAmalgamatingDetails
        '
        Me.lblAmalgamatingDetails.AutoSize = True
        Me.lblAmalgamatingDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmalgamatingDetails.Location = New System.Drawing.Point(15, 204)
        Me.lblAmalgamatingDetails.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAmalgamatingDetails.Name = "lblAmalgamatingDetails"
        Me.lblAmalgamatingDetails.Size = New System.Drawing.Size(570, 18)
        Me.lblAmalgamatingDetails.TabIndex = 12
        Me.lblAmalgamatingDetails.Text = "2.  In case of amalgamated company, mention the details of amalgamating."
        '
        'lblAmalgamatedCpy
        '
        Me.lblAmalgamatedCpy.AutoSize = True
        Me.lblAmalgamatedCpy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmalgamatedCpy.Location = New System.Drawing.Point(15, 17)
        Me.lblAmalgamatedCpy.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAmalgamatedCpy.Name = "lblAmalgamatedCpy"
        Me.lblAmalgamatedCpy.Size = New System.Drawing.Size(677, 18)
        Me.lblAmalgamatedCpy.TabIndex = 11
        Me.lblAmalgamatedCpy.Text = "1.  In case of amalgamating company, mention the details of amalgamated company(i" & _
    "es)."
        '
        'sprResultingCpy
        '
        Me.sprResultingCpy.About = "3.0.2004.2005"
        Me.sprResultingCpy.AccessibleDescription = "sprResultingCpy, Sheet1, Row 0, Column 0, "
        Me.sprResultingCpy.BackColor = System.Drawing.Color.Transparent
        Me.sprResultingCpy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprResultingCpy.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprResultingCpy.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprResultingCpy.EditModeReplace = True
        Me.sprResultingCpy.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprResultingCpy.Location = New System.Drawing.Point(16, 597)
        Me.sprResultingCpy.Margin = New System.Windows.Forms.Padding(4)
        Me.sprResultingCpy.Name = "sprResultingCpy"
        Me.sprResultingCpy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprResultingCpy.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprResultingCpy_Sheet1})
        Me.sprResultingCpy.Size = New System.Drawing.Size(1310, 131)
        Me.sprResultingCpy.TabIndex = 5
        TipAppearance45.BackColor = System.Drawing.SystemColors.Info
        TipAppearance45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance45.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprResultingCpy.TextTipAppearance = TipAppearance45
        Me.sprResultingCpy.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'sprResultingCpy_Sheet1
        '
        Me.sprResultingCpy_Sheet1.Reset()
        Me.sprResultingCpy_Sheet1.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.sprResultingCpy_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprResultingCpy_Sheet1.ColumnCount = 7
        Me.sprResultingCpy_Sheet1.RowCount = 5
        Me.sprResultingCpy_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprResultingCpy_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name"
        Me.sprResultingCpy_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprResultingCpy_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "PAN"
        Me.sprResultingCpy_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprResultingCpy_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Address"
        Me.sprResultingCpy_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprResultingCpy_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "City/Town/District"
        Me.sprResultingCpy_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprResultingCpy_Sheet1.ColumnHeader.Cells.Get(0, 4).ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprResultingCpy_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "State"
        Me.sprResultingCpy_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprResultingCpy_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "PIN"
        Me.sprResultingCpy_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Date"
        Me.sprResultingCpy_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprResultingCpy_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprResultingCpy_Sheet1.ColumnHeader.Rows.Get(0).Height = 26.0!
        TextCellType81.MaxLength = 500
        TextCellType81.WordWrap = True
        Me.sprResultingCpy_Sheet1.Columns.Get(0).CellType = TextCellType81
        Me.sprResultingCpy_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprResultingCpy_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprResultingCpy_Sheet1.Columns.Get(0).Label = "Name"
        Me.sprResultingCpy_Sheet1.Columns.Get(0).Width = 272.0!
        MaskCellType81.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType81.Mask = "UUUUU####U"
        Me.sprResultingCpy_Sheet1.Columns.Get(1).CellType = MaskCellType81
        Me.sprResultingCpy_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprResultingCpy_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprResultingCpy_Sheet1.Columns.Get(1).Label = "PAN"
        Me.sprResultingCpy_Sheet1.Columns.Get(1).Width = 104.0!
        TextCellType82.MaxLength = 500
        TextCellType82.WordWrap = True
        Me.sprResultingCpy_Sheet1.Columns.Get(2).CellType = TextCellType82
        Me.sprResultingCpy_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprResultingCpy_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprResultingCpy_Sheet1.Columns.Get(2).Label = "Address"
        Me.sprResultingCpy_Sheet1.Columns.Get(2).Locked = False
        Me.sprResultingCpy_Sheet1.Columns.Get(2).Width = 193.0!
        TextCellType83.WordWrap = True
        Me.sprResultingCpy_Sheet1.Columns.Get(3).CellType = TextCellType83
        Me.sprResultingCpy_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprResultingCpy_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprResultingCpy_Sheet1.Columns.Get(3).Label = "City/Town/District"
        Me.sprResultingCpy_Sheet1.Columns.Get(3).Width = 130.0!
        ComboBoxCellType22.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        Me.sprResultingCpy_Sheet1.Columns.Get(4).CellType = ComboBoxCellType22
        Me.sprResultingCpy_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprResultingCpy_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprResultingCpy_Sheet1.Columns.Get(4).Label = "State"
        Me.sprResultingCpy_Sheet1.Columns.Get(4).Width = 142.0!
        MaskCellType82.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType82.Mask = "######"
        Me.sprResultingCpy_Sheet1.Columns.Get(5).CellType = MaskCellType82
        Me.sprResultingCpy_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprResultingCpy_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprResultingCpy_Sheet1.Columns.Get(5).Label = "PIN"
        Me.sprResultingCpy_Sheet1.Columns.Get(5).Width = 91.0!
        MaskCellType83.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType83.Mask = "##/##/####"
        Me.sprResultingCpy_Sheet1.Columns.Get(6).CellType = MaskCellType83
        Me.sprResultingCpy_Sheet1.Columns.Get(6).Label = "Date"
        Me.sprResultingCpy_Sheet1.Columns.Get(6).Width = 100.0!
        Me.sprResultingCpy_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprResultingCpy_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprResultingCpy_Sheet1.RowHeader.Columns.Get(0).Width = 31.0!
        Me.sprResultingCpy_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprResultingCpy_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprResultingCpy_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprResultingCpy_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprResultingCpy_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.sprResultingCpy_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprDemergedCpy
        '
        Me.sprDemergedCpy.About = "3.0.2004.2005"
        Me.sprDemergedCpy.AccessibleDescription = "sprDemergedCpy, Sheet1, Row 0, Column 0, "
        Me.sprDemergedCpy.BackColor = System.Drawing.Color.Transparent
        Me.sprDemergedCpy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDemergedCpy.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDemergedCpy.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprDemergedCpy.EditModeReplace = True
        Me.sprDemergedCpy.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprDemergedCpy.Location = New System.Drawing.Point(17, 412)
        Me.sprDemergedCpy.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDemergedCpy.Name = "sprDemergedCpy"
        Me.sprDemergedCpy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDemergedCpy.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDemergedCpy_Sheet1})
        Me.sprDemergedCpy.Size = New System.Drawing.Size(1310, 132)
        Me.sprDemergedCpy.TabIndex = 4
        TipAppearance46.BackColor = System.Drawing.SystemColors.Info
        TipAppearance46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance46.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDemergedCpy.TextTipAppearance = TipAppearance46
        Me.sprDemergedCpy.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'sprDemergedCpy_Sheet1
        '
        Me.sprDemergedCpy_Sheet1.Reset()
        Me.sprDemergedCpy_Sheet1.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.sprDemergedCpy_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDemergedCpy_Sheet1.ColumnCount = 7
        Me.sprDemergedCpy_Sheet1.RowCount = 5
        Me.sprDemergedCpy_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprDemergedCpy_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name"
        Me.sprDemergedCpy_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprDemergedCpy_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "PAN"
        Me.sprDemergedCpy_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprDemergedCpy_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Address"
        Me.sprDemergedCpy_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprDemergedCpy_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "City/Town/District"
        Me.sprDemergedCpy_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprDemergedCpy_Sheet1.ColumnHeader.Cells.Get(0, 4).ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprDemergedCpy_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "State"
        Me.sprDemergedCpy_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprDemergedCpy_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "PIN"
        Me.sprDemergedCpy_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Date of Demerge"
        Me.sprDemergedCpy_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDemergedCpy_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDemergedCpy_Sheet1.ColumnHeader.Rows.Get(0).Height = 26.0!
        TextCellType84.MaxLength = 500
        TextCellType84.WordWrap = True
        Me.sprDemergedCpy_Sheet1.Columns.Get(0).CellType = TextCellType84
        Me.sprDemergedCpy_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDemergedCpy_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprDemergedCpy_Sheet1.Columns.Get(0).Label = "Name"
        Me.sprDemergedCpy_Sheet1.Columns.Get(0).Width = 272.0!
        MaskCellType84.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType84.Mask = "UUUUU####U"
        Me.sprDemergedCpy_Sheet1.Columns.Get(1).CellType = MaskCellType84
        Me.sprDemergedCpy_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprDemergedCpy_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprDemergedCpy_Sheet1.Columns.Get(1).Label = "PAN"
        Me.sprDemergedCpy_Sheet1.Columns.Get(1).Width = 104.0!
        TextCellType85.MaxLength = 500
        TextCellType85.WordWrap = True
        Me.sprDemergedCpy_Sheet1.Columns.Get(2).CellType = TextCellType85
        Me.sprDemergedCpy_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprDemergedCpy_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprDemergedCpy_Sheet1.Columns.Get(2).Label = "Address"
        Me.sprDemergedCpy_Sheet1.Columns.Get(2).Locked = False
        Me.sprDemergedCpy_Sheet1.Columns.Get(2).Width = 193.0!
        TextCellType86.WordWrap = True
        Me.sprDemergedCpy_Sheet1.Columns.Get(3).CellType = TextCellType86
        Me.sprDemergedCpy_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprDemergedCpy_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprDemergedCpy_Sheet1.Columns.Get(3).Label = "City/Town/District"
        Me.sprDemergedCpy_Sheet1.Columns.Get(3).Width = 130.0!
        ComboBoxCellType23.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        Me.sprDemergedCpy_Sheet1.Columns.Get(4).CellType = ComboBoxCellType23
        Me.sprDemergedCpy_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprDemergedCpy_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprDemergedCpy_Sheet1.Columns.Get(4).Label = "State"
        Me.sprDemergedCpy_Sheet1.Columns.Get(4).Width = 142.0!
        MaskCellType85.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType85.Mask = "######"
        Me.sprDemergedCpy_Sheet1.Columns.Get(5).CellType = MaskCellType85
        Me.sprDemergedCpy_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprDemergedCpy_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprDemergedCpy_Sheet1.Columns.Get(5).Label = "PIN"
        Me.sprDemergedCpy_Sheet1.Columns.Get(5).Width = 91.0!
        MaskCellType86.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType86.Mask = "##/##/####"
        Me.sprDemergedCpy_Sheet1.Columns.Get(6).CellType = MaskCellType86
        Me.sprDemergedCpy_Sheet1.Columns.Get(6).Label = "Date of Demerge"
        Me.sprDemergedCpy_Sheet1.Columns.Get(6).Width = 110.0!
        Me.sprDemergedCpy_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprDemergedCpy_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprDemergedCpy_Sheet1.RowHeader.Columns.Get(0).Width = 31.0!
        Me.sprDemergedCpy_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDemergedCpy_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDemergedCpy_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDemergedCpy_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDemergedCpy_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.sprDemergedCpy_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprAmalgamatingDetails
        '
        Me.sprAmalgamatingDetails.About = "3.0.2004.2005"
        Me.sprAmalgamatingDetails.AccessibleDescription = "sprAmalgamatingDetails, Sheet1, Row 0, Column 0, "
        Me.sprAmalgamatingDetails.BackColor = System.Drawing.Color.Transparent
        Me.sprAmalgamatingDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAmalgamatingDetails.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprAmalgamatingDetails.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprAmalgamatingDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprAmalgamatingDetails.Location = New System.Drawing.Point(17, 234)
        Me.sprAmalgamatingDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.sprAmalgamatingDetails.Name = "sprAmalgamatingDetails"
        Me.sprAmalgamatingDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAmalgamatingDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAmalgamatingDetails_Sheet1})
        Me.sprAmalgamatingDetails.Size = New System.Drawing.Size(1310, 131)
        Me.sprAmalgamatingDetails.TabIndex = 3
        TipAppearance47.BackColor = System.Drawing.SystemColors.Info
        TipAppearance47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance47.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAmalgamatingDetails.TextTipAppearance = TipAppearance47
        Me.sprAmalgamatingDetails.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'sprAmalgamatingDetails_Sheet1
        '
        Me.sprAmalgamatingDetails_Sheet1.Reset()
        Me.sprAmalgamatingDetails_Sheet1.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.sprAmalgamatingDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAmalgamatingDetails_Sheet1.ColumnCount = 7
        Me.sprAmalgamatingDetails_Sheet1.RowCount = 5
        Me.sprAmalgamatingDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprAmalgamatingDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name"
        Me.sprAmalgamatingDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprAmalgamatingDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "PAN"
        Me.sprAmalgamatingDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprAmalgamatingDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Address"
        Me.sprAmalgamatingDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprAmalgamatingDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "City/Town/District"
        Me.sprAmalgamatingDetails_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprAmalgamatingDetails_Sheet1.ColumnHeader.Cells.Get(0, 4).ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprAmalgamatingDetails_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "State"
        Me.sprAmalgamatingDetails_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprAmalgamatingDetails_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "PIN"
        Me.sprAmalgamatingDetails_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Date of Amalgamated"
        Me.sprAmalgamatingDetails_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAmalgamatingDetails_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAmalgamatingDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 26.0!
        TextCellType87.MaxLength = 500
        TextCellType87.WordWrap = True
        Me.sprAmalgamatingDetails_Sheet1.Columns.Get(0).CellType = TextCellType87
        Me.sprAmalgamatingDetails_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAmalgamatingDetails_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAmalgamatingDetails_Sheet1.Columns.Get(0).Label = "Name"
        Me.sprAmalgamatingDetails_Sheet1.Columns.Get(0).Width = 272.0!
        MaskCellType87.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType87.Mask = "UUUUU####U"
        Me.sprAmalgamatingDetails_Sheet1.Columns.Get(1).CellType = MaskCellType87
        Me.sprAmalgamatingDetails_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprAmalgamatingDetails_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAmalgamatingDetails_Sheet1.Columns.Get(1).Label = "PAN"
        Me.sprAmalgamatingDetails_Sheet1.Columns.Get(1).Width = 104.0!
        TextCellType88.MaxLength = 500
        TextCellType88.WordWrap = True
        Me.sprAmalgamatingDetails_Sheet1.Columns.Get(2).CellType = TextCellType88
        Me.sprAmalgamatingDetails_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprAmalgamatingDetails_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAmalgamatingDetails_Sheet1.Columns.Get(2).Label = "Address"
        Me.sprAmalgamatingDetails_Sheet1.Columns.Get(2).Locked = False
        Me.sprAmalgamatingDetails_Sheet1.Columns.Get(2).Width = 193.0!
        TextCellType89.WordWrap = True
        Me.sprAmalgamatingDetails_Sheet1.Columns.Get(3).CellType = TextCellType89
        Me.sprAmalgamatingDetails_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprAmalgamatingDetails_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAmalgamatingDetails_Sheet1.Columns.Get(3).Label = "City/Town/District"
        Me.sprAmalgamatingDetails_Sheet1.Columns.Get(3).Width = 130.0!
        ComboBoxCellType24.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        ComboBoxCellType24.Items = New String() {"ANDAMAN AND NICOBAR ISLANDS", "ANDHRA PRADESH", "ARUNACHAL PRADESH", "ASSAM", "BIHAR", "CHANDIGARH", "DADRA AND NAGAR HAVELI", "DAMAN AND DIU", "DELHI", "GOA", "GUJARAT", "HARYANA", "HIMACHAL PRADESH", "JAMMU AND KASHMIR", "KARNATAKA", "KERALA", "LAKHSWADEEP", "MADHYA PRADESH", "MAHARASHTRA", "MANIPUR", "MEGHALAYA", "MIZORAM", "NAGALAND", "ORISSA", "PONDICHERRY", "PUNJAB", "RAJASTHAN", "SIKKIM", "TAMILNADU", "TRIPURA", "UTTAR PRADESH", "WEST BENGAL", "CHHATTISGARH", "UTTARANCHAL", "JHARKHAND", "OTHERS"}
        Me.sprAmalgamatingDetails_Sheet1.Columns.Get(4).CellType = ComboBoxCellType24
        Me.sprAmalgamatingDetails_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprAmalgamatingDetails_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAmalgamatingDetails_Sheet1.Columns.Get(4).Label = "State"
        Me.sprAmalgamatingDetails_Sheet1.Columns.Get(4).Width = 142.0!
        MaskCellType88.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType88.Mask = "######"
        Me.sprAmalgamatingDetails_Sheet1.Columns.Get(5).CellType = MaskCellType88
        Me.sprAmalgamatingDetails_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprAmalgamatingDetails_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAmalgamatingDetails_Sheet1.Columns.Get(5).Label = "PIN"
        Me.sprAmalgamatingDetails_Sheet1.Columns.Get(5).Width = 91.0!
        MaskCellType89.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType89.Mask = "##/##/####"
        Me.sprAmalgamatingDetails_Sheet1.Columns.Get(6).CellType = MaskCellType89
        Me.sprAmalgamatingDetails_Sheet1.Columns.Get(6).Label = "Date of Amalgamated"
        Me.sprAmalgamatingDetails_Sheet1.Columns.Get(6).Width = 112.0!
        Me.sprAmalgamatingDetails_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprAmalgamatingDetails_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprAmalgamatingDetails_Sheet1.RowHeader.Columns.Get(0).Width = 31.0!
        Me.sprAmalgamatingDetails_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAmalgamatingDetails_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAmalgamatingDetails_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAmalgamatingDetails_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprAmalgamatingDetails_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.sprAmalgamatingDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprAmalgamatedCpy
        '
        Me.sprAmalgamatedCpy.About = "3.0.2004.2005"
        Me.sprAmalgamatedCpy.AccessibleDescription = "sprAmalgamatedCpy, Sheet1, Row 0, Column 0, "
        Me.sprAmalgamatedCpy.BackColor = System.Drawing.Color.Transparent
        Me.sprAmalgamatedCpy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAmalgamatedCpy.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprAmalgamatedCpy.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprAmalgamatedCpy.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprAmalgamatedCpy.Location = New System.Drawing.Point(17, 50)
        Me.sprAmalgamatedCpy.Margin = New System.Windows.Forms.Padding(4)
        Me.sprAmalgamatedCpy.Name = "sprAmalgamatedCpy"
        Me.sprAmalgamatedCpy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAmalgamatedCpy.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAmalgamatedCpy_Sheet1})
        Me.sprAmalgamatedCpy.Size = New System.Drawing.Size(1310, 132)
        Me.sprAmalgamatedCpy.TabIndex = 2
        TipAppearance48.BackColor = System.Drawing.SystemColors.Info
        TipAppearance48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance48.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAmalgamatedCpy.TextTipAppearance = TipAppearance48
        Me.sprAmalgamatedCpy.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'sprAmalgamatedCpy_Sheet1
        '
        Me.sprAmalgamatedCpy_Sheet1.Reset()
        Me.sprAmalgamatedCpy_Sheet1.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.sprAmalgamatedCpy_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAmalgamatedCpy_Sheet1.ColumnCount = 7
        Me.sprAmalgamatedCpy_Sheet1.RowCount = 5
        Me.sprAmalgamatedCpy_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprAmalgamatedCpy_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name"
        Me.sprAmalgamatedCpy_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprAmalgamatedCpy_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "PAN"
        Me.sprAmalgamatedCpy_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprAmalgamatedCpy_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Address"
        Me.sprAmalgamatedCpy_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprAmalgamatedCpy_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "City/Town/District"
        Me.sprAmalgamatedCpy_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprAmalgamatedCpy_Sheet1.ColumnHeader.Cells.Get(0, 4).ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprAmalgamatedCpy_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "State"
        Me.sprAmalgamatedCpy_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprAmalgamatedCpy_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "PIN"
        Me.sprAmalgamatedCpy_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Date of Amalgamating"
        Me.sprAmalgamatedCpy_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAmalgamatedCpy_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAmalgamatedCpy_Sheet1.ColumnHeader.Rows.Get(0).Height = 26.0!
        TextCellType90.MaxLength = 500
        TextCellType90.WordWrap = True
        Me.sprAmalgamatedCpy_Sheet1.Columns.Get(0).CellType = TextCellType90
        Me.sprAmalgamatedCpy_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAmalgamatedCpy_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAmalgamatedCpy_Sheet1.Columns.Get(0).Label = "Name"
        Me.sprAmalgamatedCpy_Sheet1.Columns.Get(0).Width = 272.0!
        MaskCellType90.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType90.Mask = "UUUUU####U"
        Me.sprAmalgamatedCpy_Sheet1.Columns.Get(1).CellType = MaskCellType90
        Me.sprAmalgamatedCpy_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprAmalgamatedCpy_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAmalgamatedCpy_Sheet1.Columns.Get(1).Label = "PAN"
        Me.sprAmalgamatedCpy_Sheet1.Columns.Get(1).Width = 104.0!
        TextCellType91.MaxLength = 500
        TextCellType91.WordWrap = True
        Me.sprAmalgamatedCpy_Sheet1.Columns.Get(2).CellType = TextCellType91
        Me.sprAmalgamatedCpy_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprAmalgamatedCpy_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAmalgamatedCpy_Sheet1.Columns.Get(2).Label = "Address"
        Me.sprAmalgamatedCpy_Sheet1.Columns.Get(2).Locked = False
        Me.sprAmalgamatedCpy_Sheet1.Columns.Get(2).Width = 193.0!
        TextCellType92.WordWrap = True
        Me.sprAmalgamatedCpy_Sheet1.Columns.Get(3).CellType = TextCellType92
        Me.sprAmalgamatedCpy_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprAmalgamatedCpy_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAmalgamatedCpy_Sheet1.Columns.Get(3).Label = "City/Town/District"
        Me.sprAmalgamatedCpy_Sheet1.Columns.Get(3).Width = 130.0!
        ComboBoxCellType25.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        Me.sprAmalgamatedCpy_Sheet1.Columns.Get(4).CellType = ComboBoxCellType25
        Me.sprAmalgamatedCpy_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprAmalgamatedCpy_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAmalgamatedCpy_Sheet1.Columns.Get(4).Label = "State"
        Me.sprAmalgamatedCpy_Sheet1.Columns.Get(4).Width = 142.0!
        MaskCellType91.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType91.Mask = "######"
        Me.sprAmalgamatedCpy_Sheet1.Columns.Get(5).CellType = MaskCellType91
        Me.sprAmalgamatedCpy_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprAmalgamatedCpy_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAmalgamatedCpy_Sheet1.Columns.Get(5).Label = "PIN"
        Me.sprAmalgamatedCpy_Sheet1.Columns.Get(5).Width = 91.0!
        MaskCellType92.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType92.Mask = "##/##/####"
        Me.sprAmalgamatedCpy_Sheet1.Columns.Get(6).CellType = MaskCellType92
        Me.sprAmalgamatedCpy_Sheet1.Columns.Get(6).Label = "Date of Amalgamating"
        Me.sprAmalgamatedCpy_Sheet1.Columns.Get(6).Width = 143.0!
        Me.sprAmalgamatedCpy_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprAmalgamatedCpy_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprAmalgamatedCpy_Sheet1.RowHeader.Columns.Get(0).Width = 31.0!
        Me.sprAmalgamatedCpy_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAmalgamatedCpy_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAmalgamatedCpy_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAmalgamatedCpy_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprAmalgamatedCpy_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.sprAmalgamatedCpy_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.pnlKeyPersons)
        Me.TabPage6.Location = New System.Drawing.Point(4, 29)
        Me.TabPage6.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(1495, 816)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Key Person / OwnerShip Info"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'pnlKeyPersons
        '
        Me.pnlKeyPersons.AutoScroll = True
        Me.pnlKeyPersons.Controls.Add(Me.Label14)
        Me.pnlKeyPersons.Controls.Add(Me.sprFrnCompUltimatePrntCompDtls)
        Me.pnlKeyPersons.Controls.Add(Me.Label444)
        Me.pnlKeyPersons.Controls.Add(Me.sprFrnCompImmediatePrntCompDtls)
        Me.pnlKeyPersons.Controls.Add(Me.Label443)
        Me.pnlKeyPersons.Controls.Add(Me.sprOwnership)
        Me.pnlKeyPersons.Controls.Add(Me.Label384)
        Me.pnlKeyPersons.Controls.Add(Me.btnCopyKeyPerson)
        Me.pnlKeyPersons.Controls.Add(Me.lblKeyPerson)
        Me.pnlKeyPersons.Controls.Add(Me.sprKeyPersons)
        Me.pnlKeyPersons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlKeyPersons.Location = New System.Drawing.Point(0, 0)
        Me.pnlKeyPersons.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlKeyPersons.Name = "pnlKeyPersons"
        Me.pnlKeyPersons.Size = New System.Drawing.Size(1495, 816)
        Me.pnlKeyPersons.TabIndex = 2
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Maroon
        Me.Label14.Location = New System.Drawing.Point(427, 234)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(229, 18)
        Me.Label14.TabIndex = 432
        Me.Label14.Text = "OWNERSHIP INFORMATION"
        '
        'sprFrnCompUltimatePrntCompDtls
        '
        Me.sprFrnCompUltimatePrntCompDtls.About = "3.0.2004.2005"
        Me.sprFrnCompUltimatePrntCompDtls.AccessibleDescription = "sprFrnCompUltimatePrntCompDtls, Sheet1, Row 0, Column 0, "
        Me.sprFrnCompUltimatePrntCompDtls.BackColor = System.Drawing.Color.Transparent
        Me.sprFrnCompUltimatePrntCompDtls.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprFrnCompUltimatePrntCompDtls.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprFrnCompUltimatePrntCompDtls.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprFrnCompUltimatePrntCompDtls.EditModeReplace = True
        Me.sprFrnCompUltimatePrntCompDtls.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFrnCompUltimatePrntCompDtls.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprFrnCompUltimatePrntCompDtls.Location = New System.Drawing.Point(16, 656)
        Me.sprFrnCompUltimatePrntCompDtls.Margin = New System.Windows.Forms.Padding(4)
        Me.sprFrnCompUltimatePrntCompDtls.Name = "sprFrnCompUltimatePrntCompDtls"
        Me.sprFrnCompUltimatePrntCompDtls.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprFrnCompUltimatePrntCompDtls.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprFrnCompUltimatePrntCompDtls_Sheet1})
        Me.sprFrnCompUltimatePrntCompDtls.Size = New System.Drawing.Size(1305, 151)
        Me.sprFrnCompUltimatePrntCompDtls.TabIndex = 431
        TipAppearance49.BackColor = System.Drawing.SystemColors.Info
        TipAppearance49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance49.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprFrnCompUltimatePrntCompDtls.TextTipAppearance = TipAppearance49
        Me.sprFrnCompUltimatePrntCompDtls.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprFrnCompUltimatePrntCompDtls_Sheet1
        '
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.Reset()
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.ColumnCount = 10
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.RowCount = 2
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name"
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "PAN (if allotted)"
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Address "
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "City"
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "State"
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Country Name"
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "PIN Code"
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Zip Code"
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Country of Residence"
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Taxpayer’s registration number or any unique identification number allotted in " & _
    "the country of residence"
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.ColumnHeader.Rows.Get(0).Height = 52.0!
        TextCellType93.MaxLength = 500
        TextCellType93.Multiline = True
        TextCellType93.WordWrap = True
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.Columns.Get(0).CellType = TextCellType93
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.Columns.Get(0).Label = "Name"
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.Columns.Get(0).Width = 162.0!
        MaskCellType93.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType93.Mask = "UUUUU####U"
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.Columns.Get(1).CellType = MaskCellType93
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.Columns.Get(1).Label = "PAN (if allotted)"
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.Columns.Get(1).Width = 98.0!
        TextCellType94.MaxLength = 1000
        TextCellType94.Multiline = True
        TextCellType94.WordWrap = True
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.Columns.Get(2).CellType = TextCellType94
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.Columns.Get(2).Label = "Address "
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.Columns.Get(2).Locked = False
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.Columns.Get(2).Width = 177.0!
        TextCellType95.Multiline = True
        TextCellType95.WordWrap = True
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.Columns.Get(3).CellType = TextCellType95
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.Columns.Get(3).Label = "City"
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.Columns.Get(3).Width = 103.0!
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.Columns.Get(4).Label = "State"
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.Columns.Get(4).Width = 117.0!
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.Columns.Get(5).Label = "Country Name"
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.Columns.Get(5).Width = 96.0!
        TextCellType96.MaxLength = 8
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.Columns.Get(6).CellType = TextCellType96
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.Columns.Get(6).Label = "PIN Code"
        TextCellType97.MaxLength = 8
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.Columns.Get(7).CellType = TextCellType97
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.Columns.Get(7).Label = "Zip Code"
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.Columns.Get(7).Width = 81.0!
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.Columns.Get(8).Label = "Country of Residence"
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.Columns.Get(8).Width = 80.0!
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.Columns.Get(9).Label = "Taxpayer’s registration number or any unique identification number allotted in " & _
    "the country of residence"
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.Columns.Get(9).Width = 234.0!
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.RowHeader.Columns.Get(0).Width = 25.0!
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprFrnCompUltimatePrntCompDtls_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label444
        '
        Me.Label444.AutoSize = True
        Me.Label444.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label444.Location = New System.Drawing.Point(20, 628)
        Me.Label444.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label444.Name = "Label444"
        Me.Label444.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label444.Size = New System.Drawing.Size(639, 23)
        Me.Label444.TabIndex = 430
        Me.Label444.Text = "In case of Foreign Company , please furnish the details of Ultimate Parent Compan" & _
    "y"
        '
        'sprFrnCompImmediatePrntCompDtls
        '
        Me.sprFrnCompImmediatePrntCompDtls.About = "3.0.2004.2005"
        Me.sprFrnCompImmediatePrntCompDtls.AccessibleDescription = "sprFrnCompImmediatePrntCompDtls, Sheet1, Row 0, Column 0, "
        Me.sprFrnCompImmediatePrntCompDtls.BackColor = System.Drawing.Color.Transparent
        Me.sprFrnCompImmediatePrntCompDtls.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprFrnCompImmediatePrntCompDtls.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprFrnCompImmediatePrntCompDtls.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprFrnCompImmediatePrntCompDtls.EditModeReplace = True
        Me.sprFrnCompImmediatePrntCompDtls.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFrnCompImmediatePrntCompDtls.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprFrnCompImmediatePrntCompDtls.Location = New System.Drawing.Point(16, 463)
        Me.sprFrnCompImmediatePrntCompDtls.Margin = New System.Windows.Forms.Padding(4)
        Me.sprFrnCompImmediatePrntCompDtls.Name = "sprFrnCompImmediatePrntCompDtls"
        Me.sprFrnCompImmediatePrntCompDtls.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprFrnCompImmediatePrntCompDtls.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprFrnCompImmediatePrntCompDtls_Sheet1})
        Me.sprFrnCompImmediatePrntCompDtls.Size = New System.Drawing.Size(1305, 157)
        Me.sprFrnCompImmediatePrntCompDtls.TabIndex = 429
        TipAppearance50.BackColor = System.Drawing.SystemColors.Info
        TipAppearance50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance50.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprFrnCompImmediatePrntCompDtls.TextTipAppearance = TipAppearance50
    End Sub

End Class
