Partial Class frmUtilizationOfFund
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUtilizationOfFund))
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance6 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType6 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType7 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType8 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType3 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType9 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType4 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType10 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType5 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType11 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType12 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType6 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType13 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType14 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType15 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType7 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.txtUs10ExemptAmtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAmtExemption11C.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtExemption11C.Location = New System.Drawing.Point(1035, 468)
        Me.txtAmtExemption11C.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtExemption11C.Name = "txtAmtExemption11C"
        Me.txtAmtExemption11C.Size = New System.Drawing.Size(133, 26)
        Me.txtAmtExemption11C.TabIndex = 7
        Me.txtAmtExemption11C.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAmtExemption11D.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtExemption11D.Location = New System.Drawing.Point(1035, 508)
        Me.txtAmtExemption11D.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtExemption11D.Name = "txtAmtExemption11D"
        Me.txtAmtExemption11D.ReadOnly = True
        Me.txtAmtExemption11D.Size = New System.Drawing.Size(133, 26)
        Me.txtAmtExemption11D.TabIndex = 8
        Me.txtAmtExemption11D.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAmtDeemedToBeApplied.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtDeemedToBeApplied.Location = New System.Drawing.Point(1035, 272)
        Me.txtAmtDeemedToBeApplied.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtDeemedToBeApplied.Name = "txtAmtDeemedToBeApplied"
        Me.txtAmtDeemedToBeApplied.Size = New System.Drawing.Size(133, 26)
        Me.txtAmtDeemedToBeApplied.TabIndex = 3
        Me.txtAmtDeemedToBeApplied.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAmtApplied.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtApplied.Location = New System.Drawing.Point(1035, 34)
        Me.txtAmtApplied.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtApplied.Name = "txtAmtApplied"
        Me.txtAmtApplied.Size = New System.Drawing.Size(133, 26)
        Me.txtAmtApplied.TabIndex = 0
        Me.txtAmtApplied.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(19, 674)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(743, 20)
        Me.Label8.TabIndex = 26
        Me.Label8.Text = "11 Income claimed/ exempt under section 13A or 13B in case of a Political Party o" & _
    "r Electoral Trust"
        Me.Label7.Location = New System.Drawing.Point(19, 353)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(945, 46)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = resources.GetString("Label7.Text")
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(19, 546)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(369, 44)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "10. Income claimed exempt u/s 10  (Not Required 12A/12AA Registration)"
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(19, 511)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(888, 20)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "9. Voluntary contribution forming part of corpus as per section 11(1)(d) [(Ai + B" & _
    "i) of schedule VC] [ Up to AY 2016-17 ]"
        Me.Label4.Location = New System.Drawing.Point(19, 468)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(555, 23)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "8.  Amount eligible for exemption under section 11(1)(c) Approval No"
        Me.Label2.Location = New System.Drawing.Point(19, 274)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(983, 42)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "5. Amount deemed to have been applied to Charitable or religious purpose in india" & _
    " during the P.Y. as per clause(2) of the            explanation to section 11(1)"
        Me.lblER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblER.ForeColor = System.Drawing.Color.Blue
        Me.lblER.Location = New System.Drawing.Point(19, 36)
        Me.lblER.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblER.Name = "lblER"
        Me.lblER.Size = New System.Drawing.Size(961, 70)
        Me.lblER.TabIndex = 19
        Me.lblER.Text = "1. Amount applied to Charitable or religious purpose in India during the Previous" & _
    " Year  Revenue Account. (Fill Sch ER)"
        Me.txtUtilisedDeemedAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUtilisedDeemedAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUtilisedDeemedAmt.Location = New System.Drawing.Point(1036, 166)
        Me.txtUtilisedDeemedAmt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUtilisedDeemedAmt.Name = "txtUtilisedDeemedAmt"
        Me.txtUtilisedDeemedAmt.ReadOnly = True
        Me.txtUtilisedDeemedAmt.Size = New System.Drawing.Size(131, 24)
        Me.txtUtilisedDeemedAmt.TabIndex = 309
        Me.txtUtilisedDeemedAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblEREC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEREC.ForeColor = System.Drawing.Color.Blue
        Me.lblEREC.Location = New System.Drawing.Point(19, 169)
        Me.lblEREC.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEREC.Name = "lblEREC"
        Me.lblEREC.Size = New System.Drawing.Size(975, 32)
        Me.lblEREC.TabIndex = 84
        Me.lblEREC.Text = "3. Amount applied during the previous year - Utilisation of surplus accumulated d" & _
    "uring an earlier year (26(B) of Schedule ER + 8(B) of Schedule EC)"
        '
        'pnl115TD
        '
        Me.pnl115TD.AutoScroll = True
        Me.pnl115TD.Controls.Add(Me.spr115TDDetails)
        Me.pnl115TD.Controls.Add(Me.spr115TD)
        Me.pnl115TD.Controls.Add(Me.Label75)
        Me.pnl115TD.Controls.Add(Me.Label15)
        Me.pnl115TD.Controls.Add(Me.Label16)
        Me.pnl115TD.Controls.Add(Me.sprET)
        Me.pnl115TD.Controls.Add(Me.Label63)
        Me.pnl115TD.Controls.Add(Me.Label62)
        Me.pnl115TD.Controls.Add(Me.sprSchLA)
        Me.pnl115TD.Controls.Add(Me.GroupBox5)
        Me.pnl115TD.Controls.Add(Me.GroupBox8)
        Me.pnl115TD.Controls.Add(Me.mskAuditDate)
        Me.pnl115TD.Controls.Add(Me.Label19)
        Me.pnl115TD.Controls.Add(Me.Label17)
        Me.pnl115TD.Controls.Add(Me.GroupBox6)
        Me.pnl115TD.Controls.Add(Me.GroupBox7)
        Me.pnl115TD.Controls.Add(Me.Label18)
        Me.pnl115TD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl115TD.Location = New System.Drawing.Point(0, 0)
        Me.pnl115TD.Margin = New System.Windows.Forms.Padding(4)
        Me.pnl115TD.Name = "pnl115TD"
        Me.pnl115TD.Size = New System.Drawing.Size(1363, 825)
        Me.pnl115TD.TabIndex = 6
        '
        'spr115TDDetails
        '
        Me.spr115TDDetails.About = "3.0.2004.2005"
        Me.spr115TDDetails.AccessibleDescription = "spr115TDDetails, Sheet1, Row 0, Column 0, "
        Me.spr115TDDetails.BackColor = System.Drawing.Color.Transparent
        Me.spr115TDDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr115TDDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr115TDDetails.Location = New System.Drawing.Point(11, 1061)
        Me.spr115TDDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.spr115TDDetails.Name = "spr115TDDetails"
        Me.spr115TDDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr115TDDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr115TDDetails_Sheet1})
        Me.spr115TDDetails.Size = New System.Drawing.Size(793, 83)
        Me.spr115TDDetails.TabIndex = 32
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr115TDDetails.TextTipAppearance = TipAppearance5
        Me.spr115TDDetails.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr115TDDetails.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'spr115TDDetails_Sheet1
        '
        Me.spr115TDDetails_Sheet1.Reset()
        Me.spr115TDDetails_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spr115TDDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr115TDDetails_Sheet1.ColumnCount = 5
        Me.spr115TDDetails_Sheet1.RowCount = 2
        Me.spr115TDDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of Bank and Branch"
        Me.spr115TDDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "BSR Code"
        Me.spr115TDDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Challan"
        Me.spr115TDDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Date"
        Me.spr115TDDetails_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Amount Deposited"
        Me.spr115TDDetails_Sheet1.Columns.Get(0).CellType = TextCellType7
        Me.spr115TDDetails_Sheet1.Columns.Get(0).Label = "Name of Bank and Branch"
        Me.spr115TDDetails_Sheet1.Columns.Get(0).Width = 194.0!
        TextCellType14.MaxLength = 7
        Me.spr115TDDetails_Sheet1.Columns.Get(1).CellType = TextCellType14
        Me.spr115TDDetails_Sheet1.Columns.Get(1).Label = "BSR Code"
        Me.spr115TDDetails_Sheet1.Columns.Get(1).Width = 84.0!
        TextCellType15.MaxLength = 7
        Me.spr115TDDetails_Sheet1.Columns.Get(2).CellType = TextCellType15
        Me.spr115TDDetails_Sheet1.Columns.Get(2).Label = "Challan"
        Me.spr115TDDetails_Sheet1.Columns.Get(2).Width = 73.0!
        MaskCellType1.Mask = "##/##/####"
        Me.spr115TDDetails_Sheet1.Columns.Get(3).CellType = MaskCellType1
        Me.spr115TDDetails_Sheet1.Columns.Get(3).Label = "Date"
        Me.spr115TDDetails_Sheet1.Columns.Get(3).Width = 103.0!
        NumberCellType18.DecimalPlaces = 0
        NumberCellType18.MaximumValue = 9999999999999.0R
        NumberCellType18.MinimumValue = -9999999999999.0R
        Me.spr115TDDetails_Sheet1.Columns.Get(4).CellType = NumberCellType18
        Me.spr115TDDetails_Sheet1.Columns.Get(4).Label = "Amount Deposited"
        Me.spr115TDDetails_Sheet1.Columns.Get(4).Width = 136.0!
        Me.spr115TDDetails_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr115TDDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'spr115TD
        '
        Me.spr115TD.About = "3.0.2004.2005"
        Me.spr115TD.AccessibleDescription = "spr115TD, Sheet1, Row 0, Column 0, 1. Aggregate Fair Market Value (FMV) of total " & _
    "assets of trust/institution"
        Me.spr115TD.BackColor = System.Drawing.Color.Transparent
        Me.spr115TD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr115TD.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr115TD.Location = New System.Drawing.Point(16, 699)
        Me.spr115TD.Margin = New System.Windows.Forms.Padding(4)
        Me.spr115TD.Name = "spr115TD"
        Me.spr115TD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr115TD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr115TD_Sheet1})
        Me.spr115TD.Size = New System.Drawing.Size(1078, 354)
        Me.spr115TD.TabIndex = 28
        TipAppearance6.BackColor = System.Drawing.SystemColors.Info
        TipAppearance6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance6.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr115TD.TextTipAppearance = TipAppearance6
        Me.spr115TD.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'spr115TD_Sheet1
        '
        Me.spr115TD_Sheet1.Reset()
        Me.spr115TD_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spr115TD_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr115TD_Sheet1.ColumnCount = 2
        Me.spr115TD_Sheet1.RowCount = 14
        Me.spr115TD_Sheet1.Cells.Get(0, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(0, 0).Value = "1. Aggregate Fair Market Value (FMV) of total assets of trust/institution"
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 10000000000000.0R
        NumberCellType1.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(0, 1).CellType = NumberCellType1
        Me.spr115TD_Sheet1.Cells.Get(1, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(1, 0).Value = "2. Less: Total liability of trust/institution"
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 10000000000000.0R
        NumberCellType2.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(1, 1).CellType = NumberCellType2
        Me.spr115TD_Sheet1.Cells.Get(2, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(2, 0).Value = "3. Net value of assets (1 – 2)"
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 10000000000000.0R
        NumberCellType3.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(2, 1).CellType = NumberCellType3
        Me.spr115TD_Sheet1.Cells.Get(2, 1).Formula = "R[-2]C-R[-1]C"
        Me.spr115TD_Sheet1.Cells.Get(2, 1).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(2, 1).Value = 0.0R
        Me.spr115TD_Sheet1.Cells.Get(3, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(3, 0).Value = " 4 (i)  FMV of assets directly acquired out of income referred to in section 10(1)"
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 10000000000000.0R
        NumberCellType4.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(3, 1).CellType = NumberCellType4
        Me.spr115TD_Sheet1.Cells.Get(4, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(4, 0).Value = "  (ii)   FMV of assets acquired during the period from the date of creation or establ" & _
    "ishment to the effective date of registration u/s 12AA, if benefit u/s 11 and 1" & _
    "2 not claimed during the said period"
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 10000000000000.0R
        NumberCellType5.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(4, 1).CellType = NumberCellType5
        Me.spr115TD_Sheet1.Cells.Get(5, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(5, 0).Value = "  (iii)  FMV of assets transferred in accordance with third proviso to section 115TD(" & _
    "2)"
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 10000000000000.0R
        NumberCellType6.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(5, 1).CellType = NumberCellType6
        Me.spr115TD_Sheet1.Cells.Get(6, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(6, 0).Value = "  (iv)  Total (4i + 4ii + 4iii)"
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 10000000000000.0R
        NumberCellType7.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(6, 1).CellType = NumberCellType7
        Me.spr115TD_Sheet1.Cells.Get(6, 1).Formula = "SUM(R[-3]C:R[-1]C)"
        Me.spr115TD_Sheet1.Cells.Get(6, 1).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(6, 1).Value = 0.0R
        Me.spr115TD_Sheet1.Cells.Get(7, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(7, 0).Value = "5. Liability in respect of assets at 4 above"
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.MaximumValue = 10000000000000.0R
        NumberCellType8.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(7, 1).CellType = NumberCellType8
        Me.spr115TD_Sheet1.Cells.Get(8, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(8, 0).Value = "6. Accreted income as per section 115TD [3 – (4 – 5)]"
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.MaximumValue = 10000000000000.0R
        NumberCellType9.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(8, 1).CellType = NumberCellType9
        Me.spr115TD_Sheet1.Cells.Get(8, 1).Formula = "R[-6]C-R[-1]C-RC"
        Me.spr115TD_Sheet1.Cells.Get(9, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(9, 0).Value = "7. Additional income-tax payable u/s 115TD at maximum marginal rate"
        NumberCellType10.DecimalPlaces = 0
        NumberCellType10.MaximumValue = 10000000000000.0R
        NumberCellType10.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(9, 1).CellType = NumberCellType10
        Me.spr115TD_Sheet1.Cells.Get(10, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(10, 0).Value = "8. Interest payable u/s 115TE"
        NumberCellType11.DecimalPlaces = 0
        NumberCellType11.MaximumValue = 10000000000000.0R
        NumberCellType11.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(10, 1).CellType = NumberCellType11
        Me.spr115TD_Sheet1.Cells.Get(11, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(11, 0).Value = "9. Additional income-tax and interest payable"
        NumberCellType12.DecimalPlaces = 0
        NumberCellType12.MaximumValue = 10000000000000.0R
        NumberCellType12.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(11, 1).CellType = NumberCellType12
        Me.spr115TD_Sheet1.Cells.Get(12, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(12, 0).Value = "10. Tax and interest paid"
        NumberCellType13.DecimalPlaces = 0
        NumberCellType13.MaximumValue = 10000000000000.0R
        NumberCellType13.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(12, 1).CellType = NumberCellType13
        Me.spr115TD_Sheet1.Cells.Get(13, 0).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(13, 0).Value = "11. Net payable/refundable (9 – 10)"
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.MaximumValue = 10000000000000.0R
        NumberCellType14.MinimumValue = -10000000000000.0R
        Me.spr115TD_Sheet1.Cells.Get(13, 1).CellType = NumberCellType14
        Me.spr115TD_Sheet1.Cells.Get(13, 1).Formula = "R[-2]C-R[-1]C"
        Me.spr115TD_Sheet1.Cells.Get(13, 1).Locked = True
        Me.spr115TD_Sheet1.Cells.Get(13, 1).Value = 0.0R
        Me.spr115TD_Sheet1.ColumnHeader.Visible = False
        Me.spr115TD_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.spr115TD_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr115TD_Sheet1.Columns.Get(0).Locked = True
        Me.spr115TD_Sheet1.Columns.Get(0).Width = 651.0!
        Me.spr115TD_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr115TD_Sheet1.Columns.Get(1).Width = 151.0!
        Me.spr115TD_Sheet1.RowHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.spr115TD_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr115TD_Sheet1.RowHeader.Visible = False
        Me.spr115TD_Sheet1.Rows.Get(2).Locked = True
        Me.spr115TD_Sheet1.Rows.Get(7).Locked = False
        Me.spr115TD_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(12, 677)
        Me.Label75.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(416, 17)
        Me.Label75.TabIndex = 27
        Me.Label75.Text = "Schedule 115TD- Accreted income under section 115TD"
        '
        'sprET
        '
        Me.sprET.About = "3.0.2004.2005"
        Me.sprET.AccessibleDescription = "sprET, Sheet1, Row 0, Column 0, Whether books of account were maintained?"
        Me.sprET.BackColor = System.Drawing.Color.Transparent
        Me.sprET.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprET.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprET.Location = New System.Drawing.Point(15, 49)
        Me.sprET.Margin = New System.Windows.Forms.Padding(4)
        Me.sprET.Name = "sprET"
        Me.sprET.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprET.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprET_Sheet1})
        Me.sprET.Size = New System.Drawing.Size(917, 379)
        Me.sprET.TabIndex = 64
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprET.TextTipAppearance = TipAppearance2
        Me.sprET.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'sprET_Sheet1
        '
        Me.sprET_Sheet1.Reset()
        Me.sprET_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprET_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprET_Sheet1.ColumnCount = 3
        Me.sprET_Sheet1.RowCount = 14
        Me.sprET_Sheet1.Cells.Get(0, 0).ColumnSpan = 2
        Me.sprET_Sheet1.Cells.Get(0, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(0, 0).Value = "Whether books of account were maintained?"
        Me.sprET_Sheet1.Cells.Get(0, 1).Locked = True
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Items = New String() {"Yes", "No"}
        Me.sprET_Sheet1.Cells.Get(0, 2).CellType = ComboBoxCellType1
        TextCellType10.Multiline = True
        TextCellType10.WordWrap = True
        Me.sprET_Sheet1.Cells.Get(1, 0).CellType = TextCellType10
        Me.sprET_Sheet1.Cells.Get(1, 0).ColumnSpan = 2
        Me.sprET_Sheet1.Cells.Get(1, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(1, 0).Value = "Whether record of each voluntary contribution (including name, address and PAN of the pe" & _
    "rson who has made such contribution along with the mode of contribution) were ma" & _
    "intained?"
        Me.sprET_Sheet1.Cells.Get(1, 1).Locked = True
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Items = New String() {"Yes", "No"}
        Me.sprET_Sheet1.Cells.Get(1, 2).CellType = ComboBoxCellType2
        TextCellType11.Multiline = True
        TextCellType11.WordWrap = True
        Me.sprET_Sheet1.Cells.Get(2, 0).CellType = TextCellType11
        Me.sprET_Sheet1.Cells.Get(2, 0).ColumnSpan = 2
        Me.sprET_Sheet1.Cells.Get(2, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(2, 0).Value = "Whether record of each person (including name, address and PAN of such person) to whom vo" & _
    "luntary contribution has been distributed was maintained?"
        Me.sprET_Sheet1.Cells.Get(2, 1).Locked = True
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.Items = New String() {"Yes", "No"}
        Me.sprET_Sheet1.Cells.Get(2, 2).CellType = ComboBoxCellType3
        Me.sprET_Sheet1.Cells.Get(3, 0).ColumnSpan = 2
        Me.sprET_Sheet1.Cells.Get(3, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(3, 0).Value = "Whether the accounts have been audited?"
        Me.sprET_Sheet1.Cells.Get(3, 1).Locked = True
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType4.Items = New String() {"Yes", "No"}
        Me.sprET_Sheet1.Cells.Get(3, 2).CellType = ComboBoxCellType4
        Me.sprET_Sheet1.Cells.Get(4, 0).ColumnSpan = 2
        Me.sprET_Sheet1.Cells.Get(4, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(4, 0).Value = "If yes, date of audit (DD/MM/YYYY )"
        Me.sprET_Sheet1.Cells.Get(4, 1).Locked = True
        MaskCellType2.Mask = "##/##/####"
        Me.sprET_Sheet1.Cells.Get(4, 2).CellType = MaskCellType2
        TextCellType12.Multiline = True
        TextCellType12.WordWrap = True
        Me.sprET_Sheet1.Cells.Get(5, 0).CellType = TextCellType12
        Me.sprET_Sheet1.Cells.Get(5, 0).ColumnSpan = 2
        Me.sprET_Sheet1.Cells.Get(5, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(5, 0).Value = "Whether the report as per rule 17CA(14) furnished to the Commissioner of Income-tax or D" & _
    "irector of Income-tax?("
        Me.sprET_Sheet1.Cells.Get(5, 1).Locked = True
        ComboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType5.Items = New String() {"Yes", "No"}
        Me.sprET_Sheet1.Cells.Get(5, 2).CellType = ComboBoxCellType5
        Me.sprET_Sheet1.Cells.Get(6, 0).ColumnSpan = 3
        Me.sprET_Sheet1.Cells.Get(6, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(6, 0).Value = "Details of voluntary contribution"
        Me.sprET_Sheet1.Cells.Get(6, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(7, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(7, 0).Value = "i"
        Me.sprET_Sheet1.Cells.Get(7, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(7, 1).Value = "Opening balance as on 1st April"
        Me.sprET_Sheet1.Cells.Get(8, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(8, 0).Value = "ii"
        Me.sprET_Sheet1.Cells.Get(8, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(8, 1).Value = "Voluntary contribution received during the year"
        Me.sprET_Sheet1.Cells.Get(9, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(9, 0).Value = "iii"
        Me.sprET_Sheet1.Cells.Get(9, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(9, 1).Value = "Total (i + ii)"
        Me.sprET_Sheet1.Cells.Get(9, 2).BackColor = System.Drawing.SystemColors.Control
        Me.sprET_Sheet1.Cells.Get(9, 2).Formula = "R[-2]C+R[-1]C"
        Me.sprET_Sheet1.Cells.Get(9, 2).Locked = True
        Me.sprET_Sheet1.Cells.Get(9, 2).Value = 0.0R
        Me.sprET_Sheet1.Cells.Get(10, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(10, 0).Value = "iv"
        Me.sprET_Sheet1.Cells.Get(10, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(10, 1).Value = "Amount distributed to Political parties"
        Me.sprET_Sheet1.Cells.Get(11, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(11, 0).Value = "v"
        Me.sprET_Sheet1.Cells.Get(11, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(11, 1).Value = "Amount spent on managing the affairs of the Trust"
        Me.sprET_Sheet1.Cells.Get(12, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(12, 0).Value = "vi"
        Me.sprET_Sheet1.Cells.Get(12, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(12, 1).Value = "Total (iv + v)"
        Me.sprET_Sheet1.Cells.Get(12, 2).BackColor = System.Drawing.SystemColors.Control
        Me.sprET_Sheet1.Cells.Get(12, 2).Formula = "R[-2]C+R[-1]C"
        Me.sprET_Sheet1.Cells.Get(12, 2).Locked = True
        Me.sprET_Sheet1.Cells.Get(12, 2).Value = 0.0R
        Me.sprET_Sheet1.Cells.Get(13, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(13, 0).Value = "vii"
        Me.sprET_Sheet1.Cells.Get(13, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(13, 1).Value = "Closing balance as on 31st March (iii – vi)"
        Me.sprET_Sheet1.Cells.Get(13, 2).BackColor = System.Drawing.SystemColors.Control
        Me.sprET_Sheet1.Cells.Get(13, 2).Formula = "R[-4]C-R[-1]C"
        Me.sprET_Sheet1.Cells.Get(13, 2).Locked = True
        Me.sprET_Sheet1.Cells.Get(13, 2).Value = 0.0R
        Me.sprET_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprET_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprET_Sheet1.ColumnHeader.Rows.Get(0).Height = 42.0!
        Me.sprET_Sheet1.ColumnHeader.Visible = False
        Me.sprET_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprET_Sheet1.Columns.Get(0).Width = 23.0!
        Me.sprET_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.Transparent
        Me.sprET_Sheet1.Columns.Get(1).Width = 530.0!
        Me.sprET_Sheet1.Columns.Get(2).Width = 96.0!
        Me.sprET_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprET_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprET_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprET_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprET_Sheet1.RowHeader.Visible = False
        Me.sprET_Sheet1.Rows.Get(1).Height = 33.0!
        Me.sprET_Sheet1.Rows.Get(2).Height = 29.0!
        Me.sprET_Sheet1.Rows.Get(5).Height = 18.0!
        Me.sprET_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprET_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprET_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(12, 27)
        Me.Label63.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(223, 17)
        Me.Label63.TabIndex = 65
        Me.Label63.Text = "Schedule ET - Electoral Trust"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(15, 459)
        Me.Label62.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(215, 17)
        Me.Label62.TabIndex = 63
        Me.Label62.Text = "Schedule LA - Political Party"
        '
        'sprSchLA
        '
        Me.sprSchLA.About = "3.0.2004.2005"
        Me.sprSchLA.AccessibleDescription = "sprSchLA, Sheet1, Row 0, Column 0, Whether books of account were maintained?"
        Me.sprSchLA.BackColor = System.Drawing.Color.Transparent
        Me.sprSchLA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchLA.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSchLA.Location = New System.Drawing.Point(16, 485)
        Me.sprSchLA.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchLA.Name = "sprSchLA"
        Me.sprSchLA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchLA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchLA_Sheet1})
        Me.sprSchLA.Size = New System.Drawing.Size(879, 184)
        Me.sprSchLA.TabIndex = 66
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchLA.TextTipAppearance = TipAppearance3
        Me.sprSchLA.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'sprSchLA_Sheet1
        '
        Me.sprSchLA_Sheet1.Reset()
        Me.sprSchLA_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprSchLA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSchLA_Sheet1.ColumnCount = 2
        Me.sprSchLA_Sheet1.RowCount = 6
        Me.sprSchLA_Sheet1.Cells.Get(0, 0).Locked = True
        Me.sprSchLA_Sheet1.Cells.Get(0, 0).Value = "Whether books of account were maintained?"
        ComboBoxCellType6.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType6.Items = New String() {"Yes", "No"}
        Me.sprSchLA_Sheet1.Cells.Get(0, 1).CellType = ComboBoxCellType6
        TextCellType13.Multiline = True
        TextCellType13.WordWrap = True
        Me.sprSchLA_Sheet1.Cells.Get(1, 0).CellType = TextCellType13
        Me.sprSchLA_Sheet1.Cells.Get(1, 0).Locked = True
        Me.sprSchLA_Sheet1.Cells.Get(1, 0).Value = "Whether record of each voluntary contribution in excess of twenty thousand rupees (includ" & _
    "ing name and address of the person who has made such contribution) were maintain" & _
    "ed?"
        ComboBoxCellType7.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType7.Items = New String() {"Yes", "No"}
        Me.sprSchLA_Sheet1.Cells.Get(1, 1).CellType = ComboBoxCellType7
        Me.sprSchLA_Sheet1.Cells.Get(2, 0).Locked = True
        Me.sprSchLA_Sheet1.Cells.Get(2, 0).Value = "Whether the accounts have been audited?"
        ComboBoxCellType8.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType8.Items = New String() {"Yes", "No"}
        Me.sprSchLA_Sheet1.Cells.Get(2, 1).CellType = ComboBoxCellType8
        Me.sprSchLA_Sheet1.Cells.Get(3, 0).Locked = True
        Me.sprSchLA_Sheet1.Cells.Get(3, 0).Value = "If yes, date of audit (DD/MM/YYYY)"
        MaskCellType3.Mask = "##/##/####"
        Me.sprSchLA_Sheet1.Cells.Get(3, 1).CellType = MaskCellType3
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.sprSchLA_Sheet1.Cells.Get(4, 0).CellType = TextCellType1
        Me.sprSchLA_Sheet1.Cells.Get(4, 0).Locked = True
        Me.sprSchLA_Sheet1.Cells.Get(4, 0).Value = "Whether the report under sub-section (3) of section 29C of the Representation of the Peo" & _
    "ple Act, 1951 for the financial year has been submitted?("
        ComboBoxCellType9.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType9.Items = New String() {"Yes", "No"}
        Me.sprSchLA_Sheet1.Cells.Get(4, 1).CellType = ComboBoxCellType9
        Me.sprSchLA_Sheet1.Cells.Get(5, 0).Locked = True
        Me.sprSchLA_Sheet1.Cells.Get(5, 0).Value = "If yes, then date of submission of the report (DD/MM/YYYY)"
        MaskCellType4.Mask = "##/##/####"
        Me.sprSchLA_Sheet1.Cells.Get(5, 1).CellType = MaskCellType4
        Me.sprSchLA_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchLA_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSchLA_Sheet1.ColumnHeader.Rows.Get(0).Height = 42.0!
        Me.sprSchLA_Sheet1.ColumnHeader.Visible = False
        Me.sprSchLA_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprSchLA_Sheet1.Columns.Get(0).Width = 556.0!
        Me.sprSchLA_Sheet1.Columns.Get(1).Width = 94.0!
        Me.sprSchLA_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprSchLA_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprSchLA_Sheet1.RowHeader.Columns.Get(0).Width = 57.0!
        Me.sprSchLA_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchLA_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSchLA_Sheet1.RowHeader.Visible = False
        Me.sprSchLA_Sheet1.Rows.Get(1).Height = 28.0!
        Me.sprSchLA_Sheet1.Rows.Get(4).Height = 35.0!
        Me.sprSchLA_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchLA_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSchLA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'pnlOtherDetails
        '
        Me.pnlOtherDetails.AutoScroll = True
        Me.pnlOtherDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlOtherDetails.Controls.Add(Me.Label91)
        Me.pnlOtherDetails.Controls.Add(Me.cboSecExemptionClaimed)
        Me.pnlOtherDetails.Controls.Add(Me.Label710)
        Me.pnlOtherDetails.Controls.Add(Me.sprDtl)
        Me.pnlOtherDetails.Controls.Add(Me.sprRegApprUnderOthITADtls)
        Me.pnlOtherDetails.Controls.Add(Me.lblRegApprUnderOthITADtls)
        Me.pnlOtherDetails.Controls.Add(Me.lblRegApprUnderITADtls)
        Me.pnlOtherDetails.Controls.Add(Me.sprRegApprUnderITADtls)
        Me.pnlOtherDetails.Controls.Add(Me.Label623)
        Me.pnlOtherDetails.Controls.Add(Me.txtPercntAnyTrade)
        Me.pnlOtherDetails.Controls.Add(Me.Label216)
        Me.pnlOtherDetails.Controls.Add(Me.txtPercntNatOfTrade)
        Me.pnlOtherDetails.Controls.Add(Me.Label67)
        Me.pnlOtherDetails.Controls.Add(Me.sprOtherDetails1)
        Me.pnlOtherDetails.Controls.Add(Me.Label28)
        Me.pnlOtherDetails.Controls.Add(Me.btnImportXML)
        Me.pnlOtherDetails.Controls.Add(Me.cboReturnFurnished)
        Me.pnlOtherDetails.Controls.Add(Me.Label42)
        Me.pnlOtherDetails.Controls.Add(Me.sprProjectDetails)
        Me.pnlOtherDetails.Controls.Add(Me.Label61)
        Me.pnlOtherDetails.Controls.Add(Me.Label53)
        Me.pnlOtherDetails.Controls.Add(Me.sprOtherDetails2)
        Me.pnlOtherDetails.Controls.Add(Me.cboClaimUs10)
        Me.pnlOtherDetails.Controls.Add(Me.cboAggregate)
        Me.pnlOtherDetails.Controls.Add(Me.cboCommercialUs215)
        Me.pnlOtherDetails.Controls.Add(Me.cboCharitable)
        Me.pnlOtherDetails.Controls.Add(Me.Label26)
        Me.pnlOtherDetails.Controls.Add(Me.Label25)
        Me.pnlOtherDetails.Controls.Add(Me.Label24)
        Me.pnlOtherDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlOtherDetails.Location = New System.Drawing.Point(0, 0)
        Me.pnlOtherDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlOtherDetails.Name = "pnlOtherDetails"
        Me.pnlOtherDetails.Size = New System.Drawing.Size(1363, 825)
        Me.pnlOtherDetails.TabIndex = 5
        '
        'Label91
        '
        Me.Label91.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.Label91.Location = New System.Drawing.Point(615, 7)
        Me.Label91.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(55, 42)
        Me.Label91.TabIndex = 389
        Me.Label91.Text = resources.GetString("Label91.Text")
        Me.Label91.Visible = False
        '
        'cboSecExemptionClaimed
        '
        Me.cboSecExemptionClaimed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSecExemptionClaimed.DropDownWidth = 275
        Me.cboSecExemptionClaimed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSecExemptionClaimed.FormattingEnabled = True
        Me.cboSecExemptionClaimed.Location = New System.Drawing.Point(396, 44)
        Me.cboSecExemptionClaimed.Margin = New System.Windows.Forms.Padding(4)
        Me.cboSecExemptionClaimed.Name = "cboSecExemptionClaimed"
        Me.cboSecExemptionClaimed.Size = New System.Drawing.Size(208, 25)
        Me.cboSecExemptionClaimed.TabIndex = 388
        '
        'Label710
        '
        Me.Label710.AutoSize = True
        Me.Label710.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label710.ForeColor = System.Drawing.Color.Red
        Me.Label710.Location = New System.Drawing.Point(31, 47)
        Me.Label710.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label710.Name = "Label710"
        Me.Label710.Size = New System.Drawing.Size(337, 17)
        Me.Label710.TabIndex = 387
        Me.Label710.Text = "Section under which the exemption is claimed"
        '
        'sprDtl
        '
        Me.sprDtl.About = "3.0.2004.2005"
        Me.sprDtl.AccessibleDescription = "sprDtl, Sheet1, Row 0, Column 0, "
        Me.sprDtl.BackColor = System.Drawing.Color.Transparent
        Me.sprDtl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDtl.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDtl.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDtl.Location = New System.Drawing.Point(29, 538)
        Me.sprDtl.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDtl.Name = "sprDtl"
        Me.sprDtl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDtl.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDtl_Sheet1})
        Me.sprDtl.Size = New System.Drawing.Size(1213, 457)
        Me.sprDtl.TabIndex = 1
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDtl.TextTipAppearance = TipAppearance4
        Me.sprDtl.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'sprDtl_Sheet1
        '
        Me.sprDtl_Sheet1.Reset()
        Me.sprDtl_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprDtl_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDtl_Sheet1.ColumnCount = 3
        Me.sprDtl_Sheet1.RowCount = 32
        Me.sprDtl_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprDtl_Sheet1.Cells.Get(0, 0).Value = "C"
        Me.sprDtl_Sheet1.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprDtl_Sheet1.Cells.Get(0, 1).Locked = True
        Me.sprDtl_Sheet1.Cells.Get(0, 1).Value = "i)  Whether Registered u/s 12A/12AA?"
        ComboBoxCellType10.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType10.Items = New String() {"Yes", "No"}
        Me.sprDtl_Sheet1.Cells.Get(0, 2).CellType = ComboBoxCellType10
        Me.sprDtl_Sheet1.Cells.Get(1, 1).Locked = True
        Me.sprDtl_Sheet1.Cells.Get(1, 1).Value = "ii)  If yes, then enter Registration No. (25 Character)"
        TextCellType16.Multiline = True
        TextCellType16.WordWrap = True
        Me.sprDtl_Sheet1.Cells.Get(1, 2).CellType = TextCellType16
        Me.sprDtl_Sheet1.Cells.Get(2, 1).Locked = True
        Me.sprDtl_Sheet1.Cells.Get(2, 1).Value = "iii)  Commissioner/Director of Income-tax (Exemptions) who granted registration"
        TextCellType17.Multiline = True
        TextCellType17.WordWrap = True
        Me.sprDtl_Sheet1.Cells.Get(2, 2).CellType = TextCellType17
        Me.sprDtl_Sheet1.Cells.Get(3, 1).Locked = True
        Me.sprDtl_Sheet1.Cells.Get(3, 1).Value = "iv)  Date of Registration (DD/MM/YYYY)"
        MaskCellType5.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType5.Mask = "##/##/####"
        Me.sprDtl_Sheet1.Cells.Get(3, 2).CellType = MaskCellType5
        Me.sprDtl_Sheet1.Cells.Get(4, 1).Locked = True
        Me.sprDtl_Sheet1.Cells.Get(4, 1).Value = "v)  Whether activity is "
        ComboBoxCellType11.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType11.Items = New String() {"charitable", "religious", "both"}
        Me.sprDtl_Sheet1.Cells.Get(4, 2).CellType = ComboBoxCellType11
        Me.sprDtl_Sheet1.Cells.Get(5, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprDtl_Sheet1.Cells.Get(5, 0).Value = "D"
        Me.sprDtl_Sheet1.Cells.Get(5, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprDtl_Sheet1.Cells.Get(5, 1).Locked = True
        Me.sprDtl_Sheet1.Cells.Get(5, 1).Value = "i)  Whether approval obtained under section 35?"
        ComboBoxCellType12.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType12.Items = New String() {"Yes", "No"}
        Me.sprDtl_Sheet1.Cells.Get(5, 2).CellType = ComboBoxCellType12
        Me.sprDtl_Sheet1.Cells.Get(6, 1).Locked = True
        Me.sprDtl_Sheet1.Cells.Get(6, 1).Value = "ii)  If yes, then enter Registration No. (upto 25 Character)"
        TextCellType18.MaxLength = 25
        TextCellType18.Multiline = True
        TextCellType18.WordWrap = True
        Me.sprDtl_Sheet1.Cells.Get(6, 2).CellType = TextCellType18
        Me.sprDtl_Sheet1.Cells.Get(7, 1).Locked = True
        Me.sprDtl_Sheet1.Cells.Get(7, 1).Value = "iii)  Date of Approval (DD/MM/YYYY)"
        MaskCellType6.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType6.Mask = "##/##/####"
        Me.sprDtl_Sheet1.Cells.Get(7, 2).CellType = MaskCellType6
        Me.sprDtl_Sheet1.Cells.Get(8, 1).Locked = True
        Me.sprDtl_Sheet1.Cells.Get(8, 1).Value = "iv)  Approving Authority (25 Character)"
        TextCellType19.Multiline = True
        TextCellType19.WordWrap = True
        Me.sprDtl_Sheet1.Cells.Get(8, 2).CellType = TextCellType19
        Me.sprDtl_Sheet1.Cells.Get(9, 1).Locked = True
        Me.sprDtl_Sheet1.Cells.Get(9, 1).Value = "v)  Whether research is"
        ComboBoxCellType13.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType13.Items = New String() {"Scientific", "Social Science", "Statistical"}
        Me.sprDtl_Sheet1.Cells.Get(9, 2).CellType = ComboBoxCellType13
        Me.sprDtl_Sheet1.Cells.Get(10, 1).Locked = True
        Me.sprDtl_Sheet1.Cells.Get(10, 1).Value = "vi)  In case of business activity in research,"
        ComboBoxCellType14.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType14.Items = New String() {"Incidental", "Not incidental"}
        Me.sprDtl_Sheet1.Cells.Get(10, 2).CellType = ComboBoxCellType14
        Me.sprDtl_Sheet1.Cells.Get(11, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprDtl_Sheet1.Cells.Get(11, 0).Value = "E"
        Me.sprDtl_Sheet1.Cells.Get(11, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprDtl_Sheet1.Cells.Get(11, 1).Locked = True
        Me.sprDtl_Sheet1.Cells.Get(11, 1).Value = "Whether approval obtained u/s 80G?"
        ComboBoxCellType15.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType15.Items = New String() {"Yes", "No"}
        Me.sprDtl_Sheet1.Cells.Get(11, 2).CellType = ComboBoxCellType15
        Me.sprDtl_Sheet1.Cells.Get(12, 1).Locked = True
        Me.sprDtl_Sheet1.Cells.Get(12, 1).Value = "If yes, then enter Approval No. (25 Character)"
        TextCellType21.Multiline = True
        TextCellType21.WordWrap = True
        Me.sprDtl_Sheet1.Cells.Get(12, 2).CellType = TextCellType21
        Me.sprDtl_Sheet1.Cells.Get(13, 1).Locked = True
        Me.sprDtl_Sheet1.Cells.Get(13, 1).Value = "Date of Approval (DD/MM/YYYY)"
        MaskCellType7.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType7.Mask = "##/##/####"
        Me.sprDtl_Sheet1.Cells.Get(13, 2).CellType = MaskCellType7
        Me.sprDtl_Sheet1.Cells.Get(14, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprDtl_Sheet1.Cells.Get(14, 0).Value = "F"
        TextCellType20.Multiline = True
        TextCellType20.WordWrap = True
        Me.sprDtl_Sheet1.Cells.Get(14, 1).CellType = TextCellType20
        Me.sprDtl_Sheet1.Cells.Get(14, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprDtl_Sheet1.Cells.Get(14, 1).Locked = True
    End Sub

End Class
