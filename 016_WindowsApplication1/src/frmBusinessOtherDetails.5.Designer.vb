Partial Class frmBusinessOtherDetails
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBusinessOtherDetails))
        Dim TipAppearance48 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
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
        Dim TipAppearance49 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType7 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType20 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType21 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance50 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType8 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType3 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType22 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType23 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 411)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(853, 18)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Details of tax on distributed income of a domestic company on buy back of shares," &
    " not listed on stock exchange"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(21, 655)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(208, 18)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Details of Payment of BBS"
        '
        'chkDDTAuto
        '
        Me.chkDDTAuto.AutoSize = True
        Me.chkDDTAuto.Checked = True
        Me.chkDDTAuto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDDTAuto.Location = New System.Drawing.Point(411, 2)
        Me.chkDDTAuto.Margin = New System.Windows.Forms.Padding(4)
        Me.chkDDTAuto.Name = "chkDDTAuto"
        Me.chkDDTAuto.Size = New System.Drawing.Size(148, 24)
        Me.chkDDTAuto.TabIndex = 14
        Me.chkDDTAuto.Text = "AutoCalculation"
        Me.chkDDTAuto.UseVisualStyleBackColor = True
        '
        'sprBBSDetails
        '
        Me.sprBBSDetails.About = "3.0.2004.2005"
        Me.sprBBSDetails.AccessibleDescription = "sprBBSDetails, Sheet1, Row 0, Column 0, "
        Me.sprBBSDetails.BackColor = System.Drawing.Color.Transparent
        Me.sprBBSDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprBBSDetails.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprBBSDetails.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprBBSDetails.EditModeReplace = True
        Me.sprBBSDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprBBSDetails.Location = New System.Drawing.Point(4, 433)
        Me.sprBBSDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.sprBBSDetails.Name = "sprBBSDetails"
        Me.sprBBSDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprBBSDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBBSDetails_Sheet1})
        Me.sprBBSDetails.Size = New System.Drawing.Size(1317, 220)
        Me.sprBBSDetails.TabIndex = 10
        TipAppearance48.BackColor = System.Drawing.SystemColors.Info
        TipAppearance48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance48.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprBBSDetails.TextTipAppearance = TipAppearance48
        '
        'sprBBSDetails_Sheet1
        '
        Me.sprBBSDetails_Sheet1.Reset()
        Me.sprBBSDetails_Sheet1.SheetName = "Sheet1"
        Me.sprBBSDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprBBSDetails_Sheet1.ColumnCount = 12
        Me.sprBBSDetails_Sheet1.ColumnHeader.RowCount = 3
        Me.sprBBSDetails_Sheet1.RowCount = 5
        Me.sprBBSDetails_Sheet1.Cells.Get(0, 7).BackColor = System.Drawing.Color.Transparent
        Me.sprBBSDetails_Sheet1.Cells.Get(1, 7).BackColor = System.Drawing.Color.Transparent
        Me.sprBBSDetails_Sheet1.Cells.Get(2, 7).BackColor = System.Drawing.Color.Transparent
        Me.sprBBSDetails_Sheet1.Cells.Get(3, 7).BackColor = System.Drawing.Color.Transparent
        Me.sprBBSDetails_Sheet1.Cells.Get(4, 7).BackColor = System.Drawing.Color.Transparent
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Date of payments of any considerations to the shareholder on buy back of share"
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).RowSpan = 2
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount of consideration paid by the company on buy-back of shares"
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).RowSpan = 2
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Amount received by the company for issue of such shares"
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).RowSpan = 2
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Distributed Income of the company (B-C)"
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(0, 4).ColumnSpan = 4
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Tax payable on distributed income"
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "PAN"
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(0, 8).RowSpan = 2
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Interest Payable u/s 115QB"
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(0, 9).RowSpan = 2
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Additional income-tax +    Interest payable     (I + J)"
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(0, 10).RowSpan = 2
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Tax and Interest Paid"
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(0, 11).RowSpan = 2
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Net tax payable /or Refundable K-L"
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "Interim Rate"
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "Additional Income- tax@20% payable u/s 115-QA on E"
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "Surcharge on  F"
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "Education Cess on  (F + G)"
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = "Total tax payable  (F + G + H)"
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(2, 0).Value = "A"
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(2, 1).Value = "B"
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(2, 2).Value = "C"
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(2, 3).Value = "E"
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(2, 4).Value = "F"
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(2, 5).Value = "G"
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(2, 6).Value = "H"
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(2, 7).Value = "I"
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(2, 8).Value = "J"
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(2, 9).Value = "K"
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(2, 10).Value = "L"
        Me.sprBBSDetails_Sheet1.ColumnHeader.Cells.Get(2, 11).Value = "M"
        Me.sprBBSDetails_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprBBSDetails_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprBBSDetails_Sheet1.ColumnHeader.Rows.Get(1).Height = 58.0!
        Me.sprBBSDetails_Sheet1.ColumnHeader.Rows.Get(2).Height = 17.0!
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "##/##/####"
        Me.sprBBSDetails_Sheet1.Columns.Get(0).CellType = MaskCellType1
        Me.sprBBSDetails_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBBSDetails_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBBSDetails_Sheet1.Columns.Get(0).Width = 118.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.FixedPoint = False
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -99999999999999.0R
        Me.sprBBSDetails_Sheet1.Columns.Get(1).CellType = NumberCellType1
        Me.sprBBSDetails_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBBSDetails_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBBSDetails_Sheet1.Columns.Get(1).Width = 120.0!
        NumberCellType2.FixedPoint = False
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        Me.sprBBSDetails_Sheet1.Columns.Get(2).CellType = NumberCellType2
        Me.sprBBSDetails_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBBSDetails_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBBSDetails_Sheet1.Columns.Get(2).Locked = False
        Me.sprBBSDetails_Sheet1.Columns.Get(2).Width = 99.0!
        Me.sprBBSDetails_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.Transparent
        NumberCellType3.FixedPoint = False
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        Me.sprBBSDetails_Sheet1.Columns.Get(3).CellType = NumberCellType3
        Me.sprBBSDetails_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBBSDetails_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBBSDetails_Sheet1.Columns.Get(3).Label = "E"
        Me.sprBBSDetails_Sheet1.Columns.Get(3).Locked = True
        Me.sprBBSDetails_Sheet1.Columns.Get(3).Width = 82.0!
        NumberCellType4.FixedPoint = False
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999999.0R
        Me.sprBBSDetails_Sheet1.Columns.Get(4).CellType = NumberCellType4
        Me.sprBBSDetails_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBBSDetails_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBBSDetails_Sheet1.Columns.Get(4).Label = "F"
        Me.sprBBSDetails_Sheet1.Columns.Get(4).Width = 138.0!
        NumberCellType5.FixedPoint = False
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = -99999999999999.0R
        Me.sprBBSDetails_Sheet1.Columns.Get(5).CellType = NumberCellType5
        Me.sprBBSDetails_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBBSDetails_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBBSDetails_Sheet1.Columns.Get(5).Label = "G"
        Me.sprBBSDetails_Sheet1.Columns.Get(5).Width = 75.0!
        NumberCellType6.FixedPoint = False
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = -99999999999999.0R
        Me.sprBBSDetails_Sheet1.Columns.Get(6).CellType = NumberCellType6
        Me.sprBBSDetails_Sheet1.Columns.Get(6).Label = "H"
        Me.sprBBSDetails_Sheet1.Columns.Get(6).Width = 92.0!
        Me.sprBBSDetails_Sheet1.Columns.Get(7).BackColor = System.Drawing.Color.Transparent
        NumberCellType7.FixedPoint = False
        NumberCellType7.MaximumValue = 99999999999999.0R
        NumberCellType7.MinimumValue = -99999999999999.0R
        Me.sprBBSDetails_Sheet1.Columns.Get(7).CellType = NumberCellType7
        Me.sprBBSDetails_Sheet1.Columns.Get(7).Label = "I"
        Me.sprBBSDetails_Sheet1.Columns.Get(7).Locked = True
        Me.sprBBSDetails_Sheet1.Columns.Get(7).Width = 105.0!
        NumberCellType8.FixedPoint = False
        NumberCellType8.MaximumValue = 99999999999999.0R
        NumberCellType8.MinimumValue = -99999999999999.0R
        Me.sprBBSDetails_Sheet1.Columns.Get(8).CellType = NumberCellType8
        Me.sprBBSDetails_Sheet1.Columns.Get(8).Label = "J"
        Me.sprBBSDetails_Sheet1.Columns.Get(8).Width = 77.0!
        Me.sprBBSDetails_Sheet1.Columns.Get(9).BackColor = System.Drawing.Color.Transparent
        NumberCellType9.FixedPoint = False
        NumberCellType9.MaximumValue = 99999999999999.0R
        NumberCellType9.MinimumValue = -99999999999999.0R
        Me.sprBBSDetails_Sheet1.Columns.Get(9).CellType = NumberCellType9
        Me.sprBBSDetails_Sheet1.Columns.Get(9).Label = "K"
        Me.sprBBSDetails_Sheet1.Columns.Get(9).Locked = True
        Me.sprBBSDetails_Sheet1.Columns.Get(9).Width = 109.0!
        NumberCellType10.FixedPoint = False
        NumberCellType10.MaximumValue = 99999999999999.0R
        NumberCellType10.MinimumValue = -99999999999999.0R
        Me.sprBBSDetails_Sheet1.Columns.Get(10).CellType = NumberCellType10
        Me.sprBBSDetails_Sheet1.Columns.Get(10).Label = "L"
        Me.sprBBSDetails_Sheet1.Columns.Get(10).Width = 86.0!
        Me.sprBBSDetails_Sheet1.Columns.Get(11).BackColor = System.Drawing.Color.Transparent
        NumberCellType11.FixedPoint = False
        NumberCellType11.MaximumValue = 99999999999999.0R
        NumberCellType11.MinimumValue = -99999999999999.0R
        Me.sprBBSDetails_Sheet1.Columns.Get(11).CellType = NumberCellType11
        Me.sprBBSDetails_Sheet1.Columns.Get(11).Label = "M"
        Me.sprBBSDetails_Sheet1.Columns.Get(11).Locked = True
        Me.sprBBSDetails_Sheet1.Columns.Get(11).Width = 89.0!
        Me.sprBBSDetails_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprBBSDetails_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprBBSDetails_Sheet1.RowHeader.Columns.Get(0).Width = 33.0!
        Me.sprBBSDetails_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprBBSDetails_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        CType(Me.sprBBSDetails_Sheet1.Rows.Default, FarPoint.Win.Spread.Row).Height = 18.0!
        Me.sprBBSDetails_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprBBSDetails_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprBBSDetails_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'lblDDTDetails
        '
        Me.lblDDTDetails.AutoSize = True
        Me.lblDDTDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDDTDetails.Location = New System.Drawing.Point(9, 7)
        Me.lblDDTDetails.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDDTDetails.Name = "lblDDTDetails"
        Me.lblDDTDetails.Size = New System.Drawing.Size(272, 18)
        Me.lblDDTDetails.TabIndex = 7
        Me.lblDDTDetails.Text = "Details of Dividend Distribution Tax"
        '
        'sprDDTDetails
        '
        Me.sprDDTDetails.About = "3.0.2004.2005"
        Me.sprDDTDetails.AccessibleDescription = "sprDDTDetails, Sheet1, Row 0, Column 0, "
        Me.sprDDTDetails.BackColor = System.Drawing.Color.Transparent
        Me.sprDDTDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDDTDetails.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDDTDetails.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprDDTDetails.EditModeReplace = True
        Me.sprDDTDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprDDTDetails.Location = New System.Drawing.Point(13, 31)
        Me.sprDDTDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDDTDetails.Name = "sprDDTDetails"
        Me.sprDDTDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDDTDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDDTDetails_Sheet1})
        Me.sprDDTDetails.Size = New System.Drawing.Size(1307, 219)
        Me.sprDDTDetails.TabIndex = 2
        TipAppearance49.BackColor = System.Drawing.SystemColors.Info
        TipAppearance49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance49.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDDTDetails.TextTipAppearance = TipAppearance49
        '
        'sprDDTDetails_Sheet1
        '
        Me.sprDDTDetails_Sheet1.Reset()
        Me.sprDDTDetails_Sheet1.SheetName = "Sheet1"
        Me.sprDDTDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDDTDetails_Sheet1.ColumnCount = 13
        Me.sprDDTDetails_Sheet1.ColumnHeader.RowCount = 3
        Me.sprDDTDetails_Sheet1.RowCount = 5
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 3
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Section Under which dividend is being declared"
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).RowSpan = 2
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Date of declaration of distribution or payment of any dividend profits of domesti" & _
    "c companies"
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).RowSpan = 2
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Rate of dividend, declared, distributed or paid"
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).RowSpan = 2
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Amount of any dividend declared, distributed or paid"
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(0, 4).RowSpan = 2
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Amount of reduction as per section 115-O(1A)"
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(0, 5).ColumnSpan = 4
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Tax payable on dividend declared, distributed or paid"
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(0, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "PAN"
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(0, 9).RowSpan = 2
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Interest Payable u/s 115P"
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(0, 10).RowSpan = 2
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Additional income-tax +    Interest payable     (I + J)"
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(0, 11).RowSpan = 2
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Tax And Interest Paid"
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(0, 12).RowSpan = 2
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "Net tax payable/or Refundable (K-L)"
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "Additional Income- tax payable u/s 115-O (C-D)"
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "Surcharge on  F"
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = "Education Cess on  (F + G)"
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(1, 8).Value = "Total tax payable  (F + G + H)"
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(2, 1).Value = "A"
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(2, 2).Value = "B"
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(2, 3).Value = "C"
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(2, 4).Value = "D"
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(2, 5).Value = "F"
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(2, 6).Value = "G"
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(2, 7).Value = "H"
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(2, 8).Value = "I"
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(2, 9).Value = "J"
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(2, 10).Value = "K"
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(2, 11).Value = "L"
        Me.sprDDTDetails_Sheet1.ColumnHeader.Cells.Get(2, 12).Value = "M"
        Me.sprDDTDetails_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDDTDetails_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDDTDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 22.0!
        Me.sprDDTDetails_Sheet1.ColumnHeader.Rows.Get(1).Height = 55.0!
        Me.sprDDTDetails_Sheet1.ColumnHeader.Rows.Get(2).Height = 18.0!
        ComboBoxCellType7.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        ComboBoxCellType7.Items = New String() {"2(22)(a)", "2(22)(b)", "2(22)(c)", "2(22)(d)", "2(22)(e)", "OTH"}
        Me.sprDDTDetails_Sheet1.Columns.Get(0).CellType = ComboBoxCellType7
        Me.sprDDTDetails_Sheet1.Columns.Get(0).Width = 94.0!
        MaskCellType2.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType2.Mask = "##/##/####"
        Me.sprDDTDetails_Sheet1.Columns.Get(1).CellType = MaskCellType2
        Me.sprDDTDetails_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDDTDetails_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprDDTDetails_Sheet1.Columns.Get(1).Label = "A"
        Me.sprDDTDetails_Sheet1.Columns.Get(1).Width = 128.0!
        TextCellType9.WordWrap = True
        Me.sprDDTDetails_Sheet1.Columns.Get(2).CellType = TextCellType9
        Me.sprDDTDetails_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprDDTDetails_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprDDTDetails_Sheet1.Columns.Get(2).Label = "B"
        Me.sprDDTDetails_Sheet1.Columns.Get(2).Width = 69.0!
        NumberCellType13.DecimalPlaces = 0
        NumberCellType13.MaximumValue = 99999999999999.0R
        NumberCellType13.MinimumValue = -99999999999999.0R
        Me.sprDDTDetails_Sheet1.Columns.Get(3).CellType = NumberCellType13
        Me.sprDDTDetails_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprDDTDetails_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprDDTDetails_Sheet1.Columns.Get(3).Label = "C"
        Me.sprDDTDetails_Sheet1.Columns.Get(3).Width = 89.0!
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.MaximumValue = 99999999999999.0R
        NumberCellType14.MinimumValue = -99999999999999.0R
        Me.sprDDTDetails_Sheet1.Columns.Get(4).CellType = NumberCellType14
        Me.sprDDTDetails_Sheet1.Columns.Get(4).Label = "D"
        Me.sprDDTDetails_Sheet1.Columns.Get(4).Width = 86.0!
        Me.sprDDTDetails_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.Transparent
        NumberCellType15.DecimalPlaces = 0
        NumberCellType15.MaximumValue = 99999999999999.0R
        NumberCellType15.MinimumValue = -99999999999999.0R
        Me.sprDDTDetails_Sheet1.Columns.Get(5).CellType = NumberCellType15
        Me.sprDDTDetails_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprDDTDetails_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprDDTDetails_Sheet1.Columns.Get(5).Locked = False
        Me.sprDDTDetails_Sheet1.Columns.Get(5).Width = 134.0!
        NumberCellType16.DecimalPlaces = 0
        NumberCellType16.MaximumValue = 99999999999999.0R
        NumberCellType16.MinimumValue = -99999999999999.0R
        Me.sprDDTDetails_Sheet1.Columns.Get(6).CellType = NumberCellType16
        Me.sprDDTDetails_Sheet1.Columns.Get(6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprDDTDetails_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprDDTDetails_Sheet1.Columns.Get(6).Width = 80.0!
        NumberCellType17.DecimalPlaces = 0
        NumberCellType17.MaximumValue = 99999999999999.0R
        NumberCellType17.MinimumValue = -99999999999999.0R
        Me.sprDDTDetails_Sheet1.Columns.Get(7).CellType = NumberCellType17
        Me.sprDDTDetails_Sheet1.Columns.Get(7).Width = 88.0!
        Me.sprDDTDetails_Sheet1.Columns.Get(8).BackColor = System.Drawing.Color.Transparent
        NumberCellType18.DecimalPlaces = 0
        NumberCellType18.MaximumValue = 99999999999999.0R
        NumberCellType18.MinimumValue = -99999999999999.0R
        Me.sprDDTDetails_Sheet1.Columns.Get(8).CellType = NumberCellType18
        Me.sprDDTDetails_Sheet1.Columns.Get(8).Locked = False
        Me.sprDDTDetails_Sheet1.Columns.Get(8).Width = 92.0!
        NumberCellType19.DecimalPlaces = 0
        NumberCellType19.MaximumValue = 99999999999999.0R
        NumberCellType19.MinimumValue = -99999999999999.0R
        Me.sprDDTDetails_Sheet1.Columns.Get(9).CellType = NumberCellType19
        Me.sprDDTDetails_Sheet1.Columns.Get(9).Width = 66.0!
        Me.sprDDTDetails_Sheet1.Columns.Get(10).BackColor = System.Drawing.Color.Transparent
        NumberCellType20.DecimalPlaces = 0
        NumberCellType20.MaximumValue = 99999999999999.0R
        NumberCellType20.MinimumValue = -99999999999999.0R
        Me.sprDDTDetails_Sheet1.Columns.Get(10).CellType = NumberCellType20
        Me.sprDDTDetails_Sheet1.Columns.Get(10).Locked = False
        Me.sprDDTDetails_Sheet1.Columns.Get(10).Width = 125.0!
        NumberCellType21.DecimalPlaces = 0
        NumberCellType21.MaximumValue = 99999999999999.0R
        NumberCellType21.MinimumValue = -99999999999999.0R
        Me.sprDDTDetails_Sheet1.Columns.Get(11).CellType = NumberCellType21
        Me.sprDDTDetails_Sheet1.Columns.Get(11).Width = 74.0!
        Me.sprDDTDetails_Sheet1.Columns.Get(12).BackColor = System.Drawing.Color.Transparent
        NumberCellType12.DecimalPlaces = 0
        NumberCellType12.MaximumValue = 99999999999999.0R
        NumberCellType12.MinimumValue = -99999999999999.0R
        Me.sprDDTDetails_Sheet1.Columns.Get(12).CellType = NumberCellType12
        Me.sprDDTDetails_Sheet1.Columns.Get(12).Locked = False
        Me.sprDDTDetails_Sheet1.Columns.Get(12).Width = 121.0!
        Me.sprDDTDetails_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprDDTDetails_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprDDTDetails_Sheet1.RowHeader.Columns.Get(0).Width = 31.0!
        Me.sprDDTDetails_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDDTDetails_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        CType(Me.sprDDTDetails_Sheet1.Rows.Default, FarPoint.Win.Spread.Row).Height = 18.0!
        Me.sprDDTDetails_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDDTDetails_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDDTDetails_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprDDTDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'lblDDTPayment
        '
        Me.lblDDTPayment.AutoSize = True
        Me.lblDDTPayment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDDTPayment.Location = New System.Drawing.Point(4, 257)
        Me.lblDDTPayment.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDDTPayment.Name = "lblDDTPayment"
        Me.lblDDTPayment.Size = New System.Drawing.Size(362, 18)
        Me.lblDDTPayment.TabIndex = 8
        Me.lblDDTPayment.Text = "Details of Payment of Dividend Distribution Tax"
        '
        'sprDDTPaymentDetails
        '
        Me.sprDDTPaymentDetails.About = "3.0.2004.2005"
        Me.sprDDTPaymentDetails.AccessibleDescription = "sprDDTPaymentDetails, Sheet1, Row 0, Column 0, "
        Me.sprDDTPaymentDetails.BackColor = System.Drawing.Color.Transparent
        Me.sprDDTPaymentDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDDTPaymentDetails.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDDTPaymentDetails.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprDDTPaymentDetails.EditModeReplace = True
        Me.sprDDTPaymentDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprDDTPaymentDetails.Location = New System.Drawing.Point(8, 283)
        Me.sprDDTPaymentDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDDTPaymentDetails.Name = "sprDDTPaymentDetails"
        Me.sprDDTPaymentDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDDTPaymentDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDDTPaymentDetails_Sheet1})
        Me.sprDDTPaymentDetails.Size = New System.Drawing.Size(1313, 124)
        Me.sprDDTPaymentDetails.TabIndex = 9
        TipAppearance50.BackColor = System.Drawing.SystemColors.Info
        TipAppearance50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance50.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDDTPaymentDetails.TextTipAppearance = TipAppearance50
        '
        'sprDDTPaymentDetails_Sheet1
        '
        Me.sprDDTPaymentDetails_Sheet1.Reset()
        Me.sprDDTPaymentDetails_Sheet1.SheetName = "Sheet1"
        Me.sprDDTPaymentDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDDTPaymentDetails_Sheet1.ColumnCount = 7
        Me.sprDDTPaymentDetails_Sheet1.RowCount = 5
        Me.sprDDTPaymentDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Row No of Dividend Sheet"
        Me.sprDDTPaymentDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprDDTPaymentDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Name of Bank"
        Me.sprDDTPaymentDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprDDTPaymentDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Bank Branch"
        Me.sprDDTPaymentDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprDDTPaymentDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "BSR Code"
        Me.sprDDTPaymentDetails_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprDDTPaymentDetails_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Date of Deposit"
        Me.sprDDTPaymentDetails_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprDDTPaymentDetails_Sheet1.ColumnHeader.Cells.Get(0, 5).ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprDDTPaymentDetails_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Serial No. of challan"
        Me.sprDDTPaymentDetails_Sheet1.ColumnHeader.Cells.Get(0, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprDDTPaymentDetails_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Amount"
        Me.sprDDTPaymentDetails_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDDTPaymentDetails_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDDTPaymentDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 29.0!
        ComboBoxCellType8.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        ComboBoxCellType8.Editable = True
        Me.sprDDTPaymentDetails_Sheet1.Columns.Get(0).CellType = ComboBoxCellType8
        Me.sprDDTPaymentDetails_Sheet1.Columns.Get(0).Label = "Row No of Dividend Sheet"
        Me.sprDDTPaymentDetails_Sheet1.Columns.Get(0).Width = 115.0!
        TextCellType10.MaxLength = 500
        TextCellType10.WordWrap = True
        Me.sprDDTPaymentDetails_Sheet1.Columns.Get(1).CellType = TextCellType10
        Me.sprDDTPaymentDetails_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDDTPaymentDetails_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprDDTPaymentDetails_Sheet1.Columns.Get(1).Label = "Name of Bank"
        Me.sprDDTPaymentDetails_Sheet1.Columns.Get(1).Width = 162.0!
        TextCellType11.WordWrap = True
        Me.sprDDTPaymentDetails_Sheet1.Columns.Get(2).CellType = TextCellType11
        Me.sprDDTPaymentDetails_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprDDTPaymentDetails_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprDDTPaymentDetails_Sheet1.Columns.Get(2).Label = "Bank Branch"
        Me.sprDDTPaymentDetails_Sheet1.Columns.Get(2).Width = 174.0!
        TextCellType12.MaxLength = 7
        Me.sprDDTPaymentDetails_Sheet1.Columns.Get(3).CellType = TextCellType12
        Me.sprDDTPaymentDetails_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprDDTPaymentDetails_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprDDTPaymentDetails_Sheet1.Columns.Get(3).Label = "BSR Code"
        Me.sprDDTPaymentDetails_Sheet1.Columns.Get(3).Locked = False
        Me.sprDDTPaymentDetails_Sheet1.Columns.Get(3).Width = 85.0!
        MaskCellType3.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType3.Mask = "##/##/####"
        Me.sprDDTPaymentDetails_Sheet1.Columns.Get(4).CellType = MaskCellType3
        Me.sprDDTPaymentDetails_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprDDTPaymentDetails_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprDDTPaymentDetails_Sheet1.Columns.Get(4).Label = "Date of Deposit"
        Me.sprDDTPaymentDetails_Sheet1.Columns.Get(4).Width = 101.0!
        NumberCellType22.DecimalPlaces = 0
        NumberCellType22.MaximumValue = 99999999999999.0R
        NumberCellType22.MinimumValue = -99999999999999.0R
        Me.sprDDTPaymentDetails_Sheet1.Columns.Get(5).CellType = NumberCellType22
        Me.sprDDTPaymentDetails_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprDDTPaymentDetails_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprDDTPaymentDetails_Sheet1.Columns.Get(5).Label = "Serial No. of challan"
        Me.sprDDTPaymentDetails_Sheet1.Columns.Get(5).Width = 123.0!
        NumberCellType23.DecimalPlaces = 0
        NumberCellType23.MaximumValue = 99999999999999.0R
        NumberCellType23.MinimumValue = -99999999999999.0R
        Me.sprDDTPaymentDetails_Sheet1.Columns.Get(6).CellType = NumberCellType23
        Me.sprDDTPaymentDetails_Sheet1.Columns.Get(6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprDDTPaymentDetails_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprDDTPaymentDetails_Sheet1.Columns.Get(6).Label = "Amount"
        Me.sprDDTPaymentDetails_Sheet1.Columns.Get(6).Locked = False
        Me.sprDDTPaymentDetails_Sheet1.Columns.Get(6).Width = 97.0!
        Me.sprDDTPaymentDetails_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprDDTPaymentDetails_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprDDTPaymentDetails_Sheet1.RowHeader.Columns.Get(0).Width = 31.0!
        Me.sprDDTPaymentDetails_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDDTPaymentDetails_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        CType(Me.sprDDTPaymentDetails_Sheet1.Rows.Default, FarPoint.Win.Spread.Row).Height = 18.0!
        Me.sprDDTPaymentDetails_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDDTPaymentDetails_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDDTPaymentDetails_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprDDTPaymentDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'TabPage9
        '
        Me.TabPage9.AutoScroll = True
        Me.TabPage9.Controls.Add(Me.btnCopyNature)
        Me.TabPage9.Controls.Add(Me.cboSchAL2)
        Me.TabPage9.Controls.Add(Me.Label17)
        Me.TabPage9.Controls.Add(Me.cboSchAL1)
        Me.TabPage9.Controls.Add(Me.Label16)
        Me.TabPage9.Controls.Add(Me.cboSchSH1)
        Me.TabPage9.Controls.Add(Me.Label15)
        Me.TabPage9.Controls.Add(Me.cboIsBankingCpy)
        Me.TabPage9.Controls.Add(Me.cboIsPublicSectorCpy3)
        Me.TabPage9.Controls.Add(Me.cboIsCpyOwnedByRBI)
        Me.TabPage9.Controls.Add(Me.cboIsPublicSectorCpy)
        Me.TabPage9.Controls.Add(Me.cboIsCpyNotLessThan40Per)
        Me.TabPage9.Controls.Add(Me.cboisNonBankingFinInst)
        Me.TabPage9.Controls.Add(Me.cboCompanyUnlistedFlag)
        Me.TabPage9.Controls.Add(Me.cboIsRandDRegisteredCpy)
        Me.TabPage9.Controls.Add(Me.Label13)
        Me.TabPage9.Controls.Add(Me.Label12)
        Me.TabPage9.Controls.Add(Me.Label11)
        Me.TabPage9.Controls.Add(Me.Label10)
        Me.TabPage9.Controls.Add(Me.Label9)
        Me.TabPage9.Controls.Add(Me.Label7)
        Me.TabPage9.Controls.Add(Me.Label6)
        Me.TabPage9.Controls.Add(Me.Label5)
        Me.TabPage9.Controls.Add(Me.mskDateOfFilingForm2)
        Me.TabPage9.Controls.Add(Me.cboForm2AccordPara5DPIITFlag)
        Me.TabPage9.Controls.Add(Me.txtCertificationNumber)
        Me.TabPage9.Controls.Add(Me.cboInterMinisterialCertFlag)
        Me.TabPage9.Controls.Add(Me.Label261)
        Me.TabPage9.Controls.Add(Me.Label260)
        Me.TabPage9.Controls.Add(Me.Label259)
        Me.TabPage9.Controls.Add(Me.Label258)
        Me.TabPage9.Controls.Add(Me.txtRecgnNumAllottedByDPIIT)
        Me.TabPage9.Controls.Add(Me.Label256)
        Me.TabPage9.Controls.Add(Me.cboStartUpDPIITFlag)
        Me.TabPage9.Controls.Add(Me.Label255)
        Me.TabPage9.Controls.Add(Me.cboSec581AFlag)
        Me.TabPage9.Controls.Add(Me.Label203)
        Me.TabPage9.Controls.Add(Me.cboIAS)
        Me.TabPage9.Controls.Add(Me.Label383)
        Me.TabPage9.Controls.Add(Me.cboIsIfsc)
        Me.TabPage9.Controls.Add(Me.cboRegistratedLaw)
        Me.TabPage9.Controls.Add(Me.cbo90A1)
        Me.TabPage9.Controls.Add(Me.Label371)
        Me.TabPage9.Controls.Add(Me.Label370)
        Me.TabPage9.Controls.Add(Me.Label367)
        Me.TabPage9.Location = New System.Drawing.Point(4, 29)
        Me.TabPage9.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(1495, 816)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "Nature of Company"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'btnCopyNature
        '
        Me.btnCopyNature.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCopyNature.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopyNature.Location = New System.Drawing.Point(825, 9)
        Me.btnCopyNature.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCopyNature.Name = "btnCopyNature"
        Me.btnCopyNature.Size = New System.Drawing.Size(241, 33)
        Me.btnCopyNature.TabIndex = 462
        Me.btnCopyNature.Text = "Co&py From Previous Year"
        Me.btnCopyNature.UseVisualStyleBackColor = True
        '
        'cboSchAL2
        '
        Me.cboSchAL2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSchAL2.FormattingEnabled = True
        Me.cboSchAL2.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboSchAL2.Location = New System.Drawing.Point(1127, 439)
        Me.cboSchAL2.Margin = New System.Windows.Forms.Padding(4)
        Me.cboSchAL2.Name = "cboSchAL2"
        Me.cboSchAL2.Size = New System.Drawing.Size(76, 25)
        Me.cboSchAL2.TabIndex = 461
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(39, 446)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(945, 20)
        Me.Label17.TabIndex = 460
        Me.Label17.Text = "11. Do you have Assets and liabilities as at the end of the year as mentioned in S" &
    "chedule AL-2? (applicable for start-ups only)"
        '
        'cboSchAL1
        '
        Me.cboSchAL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSchAL1.FormattingEnabled = True
        Me.cboSchAL1.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboSchAL1.Location = New System.Drawing.Point(1127, 380)
        Me.cboSchAL1.Margin = New System.Windows.Forms.Padding(4)
        Me.cboSchAL1.Name = "cboSchAL1"
        Me.cboSchAL1.Size = New System.Drawing.Size(76, 25)
        Me.cboSchAL1.TabIndex = 459
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(39, 378)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(1080, 42)
        Me.Label16.TabIndex = 458
        Me.Label16.Text = "10. Do you have Assets and liabilities as at the end of the year as mentioned in S" &
    "chedule AL-1?  If Yes Then Schedule AL- l are required to be filled up."
        '
        'cboSchSH1
        '
        Me.cboSchSH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSchSH1.FormattingEnabled = True
        Me.cboSchSH1.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboSchSH1.Location = New System.Drawing.Point(1127, 325)
        Me.cboSchSH1.Margin = New System.Windows.Forms.Padding(4)
        Me.cboSchSH1.Name = "cboSchSH1"
        Me.cboSchSH1.Size = New System.Drawing.Size(76, 25)
        Me.cboSchSH1.TabIndex = 457
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(39, 321)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(1080, 47)
        Me.Label15.TabIndex = 456
        Me.Label15.Text = resources.GetString("Label15.Text")
        '
        'cboIsBankingCpy
        '
        Me.cboIsBankingCpy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboIsBankingCpy.FormattingEnabled = True
        Me.cboIsBankingCpy.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboIsBankingCpy.Location = New System.Drawing.Point(1127, 182)
        Me.cboIsBankingCpy.Margin = New System.Windows.Forms.Padding(4)
        Me.cboIsBankingCpy.Name = "cboIsBankingCpy"
        Me.cboIsBankingCpy.Size = New System.Drawing.Size(76, 25)
        Me.cboIsBankingCpy.TabIndex = 455
        '
        'cboIsPublicSectorCpy3
        '
        Me.cboIsPublicSectorCpy3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboIsPublicSectorCpy3.FormattingEnabled = True
        Me.cboIsPublicSectorCpy3.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboIsPublicSectorCpy3.Location = New System.Drawing.Point(1127, 149)
        Me.cboIsPublicSectorCpy3.Margin = New System.Windows.Forms.Padding(4)
        Me.cboIsPublicSectorCpy3.Name = "cboIsPublicSectorCpy3"
        Me.cboIsPublicSectorCpy3.Size = New System.Drawing.Size(76, 25)
        Me.cboIsPublicSectorCpy3.TabIndex = 454
        '
        'cboIsCpyOwnedByRBI
        '
        Me.cboIsCpyOwnedByRBI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboIsCpyOwnedByRBI.FormattingEnabled = True
        Me.cboIsCpyOwnedByRBI.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboIsCpyOwnedByRBI.Location = New System.Drawing.Point(1127, 65)
        Me.cboIsCpyOwnedByRBI.Margin = New System.Windows.Forms.Padding(4)
        Me.cboIsCpyOwnedByRBI.Name = "cboIsCpyOwnedByRBI"
        Me.cboIsCpyOwnedByRBI.Size = New System.Drawing.Size(76, 25)
        Me.cboIsCpyOwnedByRBI.TabIndex = 453
        '
        'cboIsPublicSectorCpy
        '
        Me.cboIsPublicSectorCpy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboIsPublicSectorCpy.FormattingEnabled = True
        Me.cboIsPublicSectorCpy.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboIsPublicSectorCpy.Location = New System.Drawing.Point(1127, 36)
        Me.cboIsPublicSectorCpy.Margin = New System.Windows.Forms.Padding(4)
        Me.cboIsPublicSectorCpy.Name = "cboIsPublicSectorCpy"
        Me.cboIsPublicSectorCpy.Size = New System.Drawing.Size(76, 25)
        Me.cboIsPublicSectorCpy.TabIndex = 452
        '
        'cboIsCpyNotLessThan40Per
        '
        Me.cboIsCpyNotLessThan40Per.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboIsCpyNotLessThan40Per.FormattingEnabled = True
        Me.cboIsCpyNotLessThan40Per.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboIsCpyNotLessThan40Per.Location = New System.Drawing.Point(1127, 98)
        Me.cboIsCpyNotLessThan40Per.Margin = New System.Windows.Forms.Padding(4)
        Me.cboIsCpyNotLessThan40Per.Name = "cboIsCpyNotLessThan40Per"
        Me.cboIsCpyNotLessThan40Per.Size = New System.Drawing.Size(76, 25)
        Me.cboIsCpyNotLessThan40Per.TabIndex = 451
        '
        'cboisNonBankingFinInst
        '
        Me.cboisNonBankingFinInst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboisNonBankingFinInst.FormattingEnabled = True
        Me.cboisNonBankingFinInst.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboisNonBankingFinInst.Location = New System.Drawing.Point(1127, 255)
        Me.cboisNonBankingFinInst.Margin = New System.Windows.Forms.Padding(4)
        Me.cboisNonBankingFinInst.Name = "cboisNonBankingFinInst"
        Me.cboisNonBankingFinInst.Size = New System.Drawing.Size(76, 25)
        Me.cboisNonBankingFinInst.TabIndex = 450
        '
        'cboCompanyUnlistedFlag
        '
        Me.cboCompanyUnlistedFlag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCompanyUnlistedFlag.FormattingEnabled = True
        Me.cboCompanyUnlistedFlag.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboCompanyUnlistedFlag.Location = New System.Drawing.Point(1127, 286)
        Me.cboCompanyUnlistedFlag.Margin = New System.Windows.Forms.Padding(4)
        Me.cboCompanyUnlistedFlag.Name = "cboCompanyUnlistedFlag"
        Me.cboCompanyUnlistedFlag.Size = New System.Drawing.Size(76, 25)
        Me.cboCompanyUnlistedFlag.TabIndex = 449
        '
        'cboIsRandDRegisteredCpy
        '
        Me.cboIsRandDRegisteredCpy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboIsRandDRegisteredCpy.FormattingEnabled = True
        Me.cboIsRandDRegisteredCpy.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboIsRandDRegisteredCpy.Location = New System.Drawing.Point(1127, 220)
        Me.cboIsRandDRegisteredCpy.Margin = New System.Windows.Forms.Padding(4)
        Me.cboIsRandDRegisteredCpy.Name = "cboIsRandDRegisteredCpy"
        Me.cboIsRandDRegisteredCpy.Size = New System.Drawing.Size(76, 25)
        Me.cboIsRandDRegisteredCpy.TabIndex = 448
    End Sub

End Class
