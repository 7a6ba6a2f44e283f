Partial Class frmCapitalGain25
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCapitalGain25))
        Dim ComboBoxCellType17 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim ComboBoxCellType18 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim NumberCellType25 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType26 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType27 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType28 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType29 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType30 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim MaskCellType7 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim NumberCellType31 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType32 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType33 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim MaskCellType8 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim NumberCellType34 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType35 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType36 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType37 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim ButtonCellType7 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim NumberCellType38 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim PercentCellType4 As FarPoint.Win.Spread.CellType.PercentCellType = New FarPoint.Win.Spread.CellType.PercentCellType
        Dim NumberCellType39 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType40 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim ButtonCellType8 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim NumberCellType41 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType42 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NumberCellType43 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType44 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim ButtonCellType9 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        ComboBoxCellType17.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType17.Items = New String() {"Listed Shares and Securities", "Unlisted Shares and Securities", "Unlisted bonds and debentures", "Payments by companies for share buy-backs", "Debt mutual funds and market linked debentures", "Units of UTI or Equity Oriented Mutual Fund", "Units of Debts Oriented Mutual Fund", "Market linked debenture/Units of specified mutual fund-Sec.50AA", "Zero Coupon Bonds", "Asset under proviso to section 112(1)(Without Indexation)", "Agricultural Land", "Land", "Jewellery", "Plot", "Residential Property", "Building", "Shop", "Depreciable Asset", "Bonus Issue on Listed Shares", "Bonus Issue on Unlisted Shares", "Right Entitlement", "LTCG bonds or debenture(other than capital indexed bond issued by Government)", "Convert to Stock in Trade", "Foreign Exchange Assets", "Rights or Permits", "Goodwill", "Industrial Undertaking Compulsary Acquired", "Industrial Undertaking Shifted from Urban Areas", "Slump Sale", "Trade Mark or Brand Name", "Transation in Foreign Currency on a Recognised Stock Exchange", "Redemption of Sovereign Gold Bond", "Transfer of Sovereign Gold Bond", "LTCG @ 10% (Specify)", "LTCG @ 12.5% (Specify)", "LTCG @ 20% (Specify)", "STCG111A @ 15% (Specify)", "STCG111A @ 20% (Specify)", "STCG @ Applicable Rate (Specify)", "STCG @ 30% on Securities sold by FII (Foreign Institutional Investor)", "Virtual Digital Asset", "Virtual Digital Asset (Business/Profession)", "Other Securities", "Listed Securities/Units", "Zero Coupon Bonds / Mutual Fund Not listed / Asset Without Indexation", "Pass Through Income in the nature of LTCG @ 10%", "Pass Through Income in the nature of LTCG @ 12.5%", "Pass Through Income in the nature of LTCG @ 20%", "Pass Through Income in the nature of LTCG 112A", "Pass Through Income in the nature of STCG @ 15%", "Pass Through Income in the nature of STCG @ 20%", "Pass Through Income in the nature of STCG @ 30%", "Pass Through Income in the nature of STCG @ applicable rates"}
        ComboBoxCellType17.ListWidth = 0
        ComboBoxCellType17.MaxDrop = 20
        ComboBoxCellType17.MaxLength = 500
        Me.sprCapitalGain_Sheet1.Columns.Get(0).CellType = ComboBoxCellType17
        Me.sprCapitalGain_Sheet1.Columns.Get(0).Label = " "
        Me.sprCapitalGain_Sheet1.Columns.Get(0).Locked = False
        Me.sprCapitalGain_Sheet1.Columns.Get(0).Width = 182.0!
        Me.sprCapitalGain_Sheet1.Columns.Get(1).AllowAutoFilter = True
        ComboBoxCellType18.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType18.Editable = True
        ComboBoxCellType18.Items = New String() {"Others(Specify)", "From sale of GDR of an Indian company referred in sec. 115ACA", "Capital Loss on buy back of shares on or after 01st October 2024"}
        ComboBoxCellType18.ListWidth = 0
        Me.sprCapitalGain_Sheet1.Columns.Get(1).CellType = ComboBoxCellType18
        Me.sprCapitalGain_Sheet1.Columns.Get(1).Label = " "
        Me.sprCapitalGain_Sheet1.Columns.Get(1).Width = 118.0!
        Me.sprCapitalGain_Sheet1.Columns.Get(2).AllowAutoFilter = True
        NumberCellType25.DecimalPlaces = 0
        NumberCellType25.MaximumValue = 99999999999999.0R
        NumberCellType25.MinimumValue = -99999999999999.0R
        Me.sprCapitalGain_Sheet1.Columns.Get(2).CellType = NumberCellType25
        Me.sprCapitalGain_Sheet1.Columns.Get(2).Label = "*"
        Me.sprCapitalGain_Sheet1.Columns.Get(2).Width = 91.0!
        Me.sprCapitalGain_Sheet1.Columns.Get(3).Width = 93.0!
        NumberCellType26.DecimalPlaces = 4
        NumberCellType26.FixedPoint = False
        NumberCellType26.MaximumValue = 99999999999999.0R
        NumberCellType26.MinimumValue = -99999999999999.0R
        NumberCellType26.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Minus
        Me.sprCapitalGain_Sheet1.Columns.Get(4).CellType = NumberCellType26
        Me.sprCapitalGain_Sheet1.Columns.Get(4).Width = 63.0!
        NumberCellType27.DecimalPlaces = 4
        NumberCellType27.FixedPoint = False
        NumberCellType27.MaximumValue = 99999999999999.0R
        NumberCellType27.MinimumValue = -99999999999999.0R
        NumberCellType27.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Minus
        Me.sprCapitalGain_Sheet1.Columns.Get(5).CellType = NumberCellType27
        Me.sprCapitalGain_Sheet1.Columns.Get(5).Width = 93.0!
        NumberCellType28.DecimalPlaces = 4
        NumberCellType28.FixedPoint = False
        NumberCellType28.MaximumValue = 99999999999999.0R
        NumberCellType28.MinimumValue = -99999999999999.0R
        NumberCellType28.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Minus
        Me.sprCapitalGain_Sheet1.Columns.Get(6).CellType = NumberCellType28
        Me.sprCapitalGain_Sheet1.Columns.Get(6).Width = 97.0!
        NumberCellType29.DecimalPlaces = 4
        NumberCellType29.FixedPoint = False
        NumberCellType29.MaximumValue = 99999999999999.0R
        NumberCellType29.MinimumValue = -99999999999999.0R
        NumberCellType29.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Minus
        NumberCellType29.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Columns.Get(7).CellType = NumberCellType29
        Me.sprCapitalGain_Sheet1.Columns.Get(7).Width = 86.0!
        NumberCellType30.DecimalPlaces = 0
        NumberCellType30.FixedPoint = False
        NumberCellType30.MaximumValue = 99999999999999.0R
        NumberCellType30.MinimumValue = 0R
        NumberCellType30.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Columns.Get(8).CellType = NumberCellType30
        Me.sprCapitalGain_Sheet1.Columns.Get(8).Width = 79.0!
        Me.sprCapitalGain_Sheet1.Columns.Get(9).AllowAutoFilter = True
        MaskCellType7.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType7.Mask = "##/##/####"
        Me.sprCapitalGain_Sheet1.Columns.Get(9).CellType = MaskCellType7
        Me.sprCapitalGain_Sheet1.Columns.Get(9).Label = " "
        Me.sprCapitalGain_Sheet1.Columns.Get(9).Width = 78.0!
        NumberCellType31.DecimalPlaces = 4
        NumberCellType31.FixedPoint = False
        NumberCellType31.MaximumValue = 99999999999999.0R
        NumberCellType31.MinimumValue = -99999999999999.0R
        NumberCellType31.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Minus
        NumberCellType31.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Columns.Get(10).CellType = NumberCellType31
        Me.sprCapitalGain_Sheet1.Columns.Get(10).Width = 94.0!
        NumberCellType32.DecimalPlaces = 4
        NumberCellType32.FixedPoint = False
        NumberCellType32.MaximumValue = 99999999999999.0R
        NumberCellType32.MinimumValue = -99999999999999.0R
        NumberCellType32.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Minus
        NumberCellType32.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Columns.Get(11).CellType = NumberCellType32
        Me.sprCapitalGain_Sheet1.Columns.Get(11).Width = 85.0!
        NumberCellType33.DecimalPlaces = 4
        NumberCellType33.FixedPoint = False
        NumberCellType33.MaximumValue = 99999999999999.0R
        NumberCellType33.MinimumValue = -99999999999999.0R
        NumberCellType33.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Minus
        NumberCellType33.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Columns.Get(12).CellType = NumberCellType33
        Me.sprCapitalGain_Sheet1.Columns.Get(12).Label = " (A)"
        Me.sprCapitalGain_Sheet1.Columns.Get(12).Width = 96.0!
        Me.sprCapitalGain_Sheet1.Columns.Get(13).AllowAutoFilter = True
        MaskCellType8.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType8.Mask = "##/##/####"
        Me.sprCapitalGain_Sheet1.Columns.Get(13).CellType = MaskCellType8
        Me.sprCapitalGain_Sheet1.Columns.Get(13).Label = "  "
        Me.sprCapitalGain_Sheet1.Columns.Get(13).Width = 75.0!
        NumberCellType34.DecimalPlaces = 4
        NumberCellType34.FixedPoint = False
        NumberCellType34.MaximumValue = 99999999999999.0R
        NumberCellType34.MinimumValue = 0R
        NumberCellType34.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Minus
        NumberCellType34.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Columns.Get(14).CellType = NumberCellType34
        Me.sprCapitalGain_Sheet1.Columns.Get(14).Locked = True
        Me.sprCapitalGain_Sheet1.Columns.Get(14).Width = 118.0!
        NumberCellType35.DecimalPlaces = 4
        NumberCellType35.FixedPoint = False
        NumberCellType35.MaximumValue = 99999999999999.0R
        NumberCellType35.MinimumValue = 0R
        NumberCellType35.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Minus
        NumberCellType35.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Columns.Get(15).CellType = NumberCellType35
        Me.sprCapitalGain_Sheet1.Columns.Get(15).Width = 86.0!
        NumberCellType36.DecimalPlaces = 0
        NumberCellType36.FixedPoint = False
        NumberCellType36.MaximumValue = 99999999999999.0R
        NumberCellType36.MinimumValue = -99999999999999.0R
        NumberCellType36.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Columns.Get(16).CellType = NumberCellType36
        Me.sprCapitalGain_Sheet1.Columns.Get(16).Locked = False
        Me.sprCapitalGain_Sheet1.Columns.Get(16).Width = 104.0!
        NumberCellType37.DecimalPlaces = 0
        NumberCellType37.MaximumValue = 99999999999999.0R
        NumberCellType37.MinimumValue = -99999999999999.0R
        NumberCellType37.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Minus
        Me.sprCapitalGain_Sheet1.Columns.Get(17).CellType = NumberCellType37
        Me.sprCapitalGain_Sheet1.Columns.Get(17).Width = 108.0!
        ButtonCellType7.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType7.Text = "....."
        Me.sprCapitalGain_Sheet1.Columns.Get(18).CellType = ButtonCellType7
        Me.sprCapitalGain_Sheet1.Columns.Get(18).Width = 34.0!
        NumberCellType38.DecimalPlaces = 4
        NumberCellType38.FixedPoint = False
        NumberCellType38.MaximumValue = 99999999999999.0R
        NumberCellType38.MinimumValue = -99999999999999.0R
        NumberCellType38.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Minus
        NumberCellType38.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Columns.Get(19).CellType = NumberCellType38
        Me.sprCapitalGain_Sheet1.Columns.Get(19).Locked = True
        Me.sprCapitalGain_Sheet1.Columns.Get(19).Width = 96.0!
        PercentCellType4.DecimalPlaces = 2
        PercentCellType4.MaximumValue = 100.0R
        PercentCellType4.MinimumValue = 0R
        Me.sprCapitalGain_Sheet1.Columns.Get(20).CellType = PercentCellType4
        Me.sprCapitalGain_Sheet1.Columns.Get(20).Width = 57.0!
        NumberCellType39.DecimalPlaces = 4
        NumberCellType39.FixedPoint = False
        NumberCellType39.MaximumValue = 99999999999999.0R
        NumberCellType39.MinimumValue = -99999999999999.0R
        NumberCellType39.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Minus
        NumberCellType39.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Columns.Get(21).CellType = NumberCellType39
        Me.sprCapitalGain_Sheet1.Columns.Get(21).Locked = True
        Me.sprCapitalGain_Sheet1.Columns.Get(21).Width = 99.0!
        Me.sprCapitalGain_Sheet1.Columns.Get(22).AllowAutoFilter = True
        NumberCellType40.DecimalPlaces = 0
        NumberCellType40.MaximumValue = 99999999999999.0R
        NumberCellType40.MinimumValue = -99999999999999.0R
        NumberCellType40.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Minus
        NumberCellType40.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Columns.Get(22).CellType = NumberCellType40
        Me.sprCapitalGain_Sheet1.Columns.Get(22).Label = "*"
        Me.sprCapitalGain_Sheet1.Columns.Get(22).Width = 98.0!
        ButtonCellType8.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType8.Text = "....."
        Me.sprCapitalGain_Sheet1.Columns.Get(23).CellType = ButtonCellType8
        Me.sprCapitalGain_Sheet1.Columns.Get(23).Width = 40.0!
        NumberCellType41.DecimalPlaces = 3
        NumberCellType41.FixedPoint = False
        NumberCellType41.MaximumValue = 99999999999999.0R
        NumberCellType41.MinimumValue = -99999999999999.0R
        NumberCellType41.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Minus
        NumberCellType41.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Columns.Get(24).CellType = NumberCellType41
        Me.sprCapitalGain_Sheet1.Columns.Get(24).Locked = True
        Me.sprCapitalGain_Sheet1.Columns.Get(24).Width = 117.0!
        NumberCellType42.DecimalPlaces = 3
        NumberCellType42.FixedPoint = False
        NumberCellType42.MaximumValue = 99999999999999.0R
        NumberCellType42.MinimumValue = -99999999999999.0R
        NumberCellType42.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Minus
        NumberCellType42.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Columns.Get(25).CellType = NumberCellType42
        Me.sprCapitalGain_Sheet1.Columns.Get(25).Locked = True
        Me.sprCapitalGain_Sheet1.Columns.Get(25).Width = 108.0!
        Me.sprCapitalGain_Sheet1.Columns.Get(26).AllowAutoFilter = True
        Me.sprCapitalGain_Sheet1.Columns.Get(26).BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGain_Sheet1.Columns.Get(26).CellType = TextCellType1
        Me.sprCapitalGain_Sheet1.Columns.Get(26).Locked = True
        Me.sprCapitalGain_Sheet1.Columns.Get(26).Width = 84.0!
        Me.sprCapitalGain_Sheet1.Columns.Get(27).AllowAutoFilter = True
        Me.sprCapitalGain_Sheet1.Columns.Get(27).BackColor = System.Drawing.Color.Transparent
        NumberCellType43.DecimalPlaces = 1
        NumberCellType43.MaximumValue = 9999999999999.0R
        NumberCellType43.MinimumValue = 0R
        Me.sprCapitalGain_Sheet1.Columns.Get(27).CellType = NumberCellType43
        Me.sprCapitalGain_Sheet1.Columns.Get(27).Locked = True
        Me.sprCapitalGain_Sheet1.Columns.Get(27).Width = 84.0!
        NumberCellType44.DecimalPlaces = 0
        NumberCellType44.MaximumValue = 99999999999999.0R
        NumberCellType44.MinimumValue = -99999999999999.0R
        NumberCellType44.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Minus
        Me.sprCapitalGain_Sheet1.Columns.Get(28).CellType = NumberCellType44
        Me.sprCapitalGain_Sheet1.Columns.Get(28).Width = 73.0!
        ButtonCellType9.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType9.Text = "....."
        Me.sprCapitalGain_Sheet1.Columns.Get(29).CellType = ButtonCellType9
        Me.sprCapitalGain_Sheet1.Columns.Get(29).Width = 40.0!
        Me.sprCapitalGain_Sheet1.Columns.Get(30).BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGain_Sheet1.Columns.Get(30).ForeColor = System.Drawing.Color.Black
        Me.sprCapitalGain_Sheet1.Columns.Get(30).Label = "Income"
        Me.sprCapitalGain_Sheet1.Columns.Get(30).Locked = True
        Me.sprCapitalGain_Sheet1.Columns.Get(30).Width = 143.0!
        Me.sprCapitalGain_Sheet1.Columns.Get(31).BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGain_Sheet1.Columns.Get(31).ForeColor = System.Drawing.Color.Black
        Me.sprCapitalGain_Sheet1.Columns.Get(31).Label = "Tax"
        Me.sprCapitalGain_Sheet1.Columns.Get(31).Locked = True
        Me.sprCapitalGain_Sheet1.Columns.Get(31).Width = 104.0!
        Me.sprCapitalGain_Sheet1.Columns.Get(32).BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGain_Sheet1.Columns.Get(32).Label = "Income"
        Me.sprCapitalGain_Sheet1.Columns.Get(32).Locked = True
        Me.sprCapitalGain_Sheet1.Columns.Get(32).Width = 120.0!
        Me.sprCapitalGain_Sheet1.Columns.Get(33).BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGain_Sheet1.Columns.Get(33).ForeColor = System.Drawing.Color.Black
        Me.sprCapitalGain_Sheet1.Columns.Get(33).Label = "Tax"
        Me.sprCapitalGain_Sheet1.Columns.Get(33).Locked = True
        Me.sprCapitalGain_Sheet1.Columns.Get(33).Width = 163.0!
        Me.sprCapitalGain_Sheet1.Columns.Get(34).BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGain_Sheet1.Columns.Get(34).Locked = True
        Me.sprCapitalGain_Sheet1.Columns.Get(34).Width = 112.0!
        Me.sprCapitalGain_Sheet1.Columns.Get(35).BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGain_Sheet1.Columns.Get(35).Label = "Index Cost of acquisition"
        Me.sprCapitalGain_Sheet1.Columns.Get(35).Locked = True
        Me.sprCapitalGain_Sheet1.Columns.Get(35).Width = 118.0!
        Me.sprCapitalGain_Sheet1.Columns.Get(36).BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGain_Sheet1.Columns.Get(36).Label = "Total Cost of Improvement with Indexation"
        Me.sprCapitalGain_Sheet1.Columns.Get(36).Locked = True
        Me.sprCapitalGain_Sheet1.Columns.Get(36).Width = 123.0!
        Me.sprCapitalGain_Sheet1.DataAutoSizeColumns = False
        Me.sprCapitalGain_Sheet1.FrozenColumnCount = 2
        Me.sprCapitalGain_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprCapitalGain_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprCapitalGain_Sheet1.RowHeader.Columns.Get(0).Width = 30.0!
        Me.sprCapitalGain_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGain_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        CType(Me.sprCapitalGain_Sheet1.Rows.Default, FarPoint.Win.Spread.Row).Height = 30.0!
        Me.sprCapitalGain_Sheet1.StartingColumnNumber = 0
        Me.sprCapitalGain_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.sprCapitalGain_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprCapitalGain.SetViewportLeftColumn(0, 0, 2)
        Me.sprCapitalGain.SetActiveViewport(0, 0, -1)
        Me.ToolTip1.IsBalloon = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1924, 867)
        Me.Controls.Add(Me.pnlmain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmCapitalGain25"
        Me.Text = " "
        Me.pnlmain.ResumeLayout(False)
        Me.pnlmain.PerformLayout()
        CType(Me.PicSaveCG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCGNew, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbCGLink.ResumeLayout(False)
        Me.grbCGLink.PerformLayout()
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbImprovement.ResumeLayout(False)
        Me.grbImprovement.PerformLayout()
        CType(Me.PicRefreshImprovement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprImprovement, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsAddDel.ResumeLayout(False)
        CType(Me.sprImprovement_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbInvestment.ResumeLayout(False)
        Me.grbInvestment.PerformLayout()
        CType(Me.sprInvestment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprInvestment_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbInvestmentDetails.ResumeLayout(False)
        Me.grbInvestmentDetails.PerformLayout()
        CType(Me.sprInvestmentDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprInvestmentDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbCGBuyer.ResumeLayout(False)
        CType(Me.sprBuyer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBuyer_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExcel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicImportJson, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbDeemedCapital.ResumeLayout(False)
        Me.grbDeemedCapital.PerformLayout()
        CType(Me.sprDeemedCapitalGain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDeemedCapitalGain_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbDTAA.ResumeLayout(False)
        Me.grbDTAA.PerformLayout()
        CType(Me.sprDTAA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDTAA_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCapitalGainBreakUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCapitalGainBreakUp_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExportExcel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbNonResident.ResumeLayout(False)
        CType(Me.sprExchangeRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprExchangeRate_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPreviousData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprExcel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprExcel_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbOthers.ResumeLayout(False)
        CType(Me.sprCGSetOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCGSetOff_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.picNext, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbCrtl.ResumeLayout(False)
        Me.grbCrtl.PerformLayout()
        Me.TStButom.ResumeLayout(False)
        Me.TStButom.PerformLayout()
        CType(Me.PicReferesh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCapitalGain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCapitalGain_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
