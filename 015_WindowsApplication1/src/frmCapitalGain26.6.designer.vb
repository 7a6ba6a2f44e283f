Partial Class frmCapitalGain26
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCapitalGain26))
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim sprCapitalGain_Sheet1_CellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim sprCapitalGain_Sheet1_CellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim sprCapitalGain_Sheet1_CellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim sprCapitalGain_Sheet1_CellType15 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim sprCapitalGain_Sheet1_CellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim sprCapitalGain_Sheet1_CellType21 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim sprCapitalGain_Sheet1_CellType23 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim sprCapitalGain_Sheet1_CellType24 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim sprCapitalGain_Sheet1_CellType26 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NumberCellType22 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim sprCapitalGain_Sheet1_CellType28 As FarPoint.Win.Spread.CellType.PercentCellType = New FarPoint.Win.Spread.CellType.PercentCellType()
        Dim sprCapitalGain_Sheet1_CellType29 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim sprCapitalGain_Sheet1_CellType32 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NumberCellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType20 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim sprCapitalGain_Sheet1_CellType37 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType21 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType23 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim sprCapitalGain_Sheet1_CellType40 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        
        '
        'sprCapitalGain_Sheet1
        '
        Me.sprCapitalGain_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Rows.Get(0).Height = 81.0!
        Me.sprCapitalGain_Sheet1.ColumnHeader.Rows.Get(1).Height = 29.0!
        Me.sprCapitalGain_Sheet1.ColumnHeader.Rows.Get(2).Height = 40.0!
        Me.sprCapitalGain_Sheet1.Columns.Get(0).AllowAutoFilter = True
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        ComboBoxCellType1.Items = New String() {"Listed Shares and Securities", "Unlisted Shares and Securities", "Unlisted bonds and debentures", "Debt mutual funds and market linked debentures", "Units of UTI or Equity Oriented Mutual Fund", "Units of Debts Oriented Mutual Fund", "Market linked debenture/Units of specified mutual fund-Sec.50AA", "Zero Coupon Bonds", "Asset under proviso to section 112(1)(Without Indexation)", "Agricultural Land", "Land", "Jewellery", "Plot", "Residential Property", "Building", "Shop", "Depreciable Asset", "Bonus Issue on Listed Shares", "Bonus Issue on Unlisted Shares", "Right Entitlement", "LTCG bonds or debenture(other than capital indexed bond issued by Government)", "Convert to Stock in Trade", "Foreign Exchange Assets", "Rights or Permits", "Goodwill", "Industrial Undertaking Compulsary Acquired", "Industrial Undertaking Shifted from Urban Areas", "Slump Sale", "Trade Mark or Brand Name", "Transation in Foreign Currency on a Recognised Stock Exchange", "Redemption of Sovereign Gold Bond", "Transfer of Sovereign Gold Bond", "LTCG @ 12.5% (Specify)", "STCG111A @ 20% (Specify)", "STCG @ Applicable Rate (Specify)", "STCG @ 30% on Securities sold by FII (Foreign Institutional Investor)", "Virtual Digital Asset", "Virtual Digital Asset (Business/Profession)", "Other Securities", "Listed Securities/Units", "Zero Coupon Bonds / Mutual Fund Not listed / Asset Without Indexation", "Pass Through Income in the nature of LTCG @ 12.5%", "Pass Through Income in the nature of LTCG 112A", "Pass Through Income in the nature of STCG @ 20%", "Pass Through Income in the nature of STCG @ 30%", "Pass Through Income in the nature of STCG @ applicable rates"}
        ComboBoxCellType1.ListWidth = 0
        ComboBoxCellType1.MaxDrop = 20
        ComboBoxCellType1.MaxLength = 500
        Me.sprCapitalGain_Sheet1.Columns.Get(0).CellType = ComboBoxCellType1
        Me.sprCapitalGain_Sheet1.Columns.Get(0).Label = " "
        Me.sprCapitalGain_Sheet1.Columns.Get(0).Locked = False
        Me.sprCapitalGain_Sheet1.Columns.Get(0).Width = 182.0!
        '
        'Column2
        '
        Me.sprCapitalGain_Sheet1.Columns.Get(1).AllowAutoFilter = True
        sprCapitalGain_Sheet1_CellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        sprCapitalGain_Sheet1_CellType1.Editable = True
        sprCapitalGain_Sheet1_CellType1.Items = New String() {"Others(Specify)", "Convert to Stock in Trade", "From sale of GDR of an Indian company referred in sec. 115ACA", "Capital Loss on buy back of shares on or after 01st October 2024"}
        sprCapitalGain_Sheet1_CellType1.ListWidth = 0
        Me.sprCapitalGain_Sheet1.Columns.Get(1).CellType = sprCapitalGain_Sheet1_CellType1
        Me.sprCapitalGain_Sheet1.Columns.Get(1).Label = " "
        Me.sprCapitalGain_Sheet1.Columns.Get(1).Width = 118.0!
        '
        'Column3
        '
        Me.sprCapitalGain_Sheet1.Columns.Get(2).AllowAutoFilter = True
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -99999999999999.0R
        Me.sprCapitalGain_Sheet1.Columns.Get(2).CellType = NumberCellType1
        Me.sprCapitalGain_Sheet1.Columns.Get(2).Label = "*"
        Me.sprCapitalGain_Sheet1.Columns.Get(2).Width = 91.0!
        '
        'Column4
        '
        Me.sprCapitalGain_Sheet1.Columns.Get(3).Width = 93.0!
        '
        'Column5
        '
        sprCapitalGain_Sheet1_CellType7.DecimalPlaces = 4
        sprCapitalGain_Sheet1_CellType7.FixedPoint = False
        sprCapitalGain_Sheet1_CellType7.MaximumValue = 99999999999999.0R
        sprCapitalGain_Sheet1_CellType7.MinimumValue = -99999999999999.0R
        sprCapitalGain_Sheet1_CellType7.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        Me.sprCapitalGain_Sheet1.Columns.Get(4).CellType = sprCapitalGain_Sheet1_CellType7
        Me.sprCapitalGain_Sheet1.Columns.Get(4).Width = 63.0!
        '
        'Column6
        '
        NumberCellType4.DecimalPlaces = 4
        NumberCellType4.FixedPoint = False
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999999.0R
        NumberCellType4.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        Me.sprCapitalGain_Sheet1.Columns.Get(5).CellType = NumberCellType4
        Me.sprCapitalGain_Sheet1.Columns.Get(5).Width = 93.0!
        '
        'Column7
        '
        NumberCellType2.DecimalPlaces = 4
        NumberCellType2.FixedPoint = False
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        NumberCellType2.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        Me.sprCapitalGain_Sheet1.Columns.Get(6).CellType = NumberCellType2
        Me.sprCapitalGain_Sheet1.Columns.Get(6).Width = 97.0!
        '
        'Column8
        '
        sprCapitalGain_Sheet1_CellType11.DecimalPlaces = 4
        sprCapitalGain_Sheet1_CellType11.FixedPoint = False
        sprCapitalGain_Sheet1_CellType11.MaximumValue = 99999999999999.0R
        sprCapitalGain_Sheet1_CellType11.MinimumValue = -99999999999999.0R
        sprCapitalGain_Sheet1_CellType11.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        sprCapitalGain_Sheet1_CellType11.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Columns.Get(7).CellType = sprCapitalGain_Sheet1_CellType11
        Me.sprCapitalGain_Sheet1.Columns.Get(7).Width = 86.0!
        '
        'Column9
        '
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.FixedPoint = False
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = 0R
        NumberCellType5.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Columns.Get(8).CellType = NumberCellType5
        Me.sprCapitalGain_Sheet1.Columns.Get(8).Width = 79.0!
        '
        'Column10
        '
        Me.sprCapitalGain_Sheet1.Columns.Get(9).AllowAutoFilter = True
        sprCapitalGain_Sheet1_CellType15.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        sprCapitalGain_Sheet1_CellType15.Mask = "##/##/####"
        Me.sprCapitalGain_Sheet1.Columns.Get(9).CellType = sprCapitalGain_Sheet1_CellType15
        Me.sprCapitalGain_Sheet1.Columns.Get(9).Label = " "
        Me.sprCapitalGain_Sheet1.Columns.Get(9).Width = 78.0!
        '
        'Column11
        '
        sprCapitalGain_Sheet1_CellType16.DecimalPlaces = 4
        sprCapitalGain_Sheet1_CellType16.FixedPoint = False
        sprCapitalGain_Sheet1_CellType16.MaximumValue = 99999999999999.0R
        sprCapitalGain_Sheet1_CellType16.MinimumValue = -99999999999999.0R
        sprCapitalGain_Sheet1_CellType16.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        sprCapitalGain_Sheet1_CellType16.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Columns.Get(10).CellType = sprCapitalGain_Sheet1_CellType16
        Me.sprCapitalGain_Sheet1.Columns.Get(10).Width = 94.0!
        '
        'Column12
        '
        NumberCellType6.DecimalPlaces = 4
        NumberCellType6.FixedPoint = False
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = -99999999999999.0R
        NumberCellType6.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        NumberCellType6.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Columns.Get(11).CellType = NumberCellType6
        Me.sprCapitalGain_Sheet1.Columns.Get(11).Width = 85.0!
        '
        NumberCellType7.DecimalPlaces = 4
        NumberCellType7.FixedPoint = False
        NumberCellType7.MaximumValue = 99999999999999.0R
        NumberCellType7.MinimumValue = -99999999999999.0R
        NumberCellType7.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        NumberCellType7.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Columns.Get(12).CellType = NumberCellType7
        Me.sprCapitalGain_Sheet1.Columns.Get(12).Label = " (A)"
        Me.sprCapitalGain_Sheet1.Columns.Get(12).Width = 96.0!
        '
        'Column13
        '
        Me.sprCapitalGain_Sheet1.Columns.Get(13).AllowAutoFilter = True
        sprCapitalGain_Sheet1_CellType21.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        sprCapitalGain_Sheet1_CellType21.Mask = "##/##/####"
        Me.sprCapitalGain_Sheet1.Columns.Get(13).CellType = sprCapitalGain_Sheet1_CellType21
        Me.sprCapitalGain_Sheet1.Columns.Get(13).Label = "  "
        Me.sprCapitalGain_Sheet1.Columns.Get(13).Width = 75.0!
        '
        'Column14
        '
        NumberCellType3.DecimalPlaces = 4
        NumberCellType3.FixedPoint = False
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = 0R
        NumberCellType3.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        NumberCellType3.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Columns.Get(14).CellType = NumberCellType3
        Me.sprCapitalGain_Sheet1.Columns.Get(14).Locked = True
        Me.sprCapitalGain_Sheet1.Columns.Get(14).Width = 118.0!
        '
        'Column15
        '
        sprCapitalGain_Sheet1_CellType23.DecimalPlaces = 4
        sprCapitalGain_Sheet1_CellType23.FixedPoint = False
        sprCapitalGain_Sheet1_CellType23.MaximumValue = 99999999999999.0R
        sprCapitalGain_Sheet1_CellType23.MinimumValue = 0R
        sprCapitalGain_Sheet1_CellType23.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        sprCapitalGain_Sheet1_CellType23.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Columns.Get(15).CellType = sprCapitalGain_Sheet1_CellType23
        Me.sprCapitalGain_Sheet1.Columns.Get(15).Width = 86.0!
        '
        'Column16
        '
        sprCapitalGain_Sheet1_CellType24.DecimalPlaces = 0
        sprCapitalGain_Sheet1_CellType24.FixedPoint = False
        sprCapitalGain_Sheet1_CellType24.MaximumValue = 99999999999999.0R
        sprCapitalGain_Sheet1_CellType24.MinimumValue = -99999999999999.0R
        sprCapitalGain_Sheet1_CellType24.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Columns.Get(16).CellType = sprCapitalGain_Sheet1_CellType24
        Me.sprCapitalGain_Sheet1.Columns.Get(16).Locked = False
        Me.sprCapitalGain_Sheet1.Columns.Get(16).Width = 104.0!
        '
        'Column17
        '
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.MaximumValue = 99999999999999.0R
        NumberCellType9.MinimumValue = -99999999999999.0R
        NumberCellType9.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        Me.sprCapitalGain_Sheet1.Columns.Get(17).CellType = NumberCellType9
        Me.sprCapitalGain_Sheet1.Columns.Get(17).Width = 108.0!
        '
        'Column18
        '
        sprCapitalGain_Sheet1_CellType26.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        sprCapitalGain_Sheet1_CellType26.Text = "....."
        Me.sprCapitalGain_Sheet1.Columns.Get(18).CellType = sprCapitalGain_Sheet1_CellType26
        Me.sprCapitalGain_Sheet1.Columns.Get(18).Width = 34.0!
        '
        'Column20
        '
        NumberCellType22.DecimalPlaces = 4
        NumberCellType22.FixedPoint = False
        NumberCellType22.MaximumValue = 99999999999999.0R
        NumberCellType22.MinimumValue = -99999999999999.0R
        NumberCellType22.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        NumberCellType22.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Columns.Get(19).CellType = NumberCellType22
        Me.sprCapitalGain_Sheet1.Columns.Get(19).Locked = True
        Me.sprCapitalGain_Sheet1.Columns.Get(19).Width = 96.0!
        '
        'Column21
        '
        sprCapitalGain_Sheet1_CellType28.DecimalPlaces = 2
        sprCapitalGain_Sheet1_CellType28.MaximumValue = 100.0R
        sprCapitalGain_Sheet1_CellType28.MinimumValue = 0R
        Me.sprCapitalGain_Sheet1.Columns.Get(20).CellType = sprCapitalGain_Sheet1_CellType28
        Me.sprCapitalGain_Sheet1.Columns.Get(20).Width = 57.0!
        '
        'Column22
        '
        sprCapitalGain_Sheet1_CellType29.DecimalPlaces = 4
        sprCapitalGain_Sheet1_CellType29.FixedPoint = False
        sprCapitalGain_Sheet1_CellType29.MaximumValue = 99999999999999.0R
        sprCapitalGain_Sheet1_CellType29.MinimumValue = -99999999999999.0R
        sprCapitalGain_Sheet1_CellType29.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        sprCapitalGain_Sheet1_CellType29.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Columns.Get(21).CellType = sprCapitalGain_Sheet1_CellType29
        Me.sprCapitalGain_Sheet1.Columns.Get(21).Locked = True
        Me.sprCapitalGain_Sheet1.Columns.Get(21).Width = 99.0!
        '
        'Column23
        '
        Me.sprCapitalGain_Sheet1.Columns.Get(22).AllowAutoFilter = True
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.MaximumValue = 99999999999999.0R
        NumberCellType8.MinimumValue = -99999999999999.0R
        NumberCellType8.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        NumberCellType8.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Columns.Get(22).CellType = NumberCellType8
        Me.sprCapitalGain_Sheet1.Columns.Get(22).Label = "*"
        Me.sprCapitalGain_Sheet1.Columns.Get(22).Width = 98.0!
        '
        'Column24
        '
        sprCapitalGain_Sheet1_CellType32.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        sprCapitalGain_Sheet1_CellType32.Text = "....."
        Me.sprCapitalGain_Sheet1.Columns.Get(23).CellType = sprCapitalGain_Sheet1_CellType32
        Me.sprCapitalGain_Sheet1.Columns.Get(23).Width = 40.0!
        '
        'Column25
        '
        NumberCellType19.DecimalPlaces = 3
        NumberCellType19.FixedPoint = False
        NumberCellType19.MaximumValue = 99999999999999.0R
        NumberCellType19.MinimumValue = -99999999999999.0R
        NumberCellType19.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        NumberCellType19.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Columns.Get(24).CellType = NumberCellType19
        Me.sprCapitalGain_Sheet1.Columns.Get(24).Locked = True
        Me.sprCapitalGain_Sheet1.Columns.Get(24).Width = 117.0!
        '
        'Column26
        '
        NumberCellType20.DecimalPlaces = 3
        NumberCellType20.FixedPoint = False
        NumberCellType20.MaximumValue = 99999999999999.0R
        NumberCellType20.MinimumValue = -99999999999999.0R
        NumberCellType20.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        NumberCellType20.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Columns.Get(25).CellType = NumberCellType20
        Me.sprCapitalGain_Sheet1.Columns.Get(25).Locked = True
        Me.sprCapitalGain_Sheet1.Columns.Get(25).Width = 108.0!
        '
        'Column27
        '
        Me.sprCapitalGain_Sheet1.Columns.Get(26).AllowAutoFilter = True
        Me.sprCapitalGain_Sheet1.Columns.Get(26).BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGain_Sheet1.Columns.Get(26).CellType = sprCapitalGain_Sheet1_CellType37
        Me.sprCapitalGain_Sheet1.Columns.Get(26).Locked = True
        Me.sprCapitalGain_Sheet1.Columns.Get(26).Width = 84.0!
        '
        'Column28
        '
        Me.sprCapitalGain_Sheet1.Columns.Get(27).AllowAutoFilter = True
        Me.sprCapitalGain_Sheet1.Columns.Get(27).BackColor = System.Drawing.Color.Transparent
        NumberCellType21.DecimalPlaces = 1
        NumberCellType21.MaximumValue = 9999999999999.0R
        NumberCellType21.MinimumValue = 0R
        Me.sprCapitalGain_Sheet1.Columns.Get(27).CellType = NumberCellType21
        Me.sprCapitalGain_Sheet1.Columns.Get(27).Locked = True
        Me.sprCapitalGain_Sheet1.Columns.Get(27).Width = 84.0!
        '
        'Column29
        '
        NumberCellType23.DecimalPlaces = 0
        NumberCellType23.MaximumValue = 99999999999999.0R
        NumberCellType23.MinimumValue = -99999999999999.0R
        NumberCellType23.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        Me.sprCapitalGain_Sheet1.Columns.Get(28).CellType = NumberCellType23
        Me.sprCapitalGain_Sheet1.Columns.Get(28).Width = 73.0!
        '
        'Column30
        '
        sprCapitalGain_Sheet1_CellType40.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        sprCapitalGain_Sheet1_CellType40.Text = "....."
        Me.sprCapitalGain_Sheet1.Columns.Get(29).CellType = sprCapitalGain_Sheet1_CellType40
        Me.sprCapitalGain_Sheet1.Columns.Get(29).Width = 40.0!
        '
        'Column31
        '
        Me.sprCapitalGain_Sheet1.Columns.Get(30).BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGain_Sheet1.Columns.Get(30).ForeColor = System.Drawing.Color.Black
        Me.sprCapitalGain_Sheet1.Columns.Get(30).Label = "Income"
        Me.sprCapitalGain_Sheet1.Columns.Get(30).Locked = True
        Me.sprCapitalGain_Sheet1.Columns.Get(30).Width = 143.0!
        '
        'Column32
        '
        Me.sprCapitalGain_Sheet1.Columns.Get(31).BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGain_Sheet1.Columns.Get(31).ForeColor = System.Drawing.Color.Black
        Me.sprCapitalGain_Sheet1.Columns.Get(31).Label = "Tax"
        Me.sprCapitalGain_Sheet1.Columns.Get(31).Locked = True
        Me.sprCapitalGain_Sheet1.Columns.Get(31).Width = 104.0!
        '
        'Column33
        '
        Me.sprCapitalGain_Sheet1.Columns.Get(32).BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGain_Sheet1.Columns.Get(32).Label = "Income"
        Me.sprCapitalGain_Sheet1.Columns.Get(32).Locked = True
        Me.sprCapitalGain_Sheet1.Columns.Get(32).Width = 120.0!
        '
        'Column34
        '
        Me.sprCapitalGain_Sheet1.Columns.Get(33).BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGain_Sheet1.Columns.Get(33).ForeColor = System.Drawing.Color.Black
        Me.sprCapitalGain_Sheet1.Columns.Get(33).Label = "Tax"
        Me.sprCapitalGain_Sheet1.Columns.Get(33).Locked = True
        Me.sprCapitalGain_Sheet1.Columns.Get(33).Width = 163.0!
        '
        'Column35
        '
        Me.sprCapitalGain_Sheet1.Columns.Get(34).BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGain_Sheet1.Columns.Get(34).Locked = True
        Me.sprCapitalGain_Sheet1.Columns.Get(34).Width = 112.0!
        '
        'Column36
        '
        Me.sprCapitalGain_Sheet1.Columns.Get(35).BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGain_Sheet1.Columns.Get(35).Label = "Index Cost of acquisition"
        Me.sprCapitalGain_Sheet1.Columns.Get(35).Locked = True
        Me.sprCapitalGain_Sheet1.Columns.Get(35).Width = 118.0!
        '
        'Column37
        '
        Me.sprCapitalGain_Sheet1.Columns.Get(36).BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGain_Sheet1.Columns.Get(36).Label = "Total Cost of Improvement with Indexation"
        Me.sprCapitalGain_Sheet1.Columns.Get(36).Locked = True
        Me.sprCapitalGain_Sheet1.Columns.Get(36).Width = 123.0!
        '
        'sprCapitalGain_Sheet1
        '
        Me.sprCapitalGain_Sheet1.DataAutoSizeColumns = False
        Me.sprCapitalGain_Sheet1.FrozenColumnCount = 2
        Me.sprCapitalGain_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprCapitalGain_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprCapitalGain_Sheet1.RowHeader.Columns.Get(0).Width = 30.0!
        Me.sprCapitalGain_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGain_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        CType(Me.sprCapitalGain_Sheet1.Rows.Default, FarPoint.Win.Spread.Row).Height = 30.0!
        Me.sprCapitalGain_Sheet1.StartingColumnNumber = 0
        Me.sprCapitalGain_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.sprCapitalGain_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprCapitalGain
        '
        Me.sprCapitalGain.SetViewportLeftColumn(0, 0, 2)
        Me.sprCapitalGain.SetActiveViewport(0, 0, -1)
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'frmCapitalGain26
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1924, 867)
        Me.Controls.Add(Me.pnlmain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmCapitalGain26"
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
