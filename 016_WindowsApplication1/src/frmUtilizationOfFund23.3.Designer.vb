Partial Class frmUtilizationOfFund23
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUtilizationOfFund23))
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType3 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType4 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim MaskCellType5 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType6 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ComboBoxCellType7 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType8 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.sprSchLNamePY_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchLNamePY_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSchLNamePY_Sheet1.ColumnHeader.Rows.Get(0).Height = 39.0!
        CType(Me.sprSchLNamePY_Sheet1.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        TextCellType1.MaxLength = 500
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.sprSchLNamePY_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprSchLNamePY_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSchLNamePY_Sheet1.Columns.Get(0).Label = "Name"
        Me.sprSchLNamePY_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSchLNamePY_Sheet1.Columns.Get(0).Width = 220.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType1.ItemData = New String() {"Y", "N"}
        ComboBoxCellType1.Items = New String() {"Yes", "No"}
        Me.sprSchLNamePY_Sheet1.Columns.Get(1).CellType = ComboBoxCellType1
        Me.sprSchLNamePY_Sheet1.Columns.Get(1).Label = "Whether Resident of India?"
        Me.sprSchLNamePY_Sheet1.Columns.Get(1).Width = 175.0!
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Items = New String() {"PAN - PAN", "AAD - Aadhaar", "TIN - Taxpayer Identification Number of the country where the person re" &
                        "sides", "PAS - Passport number", "EPI - Elector's photo identity number", "DLN - Driving License number", "RCN - Ration card number"}
        Me.sprSchLNamePY_Sheet1.Columns.Get(2).CellType = ComboBoxCellType2
        Me.sprSchLNamePY_Sheet1.Columns.Get(2).Label = "Unique Identification Number"
        Me.sprSchLNamePY_Sheet1.Columns.Get(2).Width = 187.0!
        Me.sprSchLNamePY_Sheet1.Columns.Get(3).CellType = TextCellType2
        Me.sprSchLNamePY_Sheet1.Columns.Get(3).Label = "ID Code"
        Me.sprSchLNamePY_Sheet1.Columns.Get(3).Width = 153.0!
        TextCellType3.MaxLength = 500
        TextCellType3.Multiline = True
        TextCellType3.WordWrap = True
        Me.sprSchLNamePY_Sheet1.Columns.Get(4).CellType = TextCellType3
        Me.sprSchLNamePY_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSchLNamePY_Sheet1.Columns.Get(4).Label = "Address"
        Me.sprSchLNamePY_Sheet1.Columns.Get(4).Width = 220.0!
        NumberCellType1.DecimalPlaces = 2
        NumberCellType1.MaximumValue = 100.0R
        NumberCellType1.MinimumValue = 0R
        Me.sprSchLNamePY_Sheet1.Columns.Get(5).CellType = NumberCellType1
        Me.sprSchLNamePY_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchLNamePY_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSchLNamePY_Sheet1.Columns.Get(5).Label = "Percentage of beneficial ownership"
        Me.sprSchLNamePY_Sheet1.Columns.Get(5).Width = 152.0!
        Me.sprSchLNamePY_Sheet1.DefaultStyleName = "Text407"
        Me.sprSchLNamePY_Sheet1.Protect = False
        CType(Me.sprSchLNamePY_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprSchLNamePY_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprSchLNamePY_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchLNamePY_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSchLNamePY_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchLNamePY_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSchLNamePY_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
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
        Me.sprSchK_PointD.Location = New System.Drawing.Point(18, 832)
        Me.sprSchK_PointD.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchK_PointD.Name = "sprSchK_PointD"
        Me.sprSchK_PointD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchK_PointD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchK_PointD_Sheet1})
        Me.sprSchK_PointD.Size = New System.Drawing.Size(1317, 120)
        Me.sprSchK_PointD.TabIndex = 338
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchK_PointD.TextTipAppearance = TipAppearance1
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
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprSchK_PointD_Sheet1.Columns.Get(7).CellType = ComboBoxCellType3
        Me.sprSchK_PointD_Sheet1.Columns.Get(7).Label = "State"
        Me.sprSchK_PointD_Sheet1.Columns.Get(7).Width = 80.0!
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "######"
        Me.sprSchK_PointD_Sheet1.Columns.Get(8).CellType = MaskCellType1
        Me.sprSchK_PointD_Sheet1.Columns.Get(8).Label = "PIN"
        MaskCellType2.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType2.Mask = "UUUUU####U"
        Me.sprSchK_PointD_Sheet1.Columns.Get(9).CellType = MaskCellType2
        Me.sprSchK_PointD_Sheet1.Columns.Get(9).Label = "PAN"
        Me.sprSchK_PointD_Sheet1.Columns.Get(9).Width = 90.0!
        TextCellType4.MaxLength = 12
        Me.sprSchK_PointD_Sheet1.Columns.Get(10).CellType = TextCellType4
        Me.sprSchK_PointD_Sheet1.Columns.Get(10).Label = "Aadhar No"
        Me.sprSchK_PointD_Sheet1.Columns.Get(10).Width = 125.0!
        Me.sprSchK_PointD_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprSchK_PointD_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprSchK_PointD_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointD_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSchK_PointD_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointD_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSchK_PointD_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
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
        Me.sprSchK_PointC.Location = New System.Drawing.Point(18, 652)
        Me.sprSchK_PointC.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchK_PointC.Name = "sprSchK_PointC"
        Me.sprSchK_PointC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchK_PointC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchK_PointC_Sheet1})
        Me.sprSchK_PointC.Size = New System.Drawing.Size(1317, 110)
        Me.sprSchK_PointC.TabIndex = 337
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchK_PointC.TextTipAppearance = TipAppearance2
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
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprSchK_PointC_Sheet1.Columns.Get(7).CellType = ComboBoxCellType4
        Me.sprSchK_PointC_Sheet1.Columns.Get(7).Label = "State"
        Me.sprSchK_PointC_Sheet1.Columns.Get(7).Width = 80.0!
        MaskCellType3.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType3.Mask = "######"
        Me.sprSchK_PointC_Sheet1.Columns.Get(8).CellType = MaskCellType3
        Me.sprSchK_PointC_Sheet1.Columns.Get(8).Label = "PIN"
        MaskCellType4.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType4.Mask = "UUUUU####U"
        Me.sprSchK_PointC_Sheet1.Columns.Get(9).CellType = MaskCellType4
        Me.sprSchK_PointC_Sheet1.Columns.Get(9).Label = "PAN"
        Me.sprSchK_PointC_Sheet1.Columns.Get(9).Width = 90.0!
        TextCellType5.MaxLength = 12
        TextCellType5.WordWrap = True
        Me.sprSchK_PointC_Sheet1.Columns.Get(10).CellType = TextCellType5
        Me.sprSchK_PointC_Sheet1.Columns.Get(10).Label = "Aadhar No"
        Me.sprSchK_PointC_Sheet1.Columns.Get(10).Width = 125.0!
        Me.sprSchK_PointC_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprSchK_PointC_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprSchK_PointC_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointC_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSchK_PointC_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointC_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSchK_PointC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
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
        Me.sprSchK_PointA.Location = New System.Drawing.Point(27, 50)
        Me.sprSchK_PointA.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchK_PointA.Name = "sprSchK_PointA"
        Me.sprSchK_PointA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchK_PointA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchK_PointA_Sheet1})
        Me.sprSchK_PointA.Size = New System.Drawing.Size(1317, 114)
        Me.sprSchK_PointA.TabIndex = 335
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchK_PointA.TextTipAppearance = TipAppearance3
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
        Me.sprSchK_PointA_Sheet1.Columns.Get(0).CellType = TextCellType6
        Me.sprSchK_PointA_Sheet1.Columns.Get(0).Label = "Name"
        Me.sprSchK_PointA_Sheet1.Columns.Get(0).Width = 159.0!
        Me.sprSchK_PointA_Sheet1.Columns.Get(1).CellType = TextCellType7
        Me.sprSchK_PointA_Sheet1.Columns.Get(1).Label = "Address"
        Me.sprSchK_PointA_Sheet1.Columns.Get(1).Width = 123.0!
        Me.sprSchK_PointA_Sheet1.Columns.Get(2).CellType = TextCellType8
        Me.sprSchK_PointA_Sheet1.Columns.Get(2).Label = "City"
        Me.sprSchK_PointA_Sheet1.Columns.Get(2).Width = 84.0!
        Me.sprSchK_PointA_Sheet1.Columns.Get(3).Label = "State"
        Me.sprSchK_PointA_Sheet1.Columns.Get(3).Width = 95.0!
        TextCellType9.MaxLength = 6
        Me.sprSchK_PointA_Sheet1.Columns.Get(4).CellType = TextCellType9
        Me.sprSchK_PointA_Sheet1.Columns.Get(4).Label = "Pin code"
        NumberCellType2.DecimalPlaces = 2
        NumberCellType2.MaximumValue = 100.0R
        NumberCellType2.MinimumValue = 0R
        Me.sprSchK_PointA_Sheet1.Columns.Get(5).CellType = NumberCellType2
        Me.sprSchK_PointA_Sheet1.Columns.Get(5).Label = "% of share (if determinate)"
        Me.sprSchK_PointA_Sheet1.Columns.Get(5).Width = 124.0!
        MaskCellType5.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType5.Mask = "UUUUU####U"
        Me.sprSchK_PointA_Sheet1.Columns.Get(6).CellType = MaskCellType5
        Me.sprSchK_PointA_Sheet1.Columns.Get(6).Label = "PAN"
        Me.sprSchK_PointA_Sheet1.Columns.Get(6).Width = 104.0!
        TextCellType10.MaxLength = 50
        Me.sprSchK_PointA_Sheet1.Columns.Get(7).CellType = TextCellType10
        Me.sprSchK_PointA_Sheet1.Columns.Get(7).Label = "Aadhaar Number"
        Me.sprSchK_PointA_Sheet1.Columns.Get(7).Width = 114.0!
        ComboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType5.Items = New String() {"INDIVIDUAL", "HUF", "FIRM", "LLP", "DOMESTIC_COMPANY", "FOREIGN_COMPANY", "CO_OPERATIVE_SOCIETY", "LOCAL_AUTHORITY", "TRUST", "AOP_BOI", "ANY_OTHER_AJP"}
        ComboBoxCellType5.ListWidth = 0
        ComboBoxCellType5.MaxDrop = 15
        Me.sprSchK_PointA_Sheet1.Columns.Get(8).CellType = ComboBoxCellType5
        Me.sprSchK_PointA_Sheet1.Columns.Get(8).Label = "Status"
        Me.sprSchK_PointA_Sheet1.Columns.Get(8).Width = 74.0!
        Me.sprSchK_PointA_Sheet1.Columns.Get(9).Label = "Country Name"
        Me.sprSchK_PointA_Sheet1.Columns.Get(9).Width = 100.0!
        TextCellType11.MaxLength = 8
        Me.sprSchK_PointA_Sheet1.Columns.Get(10).CellType = TextCellType11
        Me.sprSchK_PointA_Sheet1.Columns.Get(10).Label = "Zip Code"
        Me.sprSchK_PointA_Sheet1.Columns.Get(10).Width = 100.0!
        CType(Me.sprSchK_PointA_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprSchK_PointA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprSchK_PointB
        '
        Me.sprSchK_PointB.About = "3.0.2004.2005"
        Me.sprSchK_PointB.AccessibleDescription = "sprSchK_PointB, Sheet1, Row 0, Column 0, "
        Me.sprSchK_PointB.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchK_PointB.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSchK_PointB.EditModeReplace = True
        Me.sprSchK_PointB.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSchK_PointB.Location = New System.Drawing.Point(27, 275)
        Me.sprSchK_PointB.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchK_PointB.Name = "sprSchK_PointB"
        Me.sprSchK_PointB.RetainSelectionBlock = False
        Me.sprSchK_PointB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchK_PointB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchK_PointB_Sheet1})
        Me.sprSchK_PointB.Size = New System.Drawing.Size(1317, 114)
        Me.sprSchK_PointB.TabIndex = 336
        Me.sprSchK_PointB.TabStripRatio = 0.6R
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchK_PointB.TextTipAppearance = TipAppearance4
        Me.sprSchK_PointB.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSchK_PointB.VisualStyles = FarPoint.Win.VisualStyles.Off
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
        CType(Me.sprSchK_PointB_Sheet1.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprSchK_PointB_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointB_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSchK_PointB_Sheet1.ColumnHeader.Rows.Get(0).Height = 52.0!
        CType(Me.sprSchK_PointB_Sheet1.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        TextCellType12.MaxLength = 500
        TextCellType12.Multiline = True
        TextCellType12.WordWrap = True
        Me.sprSchK_PointB_Sheet1.Columns.Get(0).CellType = TextCellType12
        Me.sprSchK_PointB_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSchK_PointB_Sheet1.Columns.Get(0).Label = "Name"
        Me.sprSchK_PointB_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSchK_PointB_Sheet1.Columns.Get(0).Width = 206.0!
        ComboBoxCellType6.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType6.Items = New String() {"1 - Author", "2 - Founder", "3 - Settlor", "4 - Trustee", "5 - Members of society", "6 - Members of the Governing Council", "7 - Director", "8 - Shareholders holding 5 per cent. or more of shareholding", "9 - Office Bearer", "10 - Principal Officer", "11 - Person Competent to verify", "12 - Principal Secretary", "13 - Secretary", "14 - Chief Executive Officer", "15 - Chief Financial Officer", "16 - Manager", "17 - Representative Assessee", "18 - Any other Principal Officer", "19 - Managing director", "20 - Authorised signatory"}
        Me.sprSchK_PointB_Sheet1.Columns.Get(1).CellType = ComboBoxCellType6
        Me.sprSchK_PointB_Sheet1.Columns.Get(1).Label = "Relation"
        Me.sprSchK_PointB_Sheet1.Columns.Get(1).Width = 143.0!
        NumberCellType3.DecimalPlaces = 2
        NumberCellType3.MaximumValue = 100.0R
        NumberCellType3.MinimumValue = 0R
        Me.sprSchK_PointB_Sheet1.Columns.Get(2).CellType = NumberCellType3
        Me.sprSchK_PointB_Sheet1.Columns.Get(2).Label = "% Of shareholding in case of shareholder"
        Me.sprSchK_PointB_Sheet1.Columns.Get(2).Width = 171.0!
        ComboBoxCellType7.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType7.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType7.ItemData = New String() {"Y", "N"}
        ComboBoxCellType7.Items = New String() {"Yes", "No"}
        Me.sprSchK_PointB_Sheet1.Columns.Get(3).CellType = ComboBoxCellType7
        Me.sprSchK_PointB_Sheet1.Columns.Get(3).Label = "Whether Resident of India?"
        Me.sprSchK_PointB_Sheet1.Columns.Get(3).Width = 158.0!
        ComboBoxCellType8.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType8.Items = New String() {"PAN - PAN", "AAD - Aadhaar", "TIN - Taxpayer Identification Number of the country where the person re" &
                        "sides", "PAS - Passport number", "EPI - Elector's photo identity number", "DLN - Driving License number", "RCN - Ration card number"}
        Me.sprSchK_PointB_Sheet1.Columns.Get(4).CellType = ComboBoxCellType8
        Me.sprSchK_PointB_Sheet1.Columns.Get(4).Label = "Unique Identification Number"
        Me.sprSchK_PointB_Sheet1.Columns.Get(4).Width = 171.0!
        Me.sprSchK_PointB_Sheet1.Columns.Get(5).CellType = TextCellType13
        Me.sprSchK_PointB_Sheet1.Columns.Get(5).Label = "ID Code"
        Me.sprSchK_PointB_Sheet1.Columns.Get(5).Width = 125.0!
        TextCellType14.MaxLength = 500
        TextCellType14.Multiline = True
        TextCellType14.WordWrap = True
        Me.sprSchK_PointB_Sheet1.Columns.Get(6).CellType = TextCellType14
        Me.sprSchK_PointB_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSchK_PointB_Sheet1.Columns.Get(6).Label = "Address"
        Me.sprSchK_PointB_Sheet1.Columns.Get(6).Width = 167.0!
        Me.sprSchK_PointB_Sheet1.Columns.Get(7).CellType = TextCellType15
        Me.sprSchK_PointB_Sheet1.Columns.Get(7).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchK_PointB_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSchK_PointB_Sheet1.Columns.Get(7).Label = "Mobile No"
        Me.sprSchK_PointB_Sheet1.Columns.Get(7).Width = 109.0!
        Me.sprSchK_PointB_Sheet1.Columns.Get(8).CellType = TextCellType16
        Me.sprSchK_PointB_Sheet1.Columns.Get(8).Label = "Email"
        Me.sprSchK_PointB_Sheet1.Columns.Get(8).Width = 163.0!
        Me.sprSchK_PointB_Sheet1.DefaultStyleName = "Text407"
        Me.sprSchK_PointB_Sheet1.Protect = False
        CType(Me.sprSchK_PointB_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprSchK_PointB_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprSchK_PointB_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointB_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSchK_PointB_Sheet1.Rows.Get(0).Height = 27.0!
        Me.sprSchK_PointB_Sheet1.Rows.Get(1).Height = 25.0!
        Me.sprSchK_PointB_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchK_PointB_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSchK_PointB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label519
        '
        Me.Label519.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label519.Location = New System.Drawing.Point(23, 412)
        Me.Label519.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label519.Name = "Label519"
        Me.Label519.Size = New System.Drawing.Size(1261, 49)
        Me.Label519.TabIndex = 340
        Me.Label519.Text = resources.GetString("Label519.Text")
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(40, 25)
        Me.Label56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(997, 17)
        Me.Label56.TabIndex = 331
        Me.Label56.Text = "i. Particulars of persons who were members in the AOP on 31st day of March, 2023 " &
    "(to be filled by venture capital fund/investment fund)"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(21, 782)
        Me.Label58.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(1368, 40)
        Me.Label58.TabIndex = 333
        Me.Label58.Text = resources.GetString("Label58.Text")
        '
        'Label517
        '
        Me.Label517.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label517.ForeColor = System.Drawing.Color.Maroon
        Me.Label517.Location = New System.Drawing.Point(27, 177)
        Me.Label517.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label517.Name = "Label517"
        Me.Label517.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label517.Size = New System.Drawing.Size(1316, 48)
        Me.Label517.TabIndex = 339
        Me.Label517.Text = "ii. Particulars regarding the Author(s) / Founder(s) / Trustee(s) / Manager(s), e" &
    "tc., of the Trust or Institution (to be mandatorily filled in by all persons fil" &
    "ing ITR-7)"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(26, 611)
        Me.Label59.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(1087, 20)
        Me.Label59.TabIndex = 334
        Me.Label59.Text = "C.  Name(s)  of the person(s) who has / have made substantial contribution to the" &
    " Trust / Institution in terms of section 13(3)(b)"
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(27, 234)
        Me.Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(1303, 37)
        Me.Label57.TabIndex = 332
        Me.Label57.Text = resources.GetString("Label57.Text")
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.pnlUtilization)
        Me.TabPage1.Location = New System.Drawing.Point(124, 4)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Size = New System.Drawing.Size(1693, 1008)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Part B1 and Part B2"
        '
        'pnlUtilization
        '
        Me.pnlUtilization.AutoScroll = True
        Me.pnlUtilization.Controls.Add(Me.btnSchIB2)
        Me.pnlUtilization.Controls.Add(Me.txtt2VoluntaryContributions)
        Me.pnlUtilization.Controls.Add(Me.Label119)
        Me.pnlUtilization.Controls.Add(Me.txtIncomeChargeable113)
        Me.pnlUtilization.Controls.Add(Me.Label111)
        Me.pnlUtilization.Controls.Add(Me.pnlDetails)
        Me.pnlUtilization.Controls.Add(Me.SchET)
        Me.pnlUtilization.Controls.Add(Me.SchVC1)
        Me.pnlUtilization.Controls.Add(Me.SchVC)
        Me.pnlUtilization.Controls.Add(Me.grbER)
        Me.pnlUtilization.Controls.Add(Me.btn115BBI1)
        Me.pnlUtilization.Controls.Add(Me.pnlD)
        Me.pnlUtilization.Controls.Add(Me.chkAuto6)
        Me.pnlUtilization.Controls.Add(Me.grbEC19)
        Me.pnlUtilization.Controls.Add(Me.btnSchD)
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
        Me.pnlUtilization.Controls.Add(Me.btnER)
        Me.pnlUtilization.Controls.Add(Me.txtAmtExemption11D2017)
        Me.pnlUtilization.Controls.Add(Me.Label79)
        Me.pnlUtilization.Controls.Add(Me.txtPreYrAggrIncome)
        Me.pnlUtilization.Controls.Add(Me.Label78)
        Me.pnlUtilization.Controls.Add(Me.Label3)
        Me.pnlUtilization.Controls.Add(Me.Label43)
        Me.pnlUtilization.Controls.Add(Me.Label40)
        Me.pnlUtilization.Controls.Add(Me.txtTotalAddition)
        Me.pnlUtilization.Controls.Add(Me.txtTotal)
        Me.pnlUtilization.Controls.Add(Me.Label37)
        Me.pnlUtilization.Controls.Add(Me.Label13)
        Me.pnlUtilization.Controls.Add(Me.Label12)
        Me.pnlUtilization.Controls.Add(Me.mskApprovalDate)
        Me.pnlUtilization.Controls.Add(Me.Label10)
        Me.pnlUtilization.Controls.Add(Me.Label36)
        Me.pnlUtilization.Controls.Add(Me.txtIncomeChargeableUs12)
        Me.pnlUtilization.Controls.Add(Me.txtApprovalNo)
        Me.pnlUtilization.Controls.Add(Me.txtIncomeExemptionUs11)
        Me.pnlUtilization.Controls.Add(Me.txtAmtAccumulated112)
        Me.pnlUtilization.Controls.Add(Me.txtIncomeChargeable11B)
        Me.pnlUtilization.Controls.Add(Me.Label34)
        Me.pnlUtilization.Controls.Add(Me.cboYesno)
        Me.pnlUtilization.Controls.Add(Me.Label33)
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
        Me.pnlUtilization.Size = New System.Drawing.Size(1685, 1000)
        Me.pnlUtilization.TabIndex = 2
        '
        'txtt2VoluntaryContributions
        '
        Me.txtt2VoluntaryContributions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtt2VoluntaryContributions.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtt2VoluntaryContributions.Location = New System.Drawing.Point(1099, 1694)
        Me.txtt2VoluntaryContributions.Margin = New System.Windows.Forms.Padding(4)
        Me.txtt2VoluntaryContributions.Name = "txtt2VoluntaryContributions"
        Me.txtt2VoluntaryContributions.Size = New System.Drawing.Size(133, 24)
        Me.txtt2VoluntaryContributions.TabIndex = 455
        Me.txtt2VoluntaryContributions.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label119.Location = New System.Drawing.Point(17, 1696)
        Me.Label119.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(383, 18)
        Me.Label119.TabIndex = 454
        Me.Label119.Text = "4.  Voluntary Contribution received during the year"
        '
        'txtIncomeChargeable113
        '
        Me.txtIncomeChargeable113.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIncomeChargeable113.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIncomeChargeable113.Location = New System.Drawing.Point(1099, 1556)
        Me.txtIncomeChargeable113.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIncomeChargeable113.Name = "txtIncomeChargeable113"
        Me.txtIncomeChargeable113.Size = New System.Drawing.Size(133, 24)
        Me.txtIncomeChargeable113.TabIndex = 453
        Me.txtIncomeChargeable113.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.Location = New System.Drawing.Point(20, 1558)
        Me.Label111.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(741, 18)
        Me.Label111.TabIndex = 452
        Me.Label111.Text = "2.  Income chargeable under section 11(3) read with section 10(21) [Total of Col " &
    "15 of Schedule I]"
        '
        'pnlDetails
        '
        Me.pnlDetails.AutoScroll = True
        Me.pnlDetails.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.pnlDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDetails.Controls.Add(Me.Label124)
        Me.pnlDetails.Controls.Add(Me.Label52)
        Me.pnlDetails.Controls.Add(Me.txtAccumulate15)
        Me.pnlDetails.Controls.Add(Me.Label49)
        Me.pnlDetails.Controls.Add(Me.txtAccumulate14)
        Me.pnlDetails.Controls.Add(Me.Label47)
        Me.pnlDetails.Controls.Add(Me.Label46)
        Me.pnlDetails.Controls.Add(Me.Label45)
        Me.pnlDetails.Controls.Add(Me.Label44)
        Me.pnlDetails.Controls.Add(Me.Label32)
        Me.pnlDetails.Controls.Add(Me.Label30)
        Me.pnlDetails.Controls.Add(Me.Label29)
        Me.pnlDetails.Controls.Add(Me.Label20)
        Me.pnlDetails.Controls.Add(Me.Label8)
        Me.pnlDetails.Controls.Add(Me.Label5)
        Me.pnlDetails.Controls.Add(Me.Label2)
        Me.pnlDetails.Controls.Add(Me.txtAccumulate13)
        Me.pnlDetails.Controls.Add(Me.txtAccumulate12)
        Me.pnlDetails.Controls.Add(Me.txtAccumulate11)
        Me.pnlDetails.Controls.Add(Me.txtAccumulate4)
        Me.pnlDetails.Controls.Add(Me.txtAccumulate10)
        Me.pnlDetails.Controls.Add(Me.txtAccumulate9)
        Me.pnlDetails.Controls.Add(Me.txtAccumulate8)
        Me.pnlDetails.Controls.Add(Me.txtAccumulate7)
        Me.pnlDetails.Controls.Add(Me.txtAccumulate6)
        Me.pnlDetails.Controls.Add(Me.txtAccumulate5)
        Me.pnlDetails.Controls.Add(Me.txtAccumulate2)
        Me.pnlDetails.Controls.Add(Me.Label23)
        Me.pnlDetails.Controls.Add(Me.btnIclose)
        Me.pnlDetails.Controls.Add(Me.sprAccumulated)
        Me.pnlDetails.Location = New System.Drawing.Point(1366, 756)
        Me.pnlDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlDetails.Name = "pnlDetails"
        Me.pnlDetails.Size = New System.Drawing.Size(140, 90)
        Me.pnlDetails.TabIndex = 4
        Me.pnlDetails.Visible = False
        '
        'Label124
        '
        Me.Label124.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label124.ForeColor = System.Drawing.Color.Red
        Me.Label124.Location = New System.Drawing.Point(30, 551)
        Me.Label124.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(1212, 30)
        Me.Label124.TabIndex = 401
        Me.Label124.Text = "For FY 2016-17, Column (15) should be considered as Sl. No. 7 and FY 2017-18, Ple" &
    "ase enter the amount at Column (15) appropriately as applicable in your case."
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(1839, 517)
        Me.Label52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(27, 20)
        Me.Label52.TabIndex = 400
        Me.Label52.Text = "15"
        '
        'txtAccumulate15
        '
        Me.txtAccumulate15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccumulate15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccumulate15.Location = New System.Drawing.Point(1877, 515)
        Me.txtAccumulate15.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAccumulate15.Name = "txtAccumulate15"
        Me.txtAccumulate15.ReadOnly = True
        Me.txtAccumulate15.Size = New System.Drawing.Size(109, 24)
        Me.txtAccumulate15.TabIndex = 399
        Me.txtAccumulate15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(1682, 519)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(27, 20)
        Me.Label49.TabIndex = 398
        Me.Label49.Text = "14"
        '
        'txtAccumulate14
        '
        Me.txtAccumulate14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccumulate14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccumulate14.Location = New System.Drawing.Point(1719, 515)
        Me.txtAccumulate14.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAccumulate14.Name = "txtAccumulate14"
        Me.txtAccumulate14.ReadOnly = True
        Me.txtAccumulate14.Size = New System.Drawing.Size(109, 24)
        Me.txtAccumulate14.TabIndex = 397
        Me.txtAccumulate14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(1536, 521)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(27, 20)
        Me.Label47.TabIndex = 396
        Me.Label47.Text = "13"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(1374, 522)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(27, 20)
        Me.Label46.TabIndex = 395
        Me.Label46.Text = "12"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(1229, 522)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(27, 20)
        Me.Label45.TabIndex = 394
        Me.Label45.Text = "11"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(1100, 522)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(27, 20)
        Me.Label44.TabIndex = 393
        Me.Label44.Text = "10"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(980, 522)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
    End Sub
End Class
