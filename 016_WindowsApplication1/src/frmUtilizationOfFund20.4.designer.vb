Partial Class frmUtilizationOfFund20
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUtilizationOfFund20))
        Dim TipAppearance65 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType17 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType33 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType34 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType43 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance66 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType18 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType35 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType36 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType44 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance67 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType19 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType37 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType38 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType45 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance68 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType20 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType39 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType40 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType46 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance69 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Label517.Location = New System.Drawing.Point(11, 14)
        Label517.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label517.Name = "Label517"
        Label517.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Label517.Size = New System.Drawing.Size(1316, 48)
        Label517.TabIndex = 317
        Label517.Text = "SCHEDULE - K     Statement of particulars regarding the Author(s) / Founde" & _
    "r(s) / Trustee(s) / Manager(s), etc., of the Trust or Institution (to be mandato" & _
    "rily filled in by all persons filing ITR-7)"
        '
        'Label58
        '
        Label58.AutoSize = True
        Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label58.Location = New System.Drawing.Point(7, 585)
        Label58.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label58.Name = "Label58"
        Label58.Size = New System.Drawing.Size(1186, 34)
        Label58.TabIndex = 13
        Label58.Text = resources.GetString("Label58.Text")
        '
        'sprSchK_PointD
        '
        Me.sprSchK_PointD.About = "3.0.2004.2005"
        Me.sprSchK_PointD.AccessibleDescription = "sprSchK_PointD, Sheet1, Row 0, Column 0, "
        Me.sprSchK_PointD.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchK_PointD.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSchK_PointD.EditModeReplace = True
        Me.sprSchK_PointD.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSchK_PointD.Location = New System.Drawing.Point(11, 633)
        Me.sprSchK_PointD.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchK_PointD.Name = "sprSchK_PointD"
        Me.sprSchK_PointD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchK_PointD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchK_PointD_Sheet1})
        Me.sprSchK_PointD.Size = New System.Drawing.Size(1317, 120)
        Me.sprSchK_PointD.TabIndex = 18
        TipAppearance65.BackColor = System.Drawing.SystemColors.Info
        TipAppearance65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance65.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchK_PointD.TextTipAppearance = TipAppearance65
        Me.sprSchK_PointD.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSchK_PointD.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprSchK_PointD_Sheet1
        '
        Me.sprSchK_PointD_Sheet1.Reset()
        Me.sprSchK_PointD_Sheet1.SheetName = "Sheet1"
        Me.sprSchK_PointD_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSchK_PointD_Sheet1.ColumnCount = 11
        Me.sprSchK_PointD_Sheet1.RowCount = 2
        Me.sprSchK_PointD_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "First Name"
        Me.sprSchK_PointD_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Middle Name"
        Me.sprSchK_PointD_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Last Name"
        Me.sprSchK_PointD_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Address1"
        Me.sprSchK_PointD_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Address2"
        Me.sprSchK_PointD_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Address3"
        Me.sprSchK_PointD_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Address4"
        Me.sprSchK_PointD_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "State"
        Me.sprSchK_PointD_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "PIN"
        Me.sprSchK_PointD_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "PAN"
        Me.sprSchK_PointD_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Aadhar No"
        Me.sprSchK_PointD_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointD_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSchK_PointD_Sheet1.ColumnHeader.Rows.Get(0).Height = 22.0!
        Me.sprSchK_PointD_Sheet1.Columns.Get(0).Label = "First Name"
        Me.sprSchK_PointD_Sheet1.Columns.Get(0).Width = 100.0!
        Me.sprSchK_PointD_Sheet1.Columns.Get(1).Label = "Middle Name"
        Me.sprSchK_PointD_Sheet1.Columns.Get(1).Width = 100.0!
        Me.sprSchK_PointD_Sheet1.Columns.Get(2).Label = "Last Name"
        Me.sprSchK_PointD_Sheet1.Columns.Get(2).Width = 100.0!
        Me.sprSchK_PointD_Sheet1.Columns.Get(3).Label = "Address1"
        Me.sprSchK_PointD_Sheet1.Columns.Get(3).Width = 100.0!
        Me.sprSchK_PointD_Sheet1.Columns.Get(4).Label = "Address2"
        Me.sprSchK_PointD_Sheet1.Columns.Get(4).Width = 100.0!
        Me.sprSchK_PointD_Sheet1.Columns.Get(5).Label = "Address3"
        Me.sprSchK_PointD_Sheet1.Columns.Get(5).Width = 100.0!
        Me.sprSchK_PointD_Sheet1.Columns.Get(6).Label = "Address4"
        Me.sprSchK_PointD_Sheet1.Columns.Get(6).Width = 100.0!
        ComboBoxCellType17.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprSchK_PointD_Sheet1.Columns.Get(7).CellType = ComboBoxCellType17
        Me.sprSchK_PointD_Sheet1.Columns.Get(7).Label = "State"
        Me.sprSchK_PointD_Sheet1.Columns.Get(7).Width = 80.0!
        MaskCellType33.CustomMaskCharacters = New String(9) {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType33.Mask = "######"
        Me.sprSchK_PointD_Sheet1.Columns.Get(8).CellType = MaskCellType33
        Me.sprSchK_PointD_Sheet1.Columns.Get(8).Label = "PIN"
        MaskCellType34.CustomMaskCharacters = New String(9) {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType34.Mask = "UUUUU####U"
        Me.sprSchK_PointD_Sheet1.Columns.Get(9).CellType = MaskCellType34
        Me.sprSchK_PointD_Sheet1.Columns.Get(9).Label = "PAN"
        Me.sprSchK_PointD_Sheet1.Columns.Get(9).Width = 90.0!
        TextCellType43.MaxLength = 12
        Me.sprSchK_PointD_Sheet1.Columns.Get(10).CellType = TextCellType43
        Me.sprSchK_PointD_Sheet1.Columns.Get(10).Label = "Aadhar No"
        Me.sprSchK_PointD_Sheet1.Columns.Get(10).Width = 125.0!
        Me.sprSchK_PointD_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointD_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprSchK_PointD_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointD_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSchK_PointD_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointD_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSchK_PointD_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label56
        '
        Label56.AutoSize = True
        Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label56.Location = New System.Drawing.Point(24, 75)
        Label56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label56.Name = "Label56"
        Label56.Size = New System.Drawing.Size(561, 17)
        Label56.TabIndex = 11
        Label56.Text = "A.  Name(s) of Author(s) / Founder(s)  / Settlor(s)   and address(es), if alive"
        '
        'Label57
        '
        Label57.AutoSize = True
        Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label57.Location = New System.Drawing.Point(28, 258)
        Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label57.Name = "Label57"
        Label57.Size = New System.Drawing.Size(734, 17)
        Label57.TabIndex = 12
        Label57.Text = "B.  Name(s)  of the persons(s)  who was / were  Trustee(s) / Mangers(s) during th" & _
    "e previous year(s)"
        '
        'Label59
        '
        Label59.AutoSize = True
        Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label59.Location = New System.Drawing.Point(33, 437)
        Label59.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label59.Name = "Label59"
        Label59.Size = New System.Drawing.Size(934, 17)
        Label59.TabIndex = 14
        Label59.Text = "C.  Name(s)  of the person(s) who has / have made substantial contribution to the" & _
    " Trust / Institution in terms of section 13(3)(b)"
        '
        'sprSchK_PointC
        '
        Me.sprSchK_PointC.About = "3.0.2004.2005"
        Me.sprSchK_PointC.AccessibleDescription = "sprSchK_PointC, Sheet1, Row 0, Column 0, "
        Me.sprSchK_PointC.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchK_PointC.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSchK_PointC.EditModeReplace = True
        Me.sprSchK_PointC.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSchK_PointC.Location = New System.Drawing.Point(11, 457)
        Me.sprSchK_PointC.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchK_PointC.Name = "sprSchK_PointC"
        Me.sprSchK_PointC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchK_PointC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchK_PointC_Sheet1})
        Me.sprSchK_PointC.Size = New System.Drawing.Size(1317, 110)
        Me.sprSchK_PointC.TabIndex = 17
        TipAppearance66.BackColor = System.Drawing.SystemColors.Info
        TipAppearance66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance66.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchK_PointC.TextTipAppearance = TipAppearance66
        Me.sprSchK_PointC.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSchK_PointC.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprSchK_PointC_Sheet1
        '
        Me.sprSchK_PointC_Sheet1.Reset()
        Me.sprSchK_PointC_Sheet1.SheetName = "Sheet1"
        Me.sprSchK_PointC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSchK_PointC_Sheet1.ColumnCount = 11
        Me.sprSchK_PointC_Sheet1.RowCount = 2
        Me.sprSchK_PointC_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "First Name"
        Me.sprSchK_PointC_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Middle Name"
        Me.sprSchK_PointC_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Last Name"
        Me.sprSchK_PointC_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Address1"
        Me.sprSchK_PointC_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Address2"
        Me.sprSchK_PointC_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Address3"
        Me.sprSchK_PointC_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Address4"
        Me.sprSchK_PointC_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "State"
        Me.sprSchK_PointC_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "PIN"
        Me.sprSchK_PointC_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "PAN"
        Me.sprSchK_PointC_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Aadhar No"
        Me.sprSchK_PointC_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointC_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSchK_PointC_Sheet1.ColumnHeader.Rows.Get(0).Height = 22.0!
        Me.sprSchK_PointC_Sheet1.Columns.Get(0).Label = "First Name"
        Me.sprSchK_PointC_Sheet1.Columns.Get(0).Width = 100.0!
        Me.sprSchK_PointC_Sheet1.Columns.Get(1).Label = "Middle Name"
        Me.sprSchK_PointC_Sheet1.Columns.Get(1).Width = 100.0!
        Me.sprSchK_PointC_Sheet1.Columns.Get(2).Label = "Last Name"
        Me.sprSchK_PointC_Sheet1.Columns.Get(2).Width = 100.0!
        Me.sprSchK_PointC_Sheet1.Columns.Get(3).Label = "Address1"
        Me.sprSchK_PointC_Sheet1.Columns.Get(3).Width = 100.0!
        Me.sprSchK_PointC_Sheet1.Columns.Get(4).Label = "Address2"
        Me.sprSchK_PointC_Sheet1.Columns.Get(4).Width = 100.0!
        Me.sprSchK_PointC_Sheet1.Columns.Get(5).Label = "Address3"
        Me.sprSchK_PointC_Sheet1.Columns.Get(5).Width = 100.0!
        Me.sprSchK_PointC_Sheet1.Columns.Get(6).Label = "Address4"
        Me.sprSchK_PointC_Sheet1.Columns.Get(6).Width = 100.0!
        ComboBoxCellType18.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprSchK_PointC_Sheet1.Columns.Get(7).CellType = ComboBoxCellType18
        Me.sprSchK_PointC_Sheet1.Columns.Get(7).Label = "State"
        Me.sprSchK_PointC_Sheet1.Columns.Get(7).Width = 80.0!
        MaskCellType35.CustomMaskCharacters = New String(9) {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType35.Mask = "######"
        Me.sprSchK_PointC_Sheet1.Columns.Get(8).CellType = MaskCellType35
        Me.sprSchK_PointC_Sheet1.Columns.Get(8).Label = "PIN"
        MaskCellType36.CustomMaskCharacters = New String(9) {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType36.Mask = "UUUUU####U"
        Me.sprSchK_PointC_Sheet1.Columns.Get(9).CellType = MaskCellType36
        Me.sprSchK_PointC_Sheet1.Columns.Get(9).Label = "PAN"
        Me.sprSchK_PointC_Sheet1.Columns.Get(9).Width = 90.0!
        TextCellType44.MaxLength = 12
        TextCellType44.WordWrap = True
        Me.sprSchK_PointC_Sheet1.Columns.Get(10).CellType = TextCellType44
        Me.sprSchK_PointC_Sheet1.Columns.Get(10).Label = "Aadhar No"
        Me.sprSchK_PointC_Sheet1.Columns.Get(10).Width = 125.0!
        Me.sprSchK_PointC_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointC_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprSchK_PointC_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointC_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSchK_PointC_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointC_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSchK_PointC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprSchK_PointB
        '
        Me.sprSchK_PointB.About = "3.0.2004.2005"
        Me.sprSchK_PointB.AccessibleDescription = "sprSchK_PointB, Sheet1, Row 0, Column 0, "
        Me.sprSchK_PointB.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchK_PointB.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSchK_PointB.EditModeReplace = True
        Me.sprSchK_PointB.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSchK_PointB.Location = New System.Drawing.Point(11, 282)
        Me.sprSchK_PointB.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchK_PointB.Name = "sprSchK_PointB"
        Me.sprSchK_PointB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchK_PointB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchK_PointB_Sheet1})
        Me.sprSchK_PointB.Size = New System.Drawing.Size(1317, 114)
        Me.sprSchK_PointB.TabIndex = 16
        TipAppearance67.BackColor = System.Drawing.SystemColors.Info
        TipAppearance67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance67.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchK_PointB.TextTipAppearance = TipAppearance67
        Me.sprSchK_PointB.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSchK_PointB.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprSchK_PointB_Sheet1
        '
        Me.sprSchK_PointB_Sheet1.Reset()
        Me.sprSchK_PointB_Sheet1.SheetName = "Sheet1"
        Me.sprSchK_PointB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSchK_PointB_Sheet1.ColumnCount = 11
        Me.sprSchK_PointB_Sheet1.RowCount = 2
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "First Name"
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Middle Name"
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Last Name"
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Address1"
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Address2"
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Address3"
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Address4"
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "State"
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "PIN"
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "PAN"
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Aadhar No"
        Me.sprSchK_PointB_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointB_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Rows.Get(0).Height = 22.0!
        Me.sprSchK_PointB_Sheet1.Columns.Get(0).Label = "First Name"
        Me.sprSchK_PointB_Sheet1.Columns.Get(0).Width = 100.0!
        Me.sprSchK_PointB_Sheet1.Columns.Get(1).Label = "Middle Name"
        Me.sprSchK_PointB_Sheet1.Columns.Get(1).Width = 100.0!
        Me.sprSchK_PointB_Sheet1.Columns.Get(2).Label = "Last Name"
        Me.sprSchK_PointB_Sheet1.Columns.Get(2).Width = 100.0!
        Me.sprSchK_PointB_Sheet1.Columns.Get(3).Label = "Address1"
        Me.sprSchK_PointB_Sheet1.Columns.Get(3).Width = 100.0!
        Me.sprSchK_PointB_Sheet1.Columns.Get(4).Label = "Address2"
        Me.sprSchK_PointB_Sheet1.Columns.Get(4).Width = 100.0!
        Me.sprSchK_PointB_Sheet1.Columns.Get(5).Label = "Address3"
        Me.sprSchK_PointB_Sheet1.Columns.Get(5).Width = 100.0!
        Me.sprSchK_PointB_Sheet1.Columns.Get(6).Label = "Address4"
        Me.sprSchK_PointB_Sheet1.Columns.Get(6).Width = 100.0!
        ComboBoxCellType19.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprSchK_PointB_Sheet1.Columns.Get(7).CellType = ComboBoxCellType19
        Me.sprSchK_PointB_Sheet1.Columns.Get(7).Label = "State"
        Me.sprSchK_PointB_Sheet1.Columns.Get(7).Width = 80.0!
        MaskCellType37.CustomMaskCharacters = New String(9) {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType37.Mask = "######"
        Me.sprSchK_PointB_Sheet1.Columns.Get(8).CellType = MaskCellType37
        Me.sprSchK_PointB_Sheet1.Columns.Get(8).Label = "PIN"
        MaskCellType38.CustomMaskCharacters = New String(9) {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType38.Mask = "UUUUU####U"
        Me.sprSchK_PointB_Sheet1.Columns.Get(9).CellType = MaskCellType38
        Me.sprSchK_PointB_Sheet1.Columns.Get(9).Label = "PAN"
        Me.sprSchK_PointB_Sheet1.Columns.Get(9).Width = 90.0!
        TextCellType45.MaxLength = 12
        Me.sprSchK_PointB_Sheet1.Columns.Get(10).CellType = TextCellType45
        Me.sprSchK_PointB_Sheet1.Columns.Get(10).Label = "Aadhar No"
        Me.sprSchK_PointB_Sheet1.Columns.Get(10).Width = 118.0!
        Me.sprSchK_PointB_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointB_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprSchK_PointB_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointB_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSchK_PointB_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointB_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSchK_PointB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprSchK_PointA
        '
        Me.sprSchK_PointA.About = "3.0.2004.2005"
        Me.sprSchK_PointA.AccessibleDescription = "sprSchK_PointA, Sheet1, Row 0, Column 0, "
        Me.sprSchK_PointA.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchK_PointA.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSchK_PointA.EditModeReplace = True
        Me.sprSchK_PointA.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSchK_PointA.Location = New System.Drawing.Point(11, 95)
        Me.sprSchK_PointA.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchK_PointA.Name = "sprSchK_PointA"
        Me.sprSchK_PointA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchK_PointA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchK_PointA_Sheet1})
        Me.sprSchK_PointA.Size = New System.Drawing.Size(1317, 114)
        Me.sprSchK_PointA.TabIndex = 15
        TipAppearance68.BackColor = System.Drawing.SystemColors.Info
        TipAppearance68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance68.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchK_PointA.TextTipAppearance = TipAppearance68
        Me.sprSchK_PointA.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSchK_PointA.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprSchK_PointA_Sheet1
        '
        Me.sprSchK_PointA_Sheet1.Reset()
        Me.sprSchK_PointA_Sheet1.SheetName = "Sheet1"
        Me.sprSchK_PointA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSchK_PointA_Sheet1.ColumnCount = 11
        Me.sprSchK_PointA_Sheet1.RowCount = 2
        Me.sprSchK_PointA_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "First Name"
        Me.sprSchK_PointA_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Middle Name"
        Me.sprSchK_PointA_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Last Name"
        Me.sprSchK_PointA_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Address1"
        Me.sprSchK_PointA_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Address2"
        Me.sprSchK_PointA_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Address3"
        Me.sprSchK_PointA_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Address4"
        Me.sprSchK_PointA_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "State"
        Me.sprSchK_PointA_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "PIN"
        Me.sprSchK_PointA_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "PAN"
        Me.sprSchK_PointA_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Aadhar No"
        Me.sprSchK_PointA_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointA_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSchK_PointA_Sheet1.ColumnHeader.Rows.Get(0).Height = 22.0!
        Me.sprSchK_PointA_Sheet1.Columns.Get(0).Label = "First Name"
        Me.sprSchK_PointA_Sheet1.Columns.Get(0).Width = 100.0!
        Me.sprSchK_PointA_Sheet1.Columns.Get(1).Label = "Middle Name"
        Me.sprSchK_PointA_Sheet1.Columns.Get(1).Width = 100.0!
        Me.sprSchK_PointA_Sheet1.Columns.Get(2).Label = "Last Name"
        Me.sprSchK_PointA_Sheet1.Columns.Get(2).Width = 100.0!
        Me.sprSchK_PointA_Sheet1.Columns.Get(3).Label = "Address1"
        Me.sprSchK_PointA_Sheet1.Columns.Get(3).Width = 100.0!
        Me.sprSchK_PointA_Sheet1.Columns.Get(4).Label = "Address2"
        Me.sprSchK_PointA_Sheet1.Columns.Get(4).Width = 100.0!
        Me.sprSchK_PointA_Sheet1.Columns.Get(5).Label = "Address3"
        Me.sprSchK_PointA_Sheet1.Columns.Get(5).Width = 100.0!
        Me.sprSchK_PointA_Sheet1.Columns.Get(6).Label = "Address4"
        Me.sprSchK_PointA_Sheet1.Columns.Get(6).Width = 100.0!
        ComboBoxCellType20.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprSchK_PointA_Sheet1.Columns.Get(7).CellType = ComboBoxCellType20
        Me.sprSchK_PointA_Sheet1.Columns.Get(7).Label = "State"
        Me.sprSchK_PointA_Sheet1.Columns.Get(7).Width = 80.0!
        MaskCellType39.CustomMaskCharacters = New String(9) {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType39.Mask = "######"
        Me.sprSchK_PointA_Sheet1.Columns.Get(8).CellType = MaskCellType39
        Me.sprSchK_PointA_Sheet1.Columns.Get(8).Label = "PIN"
        MaskCellType40.CustomMaskCharacters = New String(9) {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType40.Mask = "UUUUU####U"
        Me.sprSchK_PointA_Sheet1.Columns.Get(9).CellType = MaskCellType40
        Me.sprSchK_PointA_Sheet1.Columns.Get(9).Label = "PAN"
        Me.sprSchK_PointA_Sheet1.Columns.Get(9).Width = 90.0!
        TextCellType46.MaxLength = 12
        Me.sprSchK_PointA_Sheet1.Columns.Get(10).CellType = TextCellType46
        Me.sprSchK_PointA_Sheet1.Columns.Get(10).Label = "Aadhar No"
        Me.sprSchK_PointA_Sheet1.Columns.Get(10).Width = 125.0!
        Me.sprSchK_PointA_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointA_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprSchK_PointA_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointA_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSchK_PointA_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointA_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSchK_PointA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1371, 858)
        Me.TabControl1.TabIndex = 391
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.pnlOtherDetails)
        Me.TabPage3.Location = New System.Drawing.Point(4, 29)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1363, 825)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "General Info"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.pnlUtilization)
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Size = New System.Drawing.Size(1363, 825)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Utilization of Funds"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'pnlUtilization
        '
        Me.pnlUtilization.AutoScroll = True
        Me.pnlUtilization.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlUtilization.Controls.Add(Me.grbAI)
        Me.pnlUtilization.Controls.Add(Me.pnlDetails)
        Me.pnlUtilization.Controls.Add(Me.grbEC19)
        Me.pnlUtilization.Controls.Add(Me.grbER)
        Me.pnlUtilization.Controls.Add(Me.pnlER)
        Me.pnlUtilization.Controls.Add(Me.Label44)
        Me.pnlUtilization.Controls.Add(Me.txt7Total)
        Me.pnlUtilization.Controls.Add(Me.Label41)
        Me.pnlUtilization.Controls.Add(Me.btnScheduleIE)
        Me.pnlUtilization.Controls.Add(Me.mskDate9A)
        Me.pnlUtilization.Controls.Add(Me.Label640)
        Me.pnlUtilization.Controls.Add(Me.txtVolContribution)
        Me.pnlUtilization.Controls.Add(Me.Label31)
        Me.pnlUtilization.Controls.Add(Me.txtAmtDsllwblUs111RWS40AIA)
        Me.pnlUtilization.Controls.Add(Me.Label72)
        Me.pnlUtilization.Controls.Add(Me.txtVoluntryCorpus)
        Me.pnlUtilization.Controls.Add(Me.Label1)
        Me.pnlUtilization.Controls.Add(Me.btnAI)
        Me.pnlUtilization.Controls.Add(Me.btnSchI)
        Me.pnlUtilization.Controls.Add(Me.btnEC)
        Me.pnlUtilization.Controls.Add(Me.btnER)
        Me.pnlUtilization.Controls.Add(Me.txtAmtExemption11D2017)
        Me.pnlUtilization.Controls.Add(Me.Label79)
        Me.pnlUtilization.Controls.Add(Me.txtPreYrAggrIncome)
        Me.pnlUtilization.Controls.Add(Me.Label78)
        Me.pnlUtilization.Controls.Add(Me.Label3)
        Me.pnlUtilization.Controls.Add(Me.Label43)
        Me.pnlUtilization.Controls.Add(Me.Label40)
        Me.pnlUtilization.Controls.Add(Me.txtTotalAddition)
        Me.pnlUtilization.Controls.Add(Me.Label39)
        Me.pnlUtilization.Controls.Add(Me.txtTotal)
        Me.pnlUtilization.Controls.Add(Me.Label38)
        Me.pnlUtilization.Controls.Add(Me.Label37)
        Me.pnlUtilization.Controls.Add(Me.Label13)
        Me.pnlUtilization.Controls.Add(Me.txtOtherIncomeExemptionUs11)
        Me.pnlUtilization.Controls.Add(Me.Label12)
        Me.pnlUtilization.Controls.Add(Me.Label11)
        Me.pnlUtilization.Controls.Add(Me.mskApprovalDate)
        Me.pnlUtilization.Controls.Add(Me.Label10)
        Me.pnlUtilization.Controls.Add(Me.Label36)
        Me.pnlUtilization.Controls.Add(Me.txtIncomeChargeableUs12)
        Me.pnlUtilization.Controls.Add(Me.txtApprovalNo)
        Me.pnlUtilization.Controls.Add(Me.txtIncomeExemptionUs11)
        Me.pnlUtilization.Controls.Add(Me.txtIncomeChargeable113)
        Me.pnlUtilization.Controls.Add(Me.txtAmtAccumulated112)
        Me.pnlUtilization.Controls.Add(Me.txtIncomeChargeable11B)
        Me.pnlUtilization.Controls.Add(Me.Label34)
        Me.pnlUtilization.Controls.Add(Me.cboYesno)
        Me.pnlUtilization.Controls.Add(Me.Label33)
        Me.pnlUtilization.Controls.Add(Me.txtAmtAppliedRepayment)
        Me.pnlUtilization.Controls.Add(Me.Label32)
        Me.pnlUtilization.Controls.Add(Me.txtAmtApplied111A)
        Me.pnlUtilization.Controls.Add(Me.lblEC)
        Me.pnlUtilization.Controls.Add(Me.sprIncUS10)
        Me.pnlUtilization.Controls.Add(Me.txtBusinessTrustIncome)
        Me.pnlUtilization.Controls.Add(Me.Label14)
        Me.pnlUtilization.Controls.Add(Me.Label9)
        Me.pnlUtilization.Controls.Add(Me.txtIncomeHeldUnderTrust)
        Me.pnlUtilization.Controls.Add(Me.txtIncomeClaimed)
        Me.pnlUtilization.Controls.Add(Me.txtAmtAccumulatedAmtTotal)
        Me.pnlUtilization.Controls.Add(Me.txtUs10ExemptAmtTotal)
        Me.pnlUtilization.Controls.Add(Me.txtAmtExemption11C)
        Me.pnlUtilization.Controls.Add(Me.txtAmtDeemedToBeApplied)
        Me.pnlUtilization.Controls.Add(Me.txtAmtApplied)
        Me.pnlUtilization.Controls.Add(Me.Label8)
        Me.pnlUtilization.Controls.Add(Me.Label7)
        Me.pnlUtilization.Controls.Add(Me.Label6)
        Me.pnlUtilization.Controls.Add(Me.Label4)
        Me.pnlUtilization.Controls.Add(Me.Label2)
        Me.pnlUtilization.Controls.Add(Me.lblER)
        Me.pnlUtilization.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlUtilization.Location = New System.Drawing.Point(4, 4)
        Me.pnlUtilization.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlUtilization.Name = "pnlUtilization"
        Me.pnlUtilization.Size = New System.Drawing.Size(1355, 817)
        Me.pnlUtilization.TabIndex = 2
        '
        'grbAI
        '
        Me.grbAI.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.grbAI.Controls.Add(Me.lblAICapAsset)
        Me.grbAI.Controls.Add(Me.txtSchAINetConsdrnTrnsfrCapAsst)
        Me.grbAI.Controls.Add(Me.btnAIClose)
        Me.grbAI.Controls.Add(Me.txtSchAITot)
        Me.grbAI.Controls.Add(Me.btnSchAI)
        Me.grbAI.Controls.Add(Me.txtSchAIOtherInc)
        Me.grbAI.Controls.Add(Me.txtSchAIAgri)
        Me.grbAI.Controls.Add(Me.txtSchAIInterest)
        Me.grbAI.Controls.Add(Me.txtSchAIDivident)
        Me.grbAI.Controls.Add(Me.txtSchAIComm)
        Me.grbAI.Controls.Add(Me.txtSchAIRent)
        Me.grbAI.Controls.Add(Me.txtSchAIIncidental)
        Me.grbAI.Controls.Add(Me.txtSchAIRec)
        Me.grbAI.Controls.Add(Me.Label87)
        Me.grbAI.Controls.Add(Me.Label86)
        Me.grbAI.Controls.Add(Me.Label85)
        Me.grbAI.Controls.Add(Me.Label84)
        Me.grbAI.Controls.Add(Me.Label83)
        Me.grbAI.Controls.Add(Me.Label82)
        Me.grbAI.Controls.Add(Me.Label80)
        Me.grbAI.Controls.Add(Me.Label35)
        Me.grbAI.Controls.Add(Me.Label74)
        Me.grbAI.Location = New System.Drawing.Point(1096, 372)
        Me.grbAI.Margin = New System.Windows.Forms.Padding(4)
        Me.grbAI.Name = "grbAI"
        Me.grbAI.Padding = New System.Windows.Forms.Padding(4)
        Me.grbAI.Size = New System.Drawing.Size(92, 34)
        Me.grbAI.TabIndex = 27
        Me.grbAI.TabStop = False
        Me.grbAI.Visible = False
        '
        'lblAICapAsset
        '
        Me.lblAICapAsset.AutoSize = True
        Me.lblAICapAsset.Location = New System.Drawing.Point(16, 309)
        Me.lblAICapAsset.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAICapAsset.Name = "lblAICapAsset"
        Me.lblAICapAsset.Size = New System.Drawing.Size(345, 20)
        Me.lblAICapAsset.TabIndex = 345
        Me.lblAICapAsset.Text = "Net consideration on transfer of capital asset"
        '
        'txtSchAINetConsdrnTrnsfrCapAsst
        '
        Me.txtSchAINetConsdrnTrnsfrCapAsst.Location = New System.Drawing.Point(457, 303)
        Me.txtSchAINetConsdrnTrnsfrCapAsst.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchAINetConsdrnTrnsfrCapAsst.MaxLength = 12
        Me.txtSchAINetConsdrnTrnsfrCapAsst.Name = "txtSchAINetConsdrnTrnsfrCapAsst"
        Me.txtSchAINetConsdrnTrnsfrCapAsst.Size = New System.Drawing.Size(132, 26)
        Me.txtSchAINetConsdrnTrnsfrCapAsst.TabIndex = 346
        Me.txtSchAINetConsdrnTrnsfrCapAsst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnAIClose
        '
        Me.btnAIClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAIClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAIClose.Location = New System.Drawing.Point(259, 373)
        Me.btnAIClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAIClose.Name = "btnAIClose"
        Me.btnAIClose.Size = New System.Drawing.Size(133, 33)
        Me.btnAIClose.TabIndex = 51
        Me.btnAIClose.Text = "&Close"
        Me.btnAIClose.UseVisualStyleBackColor = True
        '
        'txtSchAITot
        '
        Me.txtSchAITot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchAITot.Location = New System.Drawing.Point(456, 338)
        Me.txtSchAITot.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchAITot.Name = "txtSchAITot"
        Me.txtSchAITot.ReadOnly = True
        Me.txtSchAITot.Size = New System.Drawing.Size(133, 26)
        Me.txtSchAITot.TabIndex = 50
        Me.txtSchAITot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnSchAI
        '
        Me.btnSchAI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSchAI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSchAI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSchAI.Location = New System.Drawing.Point(20, 270)
        Me.btnSchAI.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSchAI.Name = "btnSchAI"
        Me.btnSchAI.Size = New System.Drawing.Size(409, 28)
        Me.btnSchAI.TabIndex = 49
        Me.btnSchAI.Text = "Any other income (specify nature and amount)"
        Me.btnSchAI.UseVisualStyleBackColor = True
        '
        'txtSchAIOtherInc
        '
        Me.txtSchAIOtherInc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchAIOtherInc.Location = New System.Drawing.Point(456, 272)
        Me.txtSchAIOtherInc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchAIOtherInc.Name = "txtSchAIOtherInc"
        Me.txtSchAIOtherInc.Size = New System.Drawing.Size(133, 26)
        Me.txtSchAIOtherInc.TabIndex = 48
        Me.txtSchAIOtherInc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSchAIAgri
        '
        Me.txtSchAIAgri.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchAIAgri.Location = New System.Drawing.Point(456, 240)
        Me.txtSchAIAgri.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchAIAgri.Name = "txtSchAIAgri"
        Me.txtSchAIAgri.Size = New System.Drawing.Size(133, 26)
        Me.txtSchAIAgri.TabIndex = 47
        Me.txtSchAIAgri.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSchAIInterest
        '
        Me.txtSchAIInterest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchAIInterest.Location = New System.Drawing.Point(456, 208)
        Me.txtSchAIInterest.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchAIInterest.Name = "txtSchAIInterest"
        Me.txtSchAIInterest.Size = New System.Drawing.Size(133, 26)
        Me.txtSchAIInterest.TabIndex = 46
        Me.txtSchAIInterest.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSchAIDivident
        '
        Me.txtSchAIDivident.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchAIDivident.Location = New System.Drawing.Point(456, 177)
        Me.txtSchAIDivident.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchAIDivident.Name = "txtSchAIDivident"
        Me.txtSchAIDivident.Size = New System.Drawing.Size(133, 26)
        Me.txtSchAIDivident.TabIndex = 45
        Me.txtSchAIDivident.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSchAIComm
        '
        Me.txtSchAIComm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchAIComm.Location = New System.Drawing.Point(456, 146)
        Me.txtSchAIComm.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchAIComm.Name = "txtSchAIComm"
        Me.txtSchAIComm.Size = New System.Drawing.Size(133, 26)
        Me.txtSchAIComm.TabIndex = 44
        Me.txtSchAIComm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSchAIRent
        '
        Me.txtSchAIRent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchAIRent.Location = New System.Drawing.Point(456, 116)
        Me.txtSchAIRent.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchAIRent.Name = "txtSchAIRent"
        Me.txtSchAIRent.Size = New System.Drawing.Size(133, 26)
        Me.txtSchAIRent.TabIndex = 43
        Me.txtSchAIRent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSchAIIncidental
        '
        Me.txtSchAIIncidental.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchAIIncidental.Location = New System.Drawing.Point(456, 84)
        Me.txtSchAIIncidental.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchAIIncidental.Name = "txtSchAIIncidental"
        Me.txtSchAIIncidental.Size = New System.Drawing.Size(133, 26)
        Me.txtSchAIIncidental.TabIndex = 42
        Me.txtSchAIIncidental.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSchAIRec
        '
        Me.txtSchAIRec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchAIRec.Location = New System.Drawing.Point(456, 52)
        Me.txtSchAIRec.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchAIRec.Name = "txtSchAIRec"
        Me.txtSchAIRec.Size = New System.Drawing.Size(133, 26)
        Me.txtSchAIRec.TabIndex = 41
        Me.txtSchAIRec.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(16, 343)
        Me.Label87.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(46, 20)
        Me.Label87.TabIndex = 40
        Me.Label87.Text = "Total"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(16, 238)
        Me.Label86.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(149, 20)
        Me.Label86.TabIndex = 39
        Me.Label86.Text = "Agriculture Income"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(16, 207)
        Me.Label85.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(124, 20)
        Me.Label85.TabIndex = 38
        Me.Label85.Text = "Interest Income"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(16, 145)
        Me.Label84.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(102, 20)
        Me.Label84.TabIndex = 37
        Me.Label84.Text = "Commission"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(16, 86)
        Me.Label83.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(240, 20)
        Me.Label83.TabIndex = 36
        Me.Label83.Text = "Receipts from incidental object"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(16, 180)
        Me.Label82.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(129, 20)
        Me.Label82.TabIndex = 35
        Me.Label82.Text = "Divident Income"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(16, 113)
        Me.Label80.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(44, 20)
        Me.Label80.TabIndex = 33
        Me.Label80.Text = "Rent"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(16, 54)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(214, 20)
        Me.Label35.TabIndex = 32
        Me.Label35.Text = "Receipts from main objects"
        '
        'Label74
        '
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(9, 4)
        Me.Label74.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(1072, 54)
        Me.Label74.TabIndex = 30
        Me.Label74.Text = resources.GetString("Label74.Text")
        '
        'pnlDetails
        '
        Me.pnlDetails.AutoScroll = True
        Me.pnlDetails.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.pnlDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDetails.Controls.Add(Me.Label23)
        Me.pnlDetails.Controls.Add(Me.btnIclose)
        Me.pnlDetails.Controls.Add(Me.txtAmtDeemedSec113)
        Me.pnlDetails.Controls.Add(Me.txtAmtforApplication)
        Me.pnlDetails.Controls.Add(Me.txtAmtChrDuringPrevYr)
        Me.pnlDetails.Controls.Add(Me.txtAmtChrUptoBegOfPrevYr)
        Me.pnlDetails.Controls.Add(Me.txtAmtDepositedSec115)
        Me.pnlDetails.Controls.Add(Me.txtAmtAccumulated)
        Me.pnlDetails.Controls.Add(Me.sprAccumulated)
        Me.pnlDetails.Location = New System.Drawing.Point(957, 144)
        Me.pnlDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlDetails.Name = "pnlDetails"
        Me.pnlDetails.Size = New System.Drawing.Size(242, 38)
        Me.pnlDetails.TabIndex = 4
        Me.pnlDetails.Visible = False
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(11, 1)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(1288, 37)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = resources.GetString("Label23.Text")
        '
        'btnIclose
        '
        Me.btnIclose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnIclose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIclose.Location = New System.Drawing.Point(592, 417)
        Me.btnIclose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnIclose.Name = "btnIclose"
        Me.btnIclose.Size = New System.Drawing.Size(155, 31)
        Me.btnIclose.TabIndex = 35
        Me.btnIclose.Text = "&Close"
        Me.btnIclose.UseVisualStyleBackColor = True
        '
        'txtAmtDeemedSec113
        '
        Me.txtAmtDeemedSec113.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtDeemedSec113.Location = New System.Drawing.Point(1156, 372)
        Me.txtAmtDeemedSec113.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtDeemedSec113.Name = "txtAmtDeemedSec113"
        Me.txtAmtDeemedSec113.ReadOnly = True
        Me.txtAmtDeemedSec113.Size = New System.Drawing.Size(138, 26)
        Me.txtAmtDeemedSec113.TabIndex = 32
        Me.txtAmtDeemedSec113.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtforApplication
        '
        Me.txtAmtforApplication.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtforApplication.Location = New System.Drawing.Point(964, 372)
        Me.txtAmtforApplication.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtforApplication.Name = "txtAmtforApplication"
        Me.txtAmtforApplication.ReadOnly = True
        Me.txtAmtforApplication.Size = New System.Drawing.Size(142, 26)
        Me.txtAmtforApplication.TabIndex = 31
        Me.txtAmtforApplication.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtChrDuringPrevYr
        '
        Me.txtAmtChrDuringPrevYr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtChrDuringPrevYr.Location = New System.Drawing.Point(799, 372)
        Me.txtAmtChrDuringPrevYr.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtChrDuringPrevYr.Name = "txtAmtChrDuringPrevYr"
        Me.txtAmtChrDuringPrevYr.ReadOnly = True
        Me.txtAmtChrDuringPrevYr.Size = New System.Drawing.Size(141, 26)
        Me.txtAmtChrDuringPrevYr.TabIndex = 30
        Me.txtAmtChrDuringPrevYr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtChrUptoBegOfPrevYr
        '
        Me.txtAmtChrUptoBegOfPrevYr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtChrUptoBegOfPrevYr.Location = New System.Drawing.Point(500, 372)
        Me.txtAmtChrUptoBegOfPrevYr.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtChrUptoBegOfPrevYr.Name = "txtAmtChrUptoBegOfPrevYr"
        Me.txtAmtChrUptoBegOfPrevYr.ReadOnly = True
        Me.txtAmtChrUptoBegOfPrevYr.Size = New System.Drawing.Size(134, 26)
        Me.txtAmtChrUptoBegOfPrevYr.TabIndex = 29
        Me.txtAmtChrUptoBegOfPrevYr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtDepositedSec115
        '
        Me.txtAmtDepositedSec115.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtDepositedSec115.Location = New System.Drawing.Point(651, 372)
        Me.txtAmtDepositedSec115.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtDepositedSec115.Name = "txtAmtDepositedSec115"
        Me.txtAmtDepositedSec115.ReadOnly = True
        Me.txtAmtDepositedSec115.Size = New System.Drawing.Size(137, 26)
        Me.txtAmtDepositedSec115.TabIndex = 28
        Me.txtAmtDepositedSec115.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtAccumulated
        '
        Me.txtAmtAccumulated.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtAccumulated.Location = New System.Drawing.Point(161, 370)
        Me.txtAmtAccumulated.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtAccumulated.Name = "txtAmtAccumulated"
        Me.txtAmtAccumulated.ReadOnly = True
        Me.txtAmtAccumulated.Size = New System.Drawing.Size(134, 26)
        Me.txtAmtAccumulated.TabIndex = 27
        Me.txtAmtAccumulated.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sprAccumulated
        '
        Me.sprAccumulated.About = "3.0.2004.2005"
        Me.sprAccumulated.AccessibleDescription = "sprAccumulated, Sheet1, Row 0, Column 0, "
        Me.sprAccumulated.BackColor = System.Drawing.Color.Transparent
        Me.sprAccumulated.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAccumulated.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprAccumulated.EditModeReplace = True
        Me.sprAccumulated.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprAccumulated.Location = New System.Drawing.Point(11, 42)
        Me.sprAccumulated.Margin = New System.Windows.Forms.Padding(4)
        Me.sprAccumulated.Name = "sprAccumulated"
        Me.sprAccumulated.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAccumulated.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAccumulated_Sheet1})
        Me.sprAccumulated.Size = New System.Drawing.Size(1305, 322)
        Me.sprAccumulated.TabIndex = 1
        TipAppearance69.BackColor = System.Drawing.SystemColors.Info
        TipAppearance69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance69.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAccumulated.TextTipAppearance = TipAppearance69
        Me.sprAccumulated.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprAccumulated_Sheet1
        '
        Me.sprAccumulated_Sheet1.Reset()
        Me.sprAccumulated_Sheet1.SheetName = "Sheet1"
        Me.sprAccumulated_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAccumulated_Sheet1.ColumnCount = 8
        Me.sprAccumulated_Sheet1.RowCount = 6
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "F.Y. of Accumulation (1)"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount Accumulated in year of accumulation (2)"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Purpose of Accumulation (3)"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Amounts applied for charitable/religious purpose upto begining of previous year " & _
    "(4)"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Amount invested or deposited in modes specified in section 11(5) (5)"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Amount applied for charitable or religious purpose during previous year (6)"
    End Sub

End Class
