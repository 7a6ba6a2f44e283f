Partial Class frmITR6_Oth
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim CellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim CellType3 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim CellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType6 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType7 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim CellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NamedStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyle2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle3 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle4 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim CellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType13 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType14 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType15 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim CellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType20 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim CellType21 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim CellType22 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType23 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim NamedStyle5 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyle6 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle7 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle8 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim CellType27 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType28 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType29 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType30 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType31 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim CellType32 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim CellType33 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType34 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType35 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType36 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NamedStyle9 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyle10 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle11 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle12 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim CellType42 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType43 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType44 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim CellType45 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim CellType46 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType47 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType48 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType49 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NamedStyle13 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyle14 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle15 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle16 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim CellType53 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim NamedStyle17 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyle18 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle19 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle20 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.sprDtlsLoansAdvancesSU_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Whether loans and advances has been repaid"
        Me.sprDtlsLoansAdvancesSU_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "If Yes date of such repayment"
        Me.sprDtlsLoansAdvancesSU_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Closing balance as at the end of the previous year, if any"
        Me.sprDtlsLoansAdvancesSU_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Rate of interest, if any"
        Me.sprDtlsLoansAdvancesSU_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        Me.sprDtlsLoansAdvancesSU_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsLoansAdvancesSU_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDtlsLoansAdvancesSU_Sheet1.ColumnHeader.Rows.Get(0).Height = 39.0!
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        CellType1.WordWrap = True
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(0).CellType = CellType1
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(0).Label = "Name of the person"
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(0).Width = 145.0!
        CellType2.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        CellType2.Mask = "UUUUU####U"
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(1).CellType = CellType2
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(1).Label = "PAN"
        CellType3.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        CellType3.Mask = "##/##/####"
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(2).CellType = CellType3
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(2).Label = "Date on which loans and advances has been made"
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(2).Width = 169.0!
        CellType4.DecimalPlaces = 0
        CellType4.MaximumValue = 99999999999999.0R
        CellType4.MinimumValue = 0
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(3).CellType = CellType4
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(3).Label = "Amount of loans and advances"
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(3).Width = 132.0!
        CellType5.DecimalPlaces = 0
        CellType5.MaximumValue = 99999999999999.0R
        CellType5.MinimumValue = 0
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(4).CellType = CellType5
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(4).Label = "Amount"
        CellType6.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType6.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        CellType6.ItemData = New String() {"Y", "N"}
        CellType6.Items = New String() {"Yes", "No"}
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(5).CellType = CellType6
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(5).Label = "Whether loans and advances has been repaid"
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(5).Width = 164.0!
        CellType7.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        CellType7.Mask = "##/##/####"
        CellType7.WordWrap = True
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(6).CellType = CellType7
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(6).Label = "If Yes date of such repayment"
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(6).Width = 129.0!
        CellType8.DecimalPlaces = 0
        CellType8.MaximumValue = 99999999999999.0R
        CellType8.MinimumValue = 0
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(7).CellType = CellType8
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(7).Label = "Closing balance as at the end of the previous year, if any"
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(7).Width = 205.0!
        CellType9.DecimalPlaces = 2
        CellType9.MaximumValue = 100
        CellType9.MinimumValue = 0
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(8).CellType = CellType9
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(8).Label = "Rate of interest, if any"
        Me.sprDtlsLoansAdvancesSU_Sheet1.Columns.Get(8).Width = 102.0!
        Me.sprDtlsLoansAdvancesSU_Sheet1.DefaultStyleName = "Text407"
        Me.sprDtlsLoansAdvancesSU_Sheet1.Protect = False
        Me.sprDtlsLoansAdvancesSU_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprDtlsLoansAdvancesSU_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprDtlsLoansAdvancesSU_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsLoansAdvancesSU_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDtlsLoansAdvancesSU_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsLoansAdvancesSU_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDtlsLoansAdvancesSU_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(5, 276)
        Me.Label12.Name = "Label12"
        Me.Label12.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.Label12.Size = New System.Drawing.Size(756, 19)
        Me.Label12.TabIndex = 346
        Me.Label12.Text = "C.  Details of  Loans & Advances made since incorporation (If lending of money is" & _
            " not assessee’s substantial business)"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 172)
        Me.Label11.Name = "Label11"
        Me.Label11.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.Label11.Size = New System.Drawing.Size(527, 19)
        Me.Label11.TabIndex = 344
        Me.Label11.Text = "B.   Details of land or building or both not being in the nature of residential " & _
            "house"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(5, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.Label10.Size = New System.Drawing.Size(598, 19)
        Me.Label10.TabIndex = 343
        Me.Label10.Text = "Schedule AL-2 :  Assets and liabilities as at the end of the year (applicable fo" & _
            "r start-ups only)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(3, 66)
        Me.Label9.Name = "Label9"
        Me.Label9.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.Label9.Size = New System.Drawing.Size(377, 19)
        Me.Label9.TabIndex = 341
        Me.Label9.Text = "A.   Details of shareholding at the end of the previous year"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1024, 37)
        Me.Panel1.TabIndex = 1
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(376, 3)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(120, 26)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(236, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(120, 26)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "&Save Data"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TabControl1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 37)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1024, 692)
        Me.Panel2.TabIndex = 2
        '
        'FpSpread1
        '
        Me.FpSpread1.About = "3.0.2004.2005"
        Me.FpSpread1.AccessibleDescription = "sprSHDtlsAnyTimePrevYearUC, Sheet1, Row 0, Column 0, "
        Me.FpSpread1.BackColor = System.Drawing.Color.Transparent
        Me.FpSpread1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FpSpread1.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.FpSpread1.EditModeReplace = True
        Me.FpSpread1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.FpSpread1.Location = New System.Drawing.Point(17, 358)
        Me.FpSpread1.Name = "FpSpread1"
        NamedStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle1.Parent = "DataAreaDefault"
        NamedStyle2.BackColor = System.Drawing.Color.White
        TextCellType1.MaxLength = 60
        NamedStyle2.CellType = TextCellType1
        NamedStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle2.Parent = "DataAreaDefault"
        TextCellType2.MaxLength = 60
        NamedStyle3.CellType = TextCellType2
        NamedStyle3.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle3.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.DecimalSeparator = "."
        NumberCellType1.MaximumValue = 999999999999.0R
        NumberCellType1.MinimumValue = 0
        NumberCellType1.Separator = ","
        NamedStyle4.CellType = NumberCellType1
        NamedStyle4.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle4.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle1, NamedStyle2, NamedStyle3, NamedStyle4})
        Me.FpSpread1.RetainSelectionBlock = False
        Me.FpSpread1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SheetView1})
        Me.FpSpread1.Size = New System.Drawing.Size(906, 106)
        Me.FpSpread1.TabIndex = 338
        Me.FpSpread1.TabStripRatio = 0.6R
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpSpread1.TextTipAppearance = TipAppearance1
        Me.FpSpread1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.FpSpread1.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'SheetView1
        '
        Me.SheetView1.Reset()
        Me.SheetView1.SheetName = "Sheet1"
        Me.SheetView1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SheetView1.ColumnCount = 12
        Me.SheetView1.RowCount = 1
        Me.SheetView1.ColumnHeader.Cells.Get(0, 0).Value = "Name of the shareholder"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 1).Value = "Residential status in India"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 2).Value = "Type of share"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 3).Value = "PAN"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 4).Value = "Number of shares held"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 5).Value = "Face value per share"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 6).Value = "Issue Price per share"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 7).Value = "Amount received"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 8).Value = "Date of acquisition"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 9).Value = "Date on which cease to be shareholder"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 10).Value = "Mode of cessation"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 11).Value = "In case of transfer, PAN of the new shareholder"
        Me.SheetView1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        Me.SheetView1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.SheetView1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.SheetView1.ColumnHeader.Rows.Get(0).Height = 51.0!
        Me.SheetView1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        Me.SheetView1.Columns.Get(0).CellType = CellType12
        Me.SheetView1.Columns.Get(0).Label = "Name of the shareholder"
        Me.SheetView1.Columns.Get(0).Width = 153.0!
        CellType13.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType13.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        CellType13.ItemData = New String() {"RES", "NRI", "NOR"}
        CellType13.Items = New String() {"Resident", "Non Resident", "Resident but not Ordinarily resident"}
        Me.SheetView1.Columns.Get(1).CellType = CellType13
        Me.SheetView1.Columns.Get(1).Label = "Residential status in India"
        Me.SheetView1.Columns.Get(1).Width = 115.0!
        CellType14.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType14.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        CellType14.ItemData = New String() {"ES", "PS", "RS", "SS", "BS"}
        CellType14.Items = New String() {"Equity Shares", "Preference Shares", "Rights Shares", "Sweat Equity Shares", "Bonus Shares"}
        Me.SheetView1.Columns.Get(2).CellType = CellType14
        Me.SheetView1.Columns.Get(2).Label = "Type of share"
        Me.SheetView1.Columns.Get(2).Width = 126.0!
        CellType15.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        CellType15.Mask = "UUUUU####U"
        Me.SheetView1.Columns.Get(3).CellType = CellType15
        Me.SheetView1.Columns.Get(3).Label = "PAN"
        Me.SheetView1.Columns.Get(3).Width = 80.0!
        CellType16.DecimalPlaces = 0
        CellType16.MaximumValue = 99999999999999.0R
        CellType16.MinimumValue = 0
        Me.SheetView1.Columns.Get(4).CellType = CellType16
        Me.SheetView1.Columns.Get(4).Label = "Number of shares held"
        Me.SheetView1.Columns.Get(4).Width = 111.0!
        CellType17.DecimalPlaces = 0
        CellType17.MaximumValue = 99999999999999.0R
        CellType17.MinimumValue = 0
        Me.SheetView1.Columns.Get(5).CellType = CellType17
        Me.SheetView1.Columns.Get(5).Label = "Face value per share"
        Me.SheetView1.Columns.Get(5).Width = 105.0!
        CellType18.DecimalPlaces = 0
        CellType18.MaximumValue = 99999999999999.0R
        CellType18.MinimumValue = 0
        Me.SheetView1.Columns.Get(6).CellType = CellType18
        Me.SheetView1.Columns.Get(6).Label = "Issue Price per share"
        Me.SheetView1.Columns.Get(6).Width = 93.0!
        CellType19.DecimalPlaces = 0
        CellType19.MaximumValue = 99999999999999.0R
        CellType19.MinimumValue = 0
        Me.SheetView1.Columns.Get(7).CellType = CellType19
        Me.SheetView1.Columns.Get(7).Label = "Amount received"
        Me.SheetView1.Columns.Get(7).Width = 94.0!
        CellType20.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        CellType20.Mask = "##/##/####"
        Me.SheetView1.Columns.Get(8).CellType = CellType20
        Me.SheetView1.Columns.Get(8).Label = "Date of acquisition"
        Me.SheetView1.Columns.Get(8).Width = 74.0!
        CellType21.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        CellType21.Mask = "##/##/####"
        Me.SheetView1.Columns.Get(9).CellType = CellType21
        Me.SheetView1.Columns.Get(9).Label = "Date on which cease to be shareholder"
        Me.SheetView1.Columns.Get(9).Width = 104.0!
        CellType22.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType22.ItemData = New String() {"TS", "RR"}
        CellType22.Items = New String() {"Transfer/Sale", "Relinquishment of rights"}
        Me.SheetView1.Columns.Get(10).CellType = CellType22
        Me.SheetView1.Columns.Get(10).Label = "Mode of cessation"
        CellType23.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        CellType23.Mask = "UUUUU####U"
        Me.SheetView1.Columns.Get(11).CellType = CellType23
        Me.SheetView1.Columns.Get(11).Label = "In case of transfer, PAN of the new shareholder"
        Me.SheetView1.Columns.Get(11).Width = 91.0!
        Me.SheetView1.DefaultStyleName = "Text407"
        Me.SheetView1.Protect = False
        Me.SheetView1.RowHeader.Columns.Default.Resizable = True
        Me.SheetView1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.SheetView1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.SheetView1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.SheetView1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.SheetView1.SheetCornerStyle.Parent = "CornerDefault"
        Me.SheetView1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 330)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.Label1.Size = New System.Drawing.Size(910, 19)
        Me.Label1.TabIndex = 337
        Me.Label1.Text = "C. Details of shareholders who is not a shareholder at the end of the previous y" & _
            "ear but was a shareholder at any time during the previous year"
        '
        'FpSpread2
        '
        Me.FpSpread2.About = "3.0.2004.2005"
        Me.FpSpread2.AccessibleDescription = "sprDtlsEquityShareEndPrvYr, Sheet1, Row 0, Column 0, "
        Me.FpSpread2.BackColor = System.Drawing.Color.Transparent
        Me.FpSpread2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FpSpread2.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.FpSpread2.EditModeReplace = True
        Me.FpSpread2.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.FpSpread2.Location = New System.Drawing.Point(17, 208)
        Me.FpSpread2.Name = "FpSpread2"
        NamedStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle5.Parent = "DataAreaDefault"
        NamedStyle6.BackColor = System.Drawing.Color.White
        TextCellType3.MaxLength = 60
        NamedStyle6.CellType = TextCellType3
        NamedStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle6.Parent = "DataAreaDefault"
        TextCellType4.MaxLength = 60
        NamedStyle7.CellType = TextCellType4
        NamedStyle7.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle7.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.DecimalSeparator = "."
        NumberCellType2.MaximumValue = 999999999999.0R
        NumberCellType2.MinimumValue = 0
        NumberCellType2.Separator = ","
        NamedStyle8.CellType = NumberCellType2
        NamedStyle8.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle8.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread2.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle5, NamedStyle6, NamedStyle7, NamedStyle8})
        Me.FpSpread2.RetainSelectionBlock = False
        Me.FpSpread2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FpSpread2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SheetView2})
        Me.FpSpread2.Size = New System.Drawing.Size(906, 110)
        Me.FpSpread2.TabIndex = 336
        Me.FpSpread2.TabStripRatio = 0.6R
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpSpread2.TextTipAppearance = TipAppearance2
        Me.FpSpread2.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.FpSpread2.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'SheetView2
        '
        Me.SheetView2.Reset()
        Me.SheetView2.SheetName = "Sheet1"
        Me.SheetView2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SheetView2.ColumnCount = 10
        Me.SheetView2.RowCount = 1
        Me.SheetView2.ColumnHeader.Cells.Get(0, 0).Value = "Name of the applicant"
        Me.SheetView2.ColumnHeader.Cells.Get(0, 1).Value = "Residential status in India"
        Me.SheetView2.ColumnHeader.Cells.Get(0, 2).Value = "Type of share"
        Me.SheetView2.ColumnHeader.Cells.Get(0, 3).Value = "Description"
        Me.SheetView2.ColumnHeader.Cells.Get(0, 4).Value = "PAN"
        Me.SheetView2.ColumnHeader.Cells.Get(0, 5).Value = "Date of application"
        Me.SheetView2.ColumnHeader.Cells.Get(0, 6).Value = "Number of shares applied for"
        Me.SheetView2.ColumnHeader.Cells.Get(0, 7).Value = "Application money received"
        Me.SheetView2.ColumnHeader.Cells.Get(0, 8).Value = "Face value per share"
        Me.SheetView2.ColumnHeader.Cells.Get(0, 9).Value = "Proposed issue price"
        Me.SheetView2.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        Me.SheetView2.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.SheetView2.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.SheetView2.ColumnHeader.Rows.Get(0).Height = 51.0!
        Me.SheetView2.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        Me.SheetView2.Columns.Get(0).CellType = CellType27
        Me.SheetView2.Columns.Get(0).Label = "Name of the applicant"
        Me.SheetView2.Columns.Get(0).Width = 153.0!
        CellType28.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType28.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        CellType28.ItemData = New String() {"RES", "NRI", "NOR"}
        CellType28.Items = New String() {"Resident", "Non Resident", "Resident but not Ordinarily resident"}
        Me.SheetView2.Columns.Get(1).CellType = CellType28
        Me.SheetView2.Columns.Get(1).Label = "Residential status in India"
        Me.SheetView2.Columns.Get(1).Width = 103.0!
        CellType29.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType29.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        CellType29.ItemData = New String() {"ES", "PS", "RS", "SS", "BS", "OT"}
        CellType29.Items = New String() {"Equity Shares", "Preference Shares", "Rights Shares", "Sweat Equity Shares", "Bonus Shares", "Others"}
        Me.SheetView2.Columns.Get(2).CellType = CellType29
        Me.SheetView2.Columns.Get(2).Label = "Type of share"
        Me.SheetView2.Columns.Get(2).Width = 126.0!
        Me.SheetView2.Columns.Get(3).CellType = CellType30
        Me.SheetView2.Columns.Get(3).Label = "Description"
        Me.SheetView2.Columns.Get(3).Width = 111.0!
        CellType31.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        CellType31.Mask = "UUUUU####U"
        Me.SheetView2.Columns.Get(4).CellType = CellType31
        Me.SheetView2.Columns.Get(4).Label = "PAN"
        Me.SheetView2.Columns.Get(4).Width = 88.0!
        CellType32.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        CellType32.Mask = "##/##/####"
        Me.SheetView2.Columns.Get(5).CellType = CellType32
        Me.SheetView2.Columns.Get(5).Label = "Date of application"
        Me.SheetView2.Columns.Get(5).Width = 135.0!
        CellType33.DecimalPlaces = 0
        CellType33.MaximumValue = 99999999999999.0R
        CellType33.MinimumValue = 0
        Me.SheetView2.Columns.Get(6).CellType = CellType33
        Me.SheetView2.Columns.Get(6).Label = "Number of shares applied for"
        Me.SheetView2.Columns.Get(6).Width = 93.0!
        CellType34.DecimalPlaces = 0
        CellType34.MaximumValue = 99999999999999.0R
        CellType34.MinimumValue = 0
        Me.SheetView2.Columns.Get(7).CellType = CellType34
        Me.SheetView2.Columns.Get(7).Label = "Application money received"
        Me.SheetView2.Columns.Get(7).Width = 94.0!
        CellType35.DecimalPlaces = 0
        CellType35.MaximumValue = 99999999999999.0R
        CellType35.MinimumValue = 0
        Me.SheetView2.Columns.Get(8).CellType = CellType35
        Me.SheetView2.Columns.Get(8).Label = "Face value per share"
        Me.SheetView2.Columns.Get(8).Width = 99.0!
        CellType36.DecimalPlaces = 0
        CellType36.MaximumValue = 99999999999999.0R
        CellType36.MinimumValue = 0
        Me.SheetView2.Columns.Get(9).CellType = CellType36
        Me.SheetView2.Columns.Get(9).Label = "Proposed issue price"
        Me.SheetView2.Columns.Get(9).Width = 104.0!
        Me.SheetView2.DefaultStyleName = "Text407"
        Me.SheetView2.Protect = False
        Me.SheetView2.RowHeader.Columns.Default.Resizable = True
        Me.SheetView2.RowHeader.Columns.Get(0).Width = 21.0!
        Me.SheetView2.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.SheetView2.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.SheetView2.Rows.Get(0).Height = 27.0!
        Me.SheetView2.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.SheetView2.SheetCornerStyle.Parent = "CornerDefault"
        Me.SheetView2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(14, 180)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.Label2.Size = New System.Drawing.Size(609, 19)
        Me.Label2.TabIndex = 335
        Me.Label2.Text = "B.  Details of equity share application money pending allotment at the end of the" & _
            " previous year"
        '
        'FpSpread3
        '
        Me.FpSpread3.About = "3.0.2004.2005"
        Me.FpSpread3.AccessibleDescription = "sprDtlsSHEndPreviousYearUC, Sheet1, Row 0, Column 0, "
        Me.FpSpread3.BackColor = System.Drawing.Color.Transparent
        Me.FpSpread3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FpSpread3.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.FpSpread3.EditModeReplace = True
        Me.FpSpread3.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.FpSpread3.Location = New System.Drawing.Point(17, 34)
        Me.FpSpread3.Name = "FpSpread3"
        NamedStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle9.Parent = "DataAreaDefault"
        NamedStyle10.BackColor = System.Drawing.Color.White
        TextCellType5.MaxLength = 60
        NamedStyle10.CellType = TextCellType5
        NamedStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle10.Parent = "DataAreaDefault"
        TextCellType6.MaxLength = 60
        NamedStyle11.CellType = TextCellType6
        NamedStyle11.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle11.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.DecimalSeparator = "."
        NumberCellType3.MaximumValue = 999999999999.0R
        NumberCellType3.MinimumValue = 0
        NumberCellType3.Separator = ","
        NamedStyle12.CellType = NumberCellType3
        NamedStyle12.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle12.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread3.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle9, NamedStyle10, NamedStyle11, NamedStyle12})
        Me.FpSpread3.RetainSelectionBlock = False
        Me.FpSpread3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FpSpread3.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SheetView3})
        Me.FpSpread3.Size = New System.Drawing.Size(906, 135)
        Me.FpSpread3.TabIndex = 334
        Me.FpSpread3.TabStripRatio = 0.6R
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpSpread3.TextTipAppearance = TipAppearance3
        Me.FpSpread3.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.FpSpread3.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'SheetView3
        '
        Me.SheetView3.Reset()
        Me.SheetView3.SheetName = "Sheet1"
        Me.SheetView3.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SheetView3.ColumnCount = 9
        Me.SheetView3.RowCount = 1
        Me.SheetView3.ColumnHeader.Cells.Get(0, 0).Value = "Name of the Share Holder"
        Me.SheetView3.ColumnHeader.Cells.Get(0, 1).Value = "Residential status in India"
        Me.SheetView3.ColumnHeader.Cells.Get(0, 2).Value = "Type of share"
        Me.SheetView3.ColumnHeader.Cells.Get(0, 3).Value = "PAN"
        Me.SheetView3.ColumnHeader.Cells.Get(0, 4).Value = "Date of acquisition"
        Me.SheetView3.ColumnHeader.Cells.Get(0, 5).Value = "Number of shares held"
        Me.SheetView3.ColumnHeader.Cells.Get(0, 6).Value = "Face value per share"
        Me.SheetView3.ColumnHeader.Cells.Get(0, 7).Value = "Issue Price per share"
        Me.SheetView3.ColumnHeader.Cells.Get(0, 8).Value = "Amount received"
        Me.SheetView3.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        Me.SheetView3.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.SheetView3.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.SheetView3.ColumnHeader.Rows.Get(0).Height = 51.0!
        Me.SheetView3.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        Me.SheetView3.Columns.Get(0).Label = "Name of the Share Holder"
        Me.SheetView3.Columns.Get(0).Width = 153.0!
        CellType42.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType42.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        CellType42.ItemData = New String() {"RES", "NRI", "NOR"}
        CellType42.Items = New String() {"Resident", "Non Resident", "Resident but not Ordinarily resident"}
        Me.SheetView3.Columns.Get(1).CellType = CellType42
        Me.SheetView3.Columns.Get(1).Label = "Residential status in India"
        Me.SheetView3.Columns.Get(1).Width = 171.0!
        CellType43.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType43.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        CellType43.ItemData = New String() {"ES", "PS", "RS", "SS", "BS"}
        CellType43.Items = New String() {"Equity Shares", "Preference Shares", "Rights Shares", "Sweat Equity Shares", "Bonus Shares"}
        Me.SheetView3.Columns.Get(2).CellType = CellType43
        Me.SheetView3.Columns.Get(2).Label = "Type of share"
        Me.SheetView3.Columns.Get(2).Width = 126.0!
        CellType44.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        CellType44.Mask = "UUUUU####U"
        Me.SheetView3.Columns.Get(3).CellType = CellType44
        Me.SheetView3.Columns.Get(3).Label = "PAN"
        Me.SheetView3.Columns.Get(3).Width = 80.0!
        CellType45.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        CellType45.Mask = "##/##/####"
        Me.SheetView3.Columns.Get(4).CellType = CellType45
        Me.SheetView3.Columns.Get(4).Label = "Date of acquisition"
        Me.SheetView3.Columns.Get(4).Width = 111.0!
        CellType46.DecimalPlaces = 0
        CellType46.MaximumValue = 99999999999999.0R
        CellType46.MinimumValue = 0
        Me.SheetView3.Columns.Get(5).CellType = CellType46
        Me.SheetView3.Columns.Get(5).Label = "Number of shares held"
        Me.SheetView3.Columns.Get(5).Width = 135.0!
        CellType47.DecimalPlaces = 0
        CellType47.MaximumValue = 99999999999999.0R
        CellType47.MinimumValue = 0
        Me.SheetView3.Columns.Get(6).CellType = CellType47
        Me.SheetView3.Columns.Get(6).Label = "Face value per share"
        Me.SheetView3.Columns.Get(6).Width = 93.0!
        CellType48.DecimalPlaces = 0
        CellType48.MaximumValue = 99999999999999.0R
        CellType48.MinimumValue = 0
        Me.SheetView3.Columns.Get(7).CellType = CellType48
        Me.SheetView3.Columns.Get(7).Label = "Issue Price per share"
        Me.SheetView3.Columns.Get(7).Width = 94.0!
        CellType49.DecimalPlaces = 0
        CellType49.MaximumValue = 99999999999999.0R
        CellType49.MinimumValue = 0
        Me.SheetView3.Columns.Get(8).CellType = CellType49
        Me.SheetView3.Columns.Get(8).Label = "Amount received"
        Me.SheetView3.Columns.Get(8).Width = 99.0!
        Me.SheetView3.DefaultStyleName = "Text407"
        Me.SheetView3.Protect = False
        Me.SheetView3.RowHeader.Columns.Default.Resizable = True
        Me.SheetView3.RowHeader.Columns.Get(0).Width = 21.0!
        Me.SheetView3.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.SheetView3.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.SheetView3.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.SheetView3.SheetCornerStyle.Parent = "CornerDefault"
        Me.SheetView3.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(14, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.Label3.Size = New System.Drawing.Size(252, 19)
        Me.Label3.TabIndex = 333
        Me.Label3.Text = "A.   Share Holder of Unlisted Company"
        '
        'FpSpread24
        '
        Me.FpSpread24.About = "3.0.2004.2005"
        Me.FpSpread24.AccessibleDescription = "FpSpread16, Sheet1, Row 0, Column 0, "
        Me.FpSpread24.BackColor = System.Drawing.Color.Transparent
        Me.FpSpread24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FpSpread24.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.FpSpread24.EditModeReplace = True
        Me.FpSpread24.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.FpSpread24.Location = New System.Drawing.Point(7, 194)
        Me.FpSpread24.Name = "FpSpread24"
        NamedStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle13.Parent = "DataAreaDefault"
        NamedStyle14.BackColor = System.Drawing.Color.White
        TextCellType7.MaxLength = 60
        NamedStyle14.CellType = TextCellType7
        NamedStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle14.Parent = "DataAreaDefault"
        TextCellType8.MaxLength = 60
        NamedStyle15.CellType = TextCellType8
        NamedStyle15.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle15.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.DecimalSeparator = "."
        NumberCellType4.MaximumValue = 999999999999.0R
        NumberCellType4.MinimumValue = 0
        NumberCellType4.Separator = ","
        NamedStyle16.CellType = NumberCellType4
        NamedStyle16.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle16.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread24.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle13, NamedStyle14, NamedStyle15, NamedStyle16})
        Me.FpSpread24.RetainSelectionBlock = False
        Me.FpSpread24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FpSpread24.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SheetView24})
        Me.FpSpread24.Size = New System.Drawing.Size(884, 79)
        Me.FpSpread24.TabIndex = 350
        Me.FpSpread24.TabStripRatio = 0.6R
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpSpread24.TextTipAppearance = TipAppearance4
        Me.FpSpread24.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.FpSpread24.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'SheetView24
        '
        Me.SheetView24.Reset()
        Me.SheetView24.SheetName = "Sheet1"
        Me.SheetView24.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SheetView24.ColumnCount = 7
        Me.SheetView24.RowCount = 1
        Me.SheetView24.ColumnHeader.Cells.Get(0, 0).Value = "Address"
        Me.SheetView24.ColumnHeader.Cells.Get(0, 1).Value = "PIN"
        Me.SheetView24.ColumnHeader.Cells.Get(0, 2).Value = "Date of acquisition"
        Me.SheetView24.ColumnHeader.Cells.Get(0, 3).Value = "Cost of acquisition Rs"
        Me.SheetView24.ColumnHeader.Cells.Get(0, 4).Value = "Purpose for which used"
        Me.SheetView24.ColumnHeader.Cells.Get(0, 5).Value = "Whether transferred on or before the end of the previous year"
        Me.SheetView24.ColumnHeader.Cells.Get(0, 6).Value = "If Yes date of transfer"
        Me.SheetView24.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        Me.SheetView24.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.SheetView24.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.SheetView24.ColumnHeader.Rows.Get(0).Height = 27.0!
        Me.SheetView24.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        Me.SheetView24.Columns.Get(0).Label = "Address"
        Me.SheetView24.Columns.Get(0).Locked = False
        Me.SheetView24.Columns.Get(0).Width = 256.0!
        Me.SheetView24.Columns.Get(1).Label = "PIN"
        Me.SheetView24.Columns.Get(1).Width = 101.0!
        Me.SheetView24.Columns.Get(2).Label = "Date of acquisition"
        Me.SheetView24.Columns.Get(2).Width = 126.0!
        Me.SheetView24.Columns.Get(3).Label = "Cost of acquisition Rs"
        Me.SheetView24.Columns.Get(3).Width = 151.0!
        CellType53.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        CellType53.Mask = "UUUUU####U"
        Me.SheetView24.Columns.Get(4).CellType = CellType53
        Me.SheetView24.Columns.Get(4).Label = "Purpose for which used"
        Me.SheetView24.Columns.Get(4).Width = 196.0!
        Me.SheetView24.Columns.Get(5).Label = "Whether transferred on or before the end of the previous year"
        Me.SheetView24.Columns.Get(5).Width = 219.0!
        Me.SheetView24.Columns.Get(6).Label = "If Yes date of transfer"
        Me.SheetView24.Columns.Get(6).Width = 156.0!
        Me.SheetView24.DefaultStyleName = "Text407"
        Me.SheetView24.Protect = False
        Me.SheetView24.RowHeader.Columns.Default.Resizable = True
        Me.SheetView24.RowHeader.Columns.Get(0).Width = 21.0!
        Me.SheetView24.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.SheetView24.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.SheetView24.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.SheetView24.SheetCornerStyle.Parent = "CornerDefault"
        Me.SheetView24.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'FpSpread25
        '
        Me.FpSpread25.About = "3.0.2004.2005"
        Me.FpSpread25.AccessibleDescription = "FpSpread16, Sheet1, Row 0, Column 0, "
        Me.FpSpread25.BackColor = System.Drawing.Color.Transparent
        Me.FpSpread25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FpSpread25.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.FpSpread25.EditModeReplace = True
        Me.FpSpread25.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.FpSpread25.Location = New System.Drawing.Point(6, 88)
        Me.FpSpread25.Name = "FpSpread25"
        NamedStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle17.Parent = "DataAreaDefault"
        NamedStyle18.BackColor = System.Drawing.Color.White
        TextCellType9.MaxLength = 60
        NamedStyle18.CellType = TextCellType9
        NamedStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle18.Parent = "DataAreaDefault"
        TextCellType10.MaxLength = 60
        NamedStyle19.CellType = TextCellType10
        NamedStyle19.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle19.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.DecimalSeparator = "."
        NumberCellType5.MaximumValue = 999999999999.0R
        NumberCellType5.MinimumValue = 0
        NumberCellType5.Separator = ","
        NamedStyle20.CellType = NumberCellType5
        NamedStyle20.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle20.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread25.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle17, NamedStyle18, NamedStyle19, NamedStyle20})
        Me.FpSpread25.RetainSelectionBlock = False
        Me.FpSpread25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FpSpread25.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SheetView25})
        Me.FpSpread25.Size = New System.Drawing.Size(884, 79)
        Me.FpSpread25.TabIndex = 349
        Me.FpSpread25.TabStripRatio = 0.6R
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpSpread25.TextTipAppearance = TipAppearance5
        Me.FpSpread25.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.FpSpread25.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'SheetView25
        '
        Me.SheetView25.Reset()
        Me.SheetView25.SheetName = "Sheet1"
        Me.SheetView25.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SheetView25.ColumnCount = 7
        Me.SheetView25.RowCount = 1
        Me.SheetView25.ColumnHeader.Cells.Get(0, 0).Value = "Address"
        Me.SheetView25.ColumnHeader.Cells.Get(0, 1).Value = "PIN"

    End Sub

End Class
