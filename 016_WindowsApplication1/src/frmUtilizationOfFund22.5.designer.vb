Partial Class frmUtilizationOfFund22
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUtilizationOfFund22))
        Dim NamedStyle136 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyle137 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType33 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle138 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType34 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle139 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType40 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance44 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType20 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType21 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType18 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType41 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance45 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType22 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType19 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType20 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType35 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance46 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType23 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType21 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType22 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType36 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle140 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyle141 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType37 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle142 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType38 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle143 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType42 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance47 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType39 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType43 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ComboBoxCellType24 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType40 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType41 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType42 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType43 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType44 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance48 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType45 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType46 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType47 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType48 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType44 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim MaskCellType23 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType49 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType25 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType50 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        NamedStyle136.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle136.Parent = "DataAreaDefault"
        NamedStyle137.BackColor = System.Drawing.Color.White
        TextCellType33.MaxLength = 60
        NamedStyle137.CellType = TextCellType33
        NamedStyle137.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle137.Parent = "DataAreaDefault"
        TextCellType34.MaxLength = 60
        NamedStyle138.CellType = TextCellType34
        NamedStyle138.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle138.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType40.DecimalPlaces = 0
        NumberCellType40.DecimalSeparator = "."
        NumberCellType40.MaximumValue = 999999999999.0R
        NumberCellType40.MinimumValue = 0.0R
        NumberCellType40.Separator = ","
        NamedStyle139.CellType = NumberCellType40
        NamedStyle139.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle139.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        sprSchJB.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle136, NamedStyle137, NamedStyle138, NamedStyle139})
        Me.sprSchJB.RetainSelectionBlock = False
        Me.sprSchJB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchJB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPartA_Sheet1})
        Me.sprSchJB.Size = New System.Drawing.Size(1111, 142)
        Me.sprSchJB.TabIndex = 2
        Me.sprSchJB.TabStripRatio = 0.6R
        TipAppearance44.BackColor = System.Drawing.SystemColors.Info
        TipAppearance44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance44.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchJB.TextTipAppearance = TipAppearance44
        Me.sprSchJB.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSchJB.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.sprPartA_Sheet1.Reset()
        Me.sprPartA_Sheet1.SheetName = "Sheet1"
        Me.sprPartA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprPartA_Sheet1.ColumnCount = 4
        Me.sprPartA_Sheet1.RowCount = 2
        Me.sprPartA_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPartA_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Investment out of"
        Me.sprPartA_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPartA_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Mode of investment as per section 11(5)"
        Me.sprPartA_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPartA_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Date of Investment"
        Me.sprPartA_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPartA_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Amount of Investment"
        Me.sprPartA_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprPartA_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPartA_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprPartA_Sheet1.ColumnHeader.Rows.Get(0).Height = 30.0!
        Me.sprPartA_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        ComboBoxCellType20.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType20.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType20.ItemData = New String() {"(CO80G)", "(COOT)", "(IN11)", "(IN15)", "(LNB)", "(OTHER)"}
        ComboBoxCellType20.Items = New String() {"corpus representing donation donations received for the renovation or repair of places notifi" & _
                "ed u/s 80G(2)(b) <to validate with A1(7)(i)>", "corpus other than (i) <to validate with A1(7)(ii)>", "income accumulated as u/s 11(2) or third proviso to section 10(23C) in earlier year" & _
                "s", "income of earlier years up to 15% accumulated or set apart", "loans and borrowings <to validate with A2(7)>", "others (please specify)"}
        ComboBoxCellType20.ListWidth = 0
        Me.sprPartA_Sheet1.Columns.Get(0).CellType = ComboBoxCellType20
        Me.sprPartA_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPartA_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprPartA_Sheet1.Columns.Get(0).Label = "Investment out of"
        Me.sprPartA_Sheet1.Columns.Get(0).Locked = True
        Me.sprPartA_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPartA_Sheet1.Columns.Get(0).Width = 214.0!
        ComboBoxCellType21.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType21.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType21.ItemData = New String() {"(IGSS)", "(POSB)", "(DSBC)", "(IUTI)", "(CGSG)", "(DEBT)", "(PUSC)", "(FICO)", "(PUCO)", "(LTFU" & _
                ")", "(IMMP)", "(IDBI)", "(OTHER)"}
        ComboBoxCellType21.Items = New String() {"Investment in Government Saving Scheme ", "Post Office Saving Bank", "Deposit in Schedule Bank or co-operative societies as per section 11(5)(iii)", "Investment in UTI", "Investment in CG/SG issued securities", "CG/SG guaranteed debentures issu" & _
                "ed by any company or corporation", "Investment or deposit in public sector company", "Bonds issued by financial corporation as mentioned in section 11(5)(viii)", "Bonds issued by public company carrying on business of providing long term finance for constr" & _
                "uction as mentioned in section 11(5)(ix)", "Bonds issued by public company carrying on business of providing long term finance for urba" & _
                "n infrastructure as mentioned in section 11(5)(ixa)", "Investment in immovable property", "Deposits with the IDBI", "Any other Investment or deposit as per sec 11(5)"}
        ComboBoxCellType21.ListWidth = 0
        Me.sprPartA_Sheet1.Columns.Get(1).CellType = ComboBoxCellType21
        Me.sprPartA_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprPartA_Sheet1.Columns.Get(1).Label = "Mode of investment as per section 11(5)"
        Me.sprPartA_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPartA_Sheet1.Columns.Get(1).Width = 277.0!
        MaskCellType18.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType18.Mask = "##/##/####"
        Me.sprPartA_Sheet1.Columns.Get(2).CellType = MaskCellType18
        Me.sprPartA_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprPartA_Sheet1.Columns.Get(2).Label = "Date of Investment"
        Me.sprPartA_Sheet1.Columns.Get(2).Width = 147.0!
        NumberCellType41.DecimalPlaces = 0
        NumberCellType41.MaximumValue = 99999999999999.0R
        NumberCellType41.MinimumValue = -99999999999999.0R
        Me.sprPartA_Sheet1.Columns.Get(3).CellType = NumberCellType41
        Me.sprPartA_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPartA_Sheet1.Columns.Get(3).Label = "Amount of Investment"
        Me.sprPartA_Sheet1.Columns.Get(3).Width = 165.0!
        Me.sprPartA_Sheet1.DefaultStyleName = "Text407"
        Me.sprPartA_Sheet1.Protect = False
        Me.sprPartA_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprPartA_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprPartA_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPartA_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprPartA_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPartA_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprPartA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.Label517.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label517.ForeColor = System.Drawing.Color.Red
        Me.Label517.Location = New System.Drawing.Point(11, 14)
        Me.Label517.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label517.Name = "Label517"
        Me.Label517.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label517.Size = New System.Drawing.Size(1316, 48)
        Me.Label517.TabIndex = 317
        Me.Label517.Text = "SCHEDULE - K     Statement of particulars regarding the Author(s) / Founder(s" & _
        ") / Trustee(s) / Manager(s), etc., of the Trust or Institution (to be mandatorily" & _
        " filled in by all persons filing ITR-7)"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(-2, 791)
        Me.Label58.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(1186, 34)
        Me.Label58.TabIndex = 13
        Me.Label58.Text = resources.GetString("Label58.Text")
        '
        'sprSchK_PointD
        '
        Me.sprSchK_PointD.About = "3.0.2004.2005"
        Me.sprSchK_PointD.AccessibleDescription = "sprSchK_PointD, Sheet1, Row 0, Column 0, "
        Me.sprSchK_PointD.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchK_PointD.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSchK_PointD.EditModeReplace = True
        Me.sprSchK_PointD.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSchK_PointD.Location = New System.Drawing.Point(2, 839)
        Me.sprSchK_PointD.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchK_PointD.Name = "sprSchK_PointD"
        Me.sprSchK_PointD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchK_PointD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchK_PointD_Sheet1})
        Me.sprSchK_PointD.Size = New System.Drawing.Size(1317, 120)
        Me.sprSchK_PointD.TabIndex = 18
        TipAppearance45.BackColor = System.Drawing.SystemColors.Info
        TipAppearance45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance45.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchK_PointD.TextTipAppearance = TipAppearance45
        Me.sprSchK_PointD.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSchK_PointD.VisualStyles = FarPoint.Win.VisualStyles.On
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
        ComboBoxCellType22.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprSchK_PointD_Sheet1.Columns.Get(7).CellType = ComboBoxCellType22
        Me.sprSchK_PointD_Sheet1.Columns.Get(7).Label = "State"
        Me.sprSchK_PointD_Sheet1.Columns.Get(7).Width = 80.0!
        MaskCellType19.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType19.Mask = "######"
        Me.sprSchK_PointD_Sheet1.Columns.Get(8).CellType = MaskCellType19
        Me.sprSchK_PointD_Sheet1.Columns.Get(8).Label = "PIN"
        MaskCellType20.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType20.Mask = "UUUUU####U"
        Me.sprSchK_PointD_Sheet1.Columns.Get(9).CellType = MaskCellType20
        Me.sprSchK_PointD_Sheet1.Columns.Get(9).Label = "PAN"
        Me.sprSchK_PointD_Sheet1.Columns.Get(9).Width = 90.0!
        TextCellType35.MaxLength = 12
        Me.sprSchK_PointD_Sheet1.Columns.Get(10).CellType = TextCellType35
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
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(24, 75)
        Me.Label56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(983, 17)
        Me.Label56.TabIndex = 11
        Me.Label56.Text = "Particulars of persons who were members in the AOP on 31st day of March, 2022 (to " & _
    "be filled by venture capital fund/investment fund)"
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(11, 241)
        Me.Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(1303, 37)
        Me.Label57.TabIndex = 12
        Me.Label57.Text = resources.GetString("Label57.Text")
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(24, 643)
        Me.Label59.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(934, 17)
        Me.Label59.TabIndex = 14
        Me.Label59.Text = "C.  Name(s)  of the person(s) who has / have made substantial contribution to the " & _
    "Trust / Institution in terms of section 13(3)(b)"
        '
        'sprSchK_PointC
        '
        Me.sprSchK_PointC.About = "3.0.2004.2005"
        Me.sprSchK_PointC.AccessibleDescription = "sprSchK_PointC, Sheet1, Row 0, Column 0, "
        Me.sprSchK_PointC.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchK_PointC.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSchK_PointC.EditModeReplace = True
        Me.sprSchK_PointC.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSchK_PointC.Location = New System.Drawing.Point(2, 663)
        Me.sprSchK_PointC.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchK_PointC.Name = "sprSchK_PointC"
        Me.sprSchK_PointC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchK_PointC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchK_PointC_Sheet1})
        Me.sprSchK_PointC.Size = New System.Drawing.Size(1317, 110)
        Me.sprSchK_PointC.TabIndex = 17
        TipAppearance46.BackColor = System.Drawing.SystemColors.Info
        TipAppearance46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance46.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchK_PointC.TextTipAppearance = TipAppearance46
        Me.sprSchK_PointC.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSchK_PointC.VisualStyles = FarPoint.Win.VisualStyles.On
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
        ComboBoxCellType23.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprSchK_PointC_Sheet1.Columns.Get(7).CellType = ComboBoxCellType23
        Me.sprSchK_PointC_Sheet1.Columns.Get(7).Label = "State"
        Me.sprSchK_PointC_Sheet1.Columns.Get(7).Width = 80.0!
        MaskCellType21.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType21.Mask = "######"
        Me.sprSchK_PointC_Sheet1.Columns.Get(8).CellType = MaskCellType21
        Me.sprSchK_PointC_Sheet1.Columns.Get(8).Label = "PIN"
        MaskCellType22.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType22.Mask = "UUUUU####U"
        Me.sprSchK_PointC_Sheet1.Columns.Get(9).CellType = MaskCellType22
        Me.sprSchK_PointC_Sheet1.Columns.Get(9).Label = "PAN"
        Me.sprSchK_PointC_Sheet1.Columns.Get(9).Width = 90.0!
        TextCellType36.MaxLength = 12
        TextCellType36.WordWrap = True
        Me.sprSchK_PointC_Sheet1.Columns.Get(10).CellType = TextCellType36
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
        NamedStyle140.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle140.Parent = "DataAreaDefault"
        NamedStyle141.BackColor = System.Drawing.Color.White
        TextCellType37.MaxLength = 60
        NamedStyle141.CellType = TextCellType37
        NamedStyle141.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle141.Parent = "DataAreaDefault"
        TextCellType38.MaxLength = 60
        NamedStyle142.CellType = TextCellType38
        NamedStyle142.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle142.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType42.DecimalPlaces = 0
        NumberCellType42.DecimalSeparator = "."
        NumberCellType42.MaximumValue = 999999999999.0R
        NumberCellType42.MinimumValue = 0.0R
        NumberCellType42.Separator = ","
        NamedStyle143.CellType = NumberCellType42
        NamedStyle143.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle143.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSchK_PointB.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle140, NamedStyle141, NamedStyle142, NamedStyle143})
        Me.sprSchK_PointB.RetainSelectionBlock = False
        Me.sprSchK_PointB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchK_PointB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchK_PointB_Sheet1})
        Me.sprSchK_PointB.Size = New System.Drawing.Size(1317, 114)
        Me.sprSchK_PointB.TabIndex = 16
        Me.sprSchK_PointB.TabStripRatio = 0.6R
        TipAppearance47.BackColor = System.Drawing.SystemColors.Info
        TipAppearance47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance47.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchK_PointB.TextTipAppearance = TipAppearance47
        Me.sprSchK_PointB.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSchK_PointB.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprSchK_PointB_Sheet1
        '
        Me.sprSchK_PointB_Sheet1.Reset()
        Me.sprSchK_PointB_Sheet1.SheetName = "Sheet1"
        Me.sprSchK_PointB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSchK_PointB_Sheet1.ColumnCount = 9
        Me.sprSchK_PointB_Sheet1.RowCount = 2
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name"
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Relation"
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "% Of shareholding in case of shareholder"
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Whether Resident of India?"
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Unique Identification Number"
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "ID Code"
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Cells.Get(0, 6).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Address"
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Cells.Get(0, 7).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Mobile No"
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Email"
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprSchK_PointB_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointB_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Rows.Get(0).Height = 52.0!
        Me.sprSchK_PointB_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        TextCellType39.MaxLength = 500
        TextCellType39.Multiline = True
        TextCellType39.WordWrap = True
        Me.sprSchK_PointB_Sheet1.Columns.Get(0).CellType = TextCellType39
        Me.sprSchK_PointB_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSchK_PointB_Sheet1.Columns.Get(0).Label = "Name"
        Me.sprSchK_PointB_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSchK_PointB_Sheet1.Columns.Get(0).Width = 206.0!
        Me.sprSchK_PointB_Sheet1.Columns.Get(1).Label = "Relation"
        Me.sprSchK_PointB_Sheet1.Columns.Get(1).Width = 143.0!
        NumberCellType43.DecimalPlaces = 2
        NumberCellType43.MaximumValue = 100.0R
        NumberCellType43.MinimumValue = 0.0R
        Me.sprSchK_PointB_Sheet1.Columns.Get(2).CellType = NumberCellType43
        Me.sprSchK_PointB_Sheet1.Columns.Get(2).Label = "% Of shareholding in case of shareholder"
        Me.sprSchK_PointB_Sheet1.Columns.Get(2).Width = 171.0!
        ComboBoxCellType24.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType24.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType24.ItemData = New String() {"Y", "N"}
        ComboBoxCellType24.Items = New String() {"Yes", "No"}
        Me.sprSchK_PointB_Sheet1.Columns.Get(3).CellType = ComboBoxCellType24
        Me.sprSchK_PointB_Sheet1.Columns.Get(3).Label = "Whether Resident of India?"
        Me.sprSchK_PointB_Sheet1.Columns.Get(3).Width = 158.0!
        Me.sprSchK_PointB_Sheet1.Columns.Get(4).CellType = TextCellType40
        Me.sprSchK_PointB_Sheet1.Columns.Get(4).Label = "Unique Identification Number"
        Me.sprSchK_PointB_Sheet1.Columns.Get(4).Width = 171.0!
        Me.sprSchK_PointB_Sheet1.Columns.Get(5).CellType = TextCellType41
        Me.sprSchK_PointB_Sheet1.Columns.Get(5).Label = "ID Code"
        Me.sprSchK_PointB_Sheet1.Columns.Get(5).Width = 125.0!
        TextCellType42.MaxLength = 500
        TextCellType42.Multiline = True
        TextCellType42.WordWrap = True
        Me.sprSchK_PointB_Sheet1.Columns.Get(6).CellType = TextCellType42
        Me.sprSchK_PointB_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSchK_PointB_Sheet1.Columns.Get(6).Label = "Address"
        Me.sprSchK_PointB_Sheet1.Columns.Get(6).Width = 167.0!
        Me.sprSchK_PointB_Sheet1.Columns.Get(7).CellType = TextCellType43
        Me.sprSchK_PointB_Sheet1.Columns.Get(7).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchK_PointB_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSchK_PointB_Sheet1.Columns.Get(7).Label = "Mobile No"
        Me.sprSchK_PointB_Sheet1.Columns.Get(7).Width = 109.0!
        Me.sprSchK_PointB_Sheet1.Columns.Get(8).CellType = TextCellType44
        Me.sprSchK_PointB_Sheet1.Columns.Get(8).Label = "Email"
        Me.sprSchK_PointB_Sheet1.Columns.Get(8).Width = 163.0!
        Me.sprSchK_PointB_Sheet1.DefaultStyleName = "Text407"
        Me.sprSchK_PointB_Sheet1.Protect = False
        Me.sprSchK_PointB_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprSchK_PointB_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprSchK_PointB_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointB_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSchK_PointB_Sheet1.Rows.Get(0).Height = 27.0!
        Me.sprSchK_PointB_Sheet1.Rows.Get(1).Height = 25.0!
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
        Me.sprSchK_PointA.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSchK_PointA.Location = New System.Drawing.Point(11, 95)
        Me.sprSchK_PointA.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchK_PointA.Name = "sprSchK_PointA"
        Me.sprSchK_PointA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchK_PointA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchK_PointA_Sheet1})
        Me.sprSchK_PointA.Size = New System.Drawing.Size(1317, 114)
        Me.sprSchK_PointA.TabIndex = 15
        TipAppearance48.BackColor = System.Drawing.SystemColors.Info
        TipAppearance48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance48.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchK_PointA.TextTipAppearance = TipAppearance48
        Me.sprSchK_PointA.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSchK_PointA.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprSchK_PointA_Sheet1
        '
        Me.sprSchK_PointA_Sheet1.Reset()
        Me.sprSchK_PointA_Sheet1.SheetName = "Sheet1"
        Me.sprSchK_PointA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSchK_PointA_Sheet1.ColumnCount = 11
        Me.sprSchK_PointA_Sheet1.RowCount = 2
        Me.sprSchK_PointA_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name"
        Me.sprSchK_PointA_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Address"
        Me.sprSchK_PointA_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "City"
        Me.sprSchK_PointA_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "State"
        Me.sprSchK_PointA_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Pin code"
        Me.sprSchK_PointA_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "% of share (if determinate)"
        Me.sprSchK_PointA_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "PAN"
        Me.sprSchK_PointA_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Aadhaar Number"
        Me.sprSchK_PointA_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Status"
        Me.sprSchK_PointA_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Country Name"
        Me.sprSchK_PointA_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Zip Code"
        Me.sprSchK_PointA_Sheet1.ColumnHeader.Rows.Get(0).Height = 39.0!
        Me.sprSchK_PointA_Sheet1.Columns.Get(0).CellType = TextCellType45
        Me.sprSchK_PointA_Sheet1.Columns.Get(0).Label = "Name"
        Me.sprSchK_PointA_Sheet1.Columns.Get(0).Width = 159.0!
        Me.sprSchK_PointA_Sheet1.Columns.Get(1).CellType = TextCellType46
        Me.sprSchK_PointA_Sheet1.Columns.Get(1).Label = "Address"
        Me.sprSchK_PointA_Sheet1.Columns.Get(1).Width = 123.0!
        Me.sprSchK_PointA_Sheet1.Columns.Get(2).CellType = TextCellType47
        Me.sprSchK_PointA_Sheet1.Columns.Get(2).Label = "City"
        Me.sprSchK_PointA_Sheet1.Columns.Get(2).Width = 84.0!
        Me.sprSchK_PointA_Sheet1.Columns.Get(3).Label = "State"
        Me.sprSchK_PointA_Sheet1.Columns.Get(3).Width = 95.0!
        TextCellType48.MaxLength = 6
        Me.sprSchK_PointA_Sheet1.Columns.Get(4).CellType = TextCellType48
        Me.sprSchK_PointA_Sheet1.Columns.Get(4).Label = "Pin code"
        NumberCellType44.DecimalPlaces = 2
        NumberCellType44.MaximumValue = 100.0R
        NumberCellType44.MinimumValue = 0.0R
        Me.sprSchK_PointA_Sheet1.Columns.Get(5).CellType = NumberCellType44
        Me.sprSchK_PointA_Sheet1.Columns.Get(5).Label = "% of share (if determinate)"
        Me.sprSchK_PointA_Sheet1.Columns.Get(5).Width = 124.0!
        MaskCellType23.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType23.Mask = "UUUUU####U"
        Me.sprSchK_PointA_Sheet1.Columns.Get(6).CellType = MaskCellType23
        Me.sprSchK_PointA_Sheet1.Columns.Get(6).Label = "PAN"
        Me.sprSchK_PointA_Sheet1.Columns.Get(6).Width = 104.0!
        TextCellType49.MaxLength = 50
        Me.sprSchK_PointA_Sheet1.Columns.Get(7).CellType = TextCellType49
        Me.sprSchK_PointA_Sheet1.Columns.Get(7).Label = "Aadhaar Number"
        Me.sprSchK_PointA_Sheet1.Columns.Get(7).Width = 114.0!
        ComboBoxCellType25.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType25.Items = New String() {"INDIVIDUAL", "HUF", "FIRM", "LLP", "DOMESTIC_COMPANY", "FOREIGN_COMPANY", "CO_OPERATIVE_SOCIETY", "" & _
        "LOCAL_AUTHORITY", "TRUST", "AOP_BOI", "ANY_OTHER_AJP"}
        ComboBoxCellType25.ListWidth = 0
        ComboBoxCellType25.MaxDrop = 15
        Me.sprSchK_PointA_Sheet1.Columns.Get(8).CellType = ComboBoxCellType25
        Me.sprSchK_PointA_Sheet1.Columns.Get(8).Label = "Status"
        Me.sprSchK_PointA_Sheet1.Columns.Get(8).Width = 74.0!
        Me.sprSchK_PointA_Sheet1.Columns.Get(9).Label = "Country Name"
        Me.sprSchK_PointA_Sheet1.Columns.Get(9).Width = 100.0!
        TextCellType50.MaxLength = 8
        Me.sprSchK_PointA_Sheet1.Columns.Get(10).CellType = TextCellType50
        Me.sprSchK_PointA_Sheet1.Columns.Get(10).Label = "Zip Code"
        Me.sprSchK_PointA_Sheet1.Columns.Get(10).Width = 100.0!
        Me.sprSchK_PointA_Sheet1.RowHeader.Columns.Default.Resizable = False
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
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1371, 858)
        Me.TabControl1.TabIndex = 0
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
        Me.pnlUtilization.Controls.Add(Me.pnlD)
        Me.pnlUtilization.Controls.Add(Me.chkAuto6)
        Me.pnlUtilization.Controls.Add(Me.grbEC19)
        Me.pnlUtilization.Controls.Add(Me.pnlDetails)
        Me.pnlUtilization.Controls.Add(Me.btnSchD)
        Me.pnlUtilization.Controls.Add(Me.grbER)
        Me.pnlUtilization.Controls.Add(Me.grbAI)
        Me.pnlUtilization.Controls.Add(Me.txtIncomeClaimed)
        Me.pnlUtilization.Controls.Add(Me.Label786)
        Me.pnlUtilization.Controls.Add(Me.Label370)
        Me.pnlUtilization.Controls.Add(Me.Label373)
        Me.pnlUtilization.Controls.Add(Me.txtIncChrgbleUS13A)
        Me.pnlUtilization.Controls.Add(Me.txtIncExp1BUS80G)
        Me.pnlUtilization.Controls.Add(Me.Label374)
        Me.pnlUtilization.Controls.Add(Me.txtIncExp3BUS80G)
        Me.pnlUtilization.Controls.Add(Me.Label778)
        Me.pnlUtilization.Controls.Add(Me.Label777)
        Me.pnlUtilization.Controls.Add(Me.Label353)
        Me.pnlUtilization.Controls.Add(Me.txtAmtAppliedSpecifiedMode)
        Me.pnlUtilization.Controls.Add(Me.Label776)
        Me.pnlUtilization.Controls.Add(Me.txtRepaymentOfLoan)
        Me.pnlUtilization.Controls.Add(Me.Label354)
        Me.pnlUtilization.Controls.Add(Me.txtCorpusExemption)
        Me.pnlUtilization.Controls.Add(Me.Label775)
        Me.pnlUtilization.Controls.Add(Me.txtCorpusNotExemption)
        Me.pnlUtilization.Controls.Add(Me.Label774)
        Me.pnlUtilization.Controls.Add(Me.txtCorpusDonationUS80G)
        Me.pnlUtilization.Controls.Add(Me.txtCorpusOtherThan80G)
        Me.pnlUtilization.Controls.Add(Me.Label773)
        Me.pnlUtilization.Controls.Add(Me.Label772)
        Me.pnlUtilization.Controls.Add(Me.pnlER)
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
        Me.pnlUtilization.Controls.Add(Me.txtAmtApplied111A)
        Me.pnlUtilization.Controls.Add(Me.lblEC)
        Me.pnlUtilization.Controls.Add(Me.sprIncUS10)
        Me.pnlUtilization.Controls.Add(Me.txtBusinessTrustIncome)
        Me.pnlUtilization.Controls.Add(Me.Label14)
        Me.pnlUtilization.Controls.Add(Me.Label9)
        Me.pnlUtilization.Controls.Add(Me.txtIncomeHeldUnderTrust)
        Me.pnlUtilization.Controls.Add(Me.txtAmtAccumulatedAmtTotal)
        Me.pnlUtilization.Controls.Add(Me.txtUs10ExemptAmtTotal)
        Me.pnlUtilization.Controls.Add(Me.txtAmtExemption11C)
        Me.pnlUtilization.Controls.Add(Me.txtAmtDeemedToBeApplied)
        Me.pnlUtilization.Controls.Add(Me.txtAmtApplied)
        Me.pnlUtilization.Controls.Add(Me.Label7)
        Me.pnlUtilization.Controls.Add(Me.Label6)
        Me.pnlUtilization.Controls.Add(Me.Label4)
        Me.pnlUtilization.Controls.Add(Me.lblER)
        Me.pnlUtilization.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlUtilization.Location = New System.Drawing.Point(4, 4)
        Me.pnlUtilization.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlUtilization.Name = "pnlUtilization"
        Me.pnlUtilization.Size = New System.Drawing.Size(1355, 817)
        Me.pnlUtilization.TabIndex = 2
        '
        'pnlD
        '
        Me.pnlD.AutoScroll = True
        Me.pnlD.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.pnlD.Controls.Add(Me.btnClose)
        Me.pnlD.Controls.Add(Me.Label740)
        Me.pnlD.Controls.Add(Me.txtTotBalanceAmount)
        Me.pnlD.Controls.Add(Me.txtTotAmountNotAppliedCurrAY)
        Me.pnlD.Controls.Add(Me.txtTotAmountAppliedCurrAY)
        Me.pnlD.Controls.Add(Me.txtTotAmountToBeApplied)
        Me.pnlD.Controls.Add(Me.txtTotAmountAppliedPY)
        Me.pnlD.Controls.Add(Me.sprScheduleD)
        Me.pnlD.Location = New System.Drawing.Point(1212, 283)
        Me.pnlD.Name = "pnlD"
        Me.pnlD.Size = New System.Drawing.Size(103, 41)
        Me.pnlD.TabIndex = 409
        Me.pnlD.Visible = False
        '
        'btnClose
        '
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Location = New System.Drawing.Point(715, 391)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(155, 31)
        Me.btnClose.TabIndex = 387
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Label740
        '
        Me.Label740.AutoSize = True
        Me.Label740.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label740.Location = New System.Drawing.Point(12, 5)
        Me.Label740.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label740.Name = "Label740"
        Me.Label740.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label740.Size = New System.Drawing.Size(938, 23)
        Me.Label740.TabIndex = 386
        Me.Label740.Text = " SCHEDULE D - Details of deemed application of income under clause (2) of Explana" & _
        "tion 1 to sub-section (1) of section 11."
        '
        'txtTotBalanceAmount
        '
        Me.txtTotBalanceAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    End Sub

End Class
