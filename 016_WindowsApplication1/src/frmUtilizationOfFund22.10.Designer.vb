Partial Class frmUtilizationOfFund22
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart10()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUtilizationOfFund22))
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.sprBalanceSheet_Sheet1.Cells.Get(10, 3).Value = "Secured loans"
        Me.sprBalanceSheet_Sheet1.Cells.Get(10, 6).Tag = "SecuredLoan"
        Me.sprBalanceSheet_Sheet1.Cells.Get(11, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalanceSheet_Sheet1.Cells.Get(11, 2).Value = "b"
        Me.sprBalanceSheet_Sheet1.Cells.Get(11, 3).ColumnSpan = 3
        Me.sprBalanceSheet_Sheet1.Cells.Get(11, 3).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(11, 3).Value = "Unsecured loans(including deposits)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(11, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalanceSheet_Sheet1.Cells.Get(11, 6).Locked = False
        Me.sprBalanceSheet_Sheet1.Cells.Get(11, 6).TabStop = False
        Me.sprBalanceSheet_Sheet1.Cells.Get(11, 6).Tag = "UnSecuredLoan"
        Me.sprBalanceSheet_Sheet1.Cells.Get(12, 2).Value = "c"
        Me.sprBalanceSheet_Sheet1.Cells.Get(12, 3).ColumnSpan = 3
        Me.sprBalanceSheet_Sheet1.Cells.Get(12, 3).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(12, 3).Value = "Total Loan Funds(aiii+biii)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(12, 6).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(12, 6).Formula = "SUM(R[-2]C:R[-1]C)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(12, 6).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(12, 6).TabStop = False
        Me.sprBalanceSheet_Sheet1.Cells.Get(12, 6).Tag = "TotalLoanFund"
        Me.sprBalanceSheet_Sheet1.Cells.Get(12, 6).Value = 0.0R
        Me.sprBalanceSheet_Sheet1.Cells.Get(13, 1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(13, 2).ColumnSpan = 4
        Me.sprBalanceSheet_Sheet1.Cells.Get(13, 2).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(13, 2).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(13, 2).Value = "3. Advances"
        Me.sprBalanceSheet_Sheet1.Cells.Get(13, 6).Tag = "Advances"
        Me.sprBalanceSheet_Sheet1.Cells.Get(14, 1).CellType = TextCellType1
        Me.sprBalanceSheet_Sheet1.Cells.Get(14, 1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(14, 1).Value = " "
        Me.sprBalanceSheet_Sheet1.Cells.Get(14, 2).ColumnSpan = 4
        Me.sprBalanceSheet_Sheet1.Cells.Get(14, 2).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(14, 2).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(14, 2).Value = "4.Sources of funds (1g + 2c +3)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(14, 6).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(14, 6).Formula = "R[-6]C+R[-2]C+R[-1]C"
        Me.sprBalanceSheet_Sheet1.Cells.Get(14, 6).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(14, 6).TabStop = False
        Me.sprBalanceSheet_Sheet1.Cells.Get(14, 6).Tag = "TotSourceFund"
        Me.sprBalanceSheet_Sheet1.Cells.Get(14, 6).Value = 0.0R
        Me.sprBalanceSheet_Sheet1.Cells.Get(15, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprBalanceSheet_Sheet1.Cells.Get(15, 1).Value = "B"
        Me.sprBalanceSheet_Sheet1.Cells.Get(15, 2).ColumnSpan = 4
        Me.sprBalanceSheet_Sheet1.Cells.Get(15, 2).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprBalanceSheet_Sheet1.Cells.Get(15, 2).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(15, 2).Value = "Application of funds"
        Me.sprBalanceSheet_Sheet1.Cells.Get(15, 6).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(15, 6).Locked = True
        TextCellType2.TextOrientation = FarPoint.Win.TextOrientation.FacingLeft
        TextCellType2.WordWrap = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(16, 0).CellType = TextCellType2
        Me.sprBalanceSheet_Sheet1.Cells.Get(16, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBalanceSheet_Sheet1.Cells.Get(16, 0).RowSpan = 31
        Me.sprBalanceSheet_Sheet1.Cells.Get(16, 0).Value = "APPLICATION OF FUNDS"
        Me.sprBalanceSheet_Sheet1.Cells.Get(16, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBalanceSheet_Sheet1.Cells.Get(16, 1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprBalanceSheet_Sheet1.Cells.Get(16, 1).Value = " "
        Me.sprBalanceSheet_Sheet1.Cells.Get(16, 2).ColumnSpan = 4
        Me.sprBalanceSheet_Sheet1.Cells.Get(16, 2).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprBalanceSheet_Sheet1.Cells.Get(16, 2).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(16, 2).Value = "1. Fixed assets"
        Me.sprBalanceSheet_Sheet1.Cells.Get(16, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(16, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(16, 6).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(16, 6).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(17, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(17, 1).RowSpan = 3
        Me.sprBalanceSheet_Sheet1.Cells.Get(17, 2).Value = "a"
        Me.sprBalanceSheet_Sheet1.Cells.Get(17, 3).ColumnSpan = 3
        Me.sprBalanceSheet_Sheet1.Cells.Get(17, 3).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(17, 3).Value = "Gross Block"
        Me.sprBalanceSheet_Sheet1.Cells.Get(17, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(17, 6).Tag = "GrossBlock"
        Me.sprBalanceSheet_Sheet1.Cells.Get(18, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(18, 2).Value = "b"
        Me.sprBalanceSheet_Sheet1.Cells.Get(18, 3).ColumnSpan = 3
        Me.sprBalanceSheet_Sheet1.Cells.Get(18, 3).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(18, 3).Value = "Depreciation"
        Me.sprBalanceSheet_Sheet1.Cells.Get(18, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(18, 6).Tag = "Depreciation"
        Me.sprBalanceSheet_Sheet1.Cells.Get(19, 2).Value = "c"
        Me.sprBalanceSheet_Sheet1.Cells.Get(19, 3).ColumnSpan = 3
        Me.sprBalanceSheet_Sheet1.Cells.Get(19, 3).Tag = "NetBlock"
        Me.sprBalanceSheet_Sheet1.Cells.Get(19, 3).Value = "Net Fixed Assets (1a-1b)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(19, 6).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(19, 6).Formula = "IF(R[-2]C-R[-1]C<0,0,R[-2]C-R[-1]C)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(19, 6).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(19, 6).TabStop = False
        Me.sprBalanceSheet_Sheet1.Cells.Get(19, 6).Tag = "NetBlock"
        Me.sprBalanceSheet_Sheet1.Cells.Get(19, 6).Value = 0.0R
        TextCellType3.TextOrientation = FarPoint.Win.TextOrientation.FacingLeft
        TextCellType3.WordWrap = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(20, 0).CellType = TextCellType3
        Me.sprBalanceSheet_Sheet1.Cells.Get(20, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBalanceSheet_Sheet1.Cells.Get(20, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBalanceSheet_Sheet1.Cells.Get(20, 1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(20, 1).Value = " "
        Me.sprBalanceSheet_Sheet1.Cells.Get(20, 2).ColumnSpan = 4
        Me.sprBalanceSheet_Sheet1.Cells.Get(20, 2).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(20, 2).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(20, 2).Value = "2. Investments kept in modes specified u/s 11(5) (2i+2ii+2iii)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(20, 6).BackColor = System.Drawing.Color.Transparent
        Me.sprBalanceSheet_Sheet1.Cells.Get(20, 6).Formula = "R[1]C+R[2]C+R[3]C"
        Me.sprBalanceSheet_Sheet1.Cells.Get(20, 6).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(20, 6).Tag = "InvstmntUS11_5"
        Me.sprBalanceSheet_Sheet1.Cells.Get(20, 6).Value = 0.0R
        Me.sprBalanceSheet_Sheet1.Cells.Get(21, 2).RowSpan = 3
        Me.sprBalanceSheet_Sheet1.Cells.Get(21, 3).Value = "i"
        Me.sprBalanceSheet_Sheet1.Cells.Get(21, 4).ColumnSpan = 2
        Me.sprBalanceSheet_Sheet1.Cells.Get(21, 4).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(21, 4).Value = "Investment out of donation received u/s 80G(2)(b) treated as corpus (B(5)i of schedule J)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(21, 6).Tag = "Invstmnt_Donation"
        Me.sprBalanceSheet_Sheet1.Cells.Get(22, 3).Value = "ii"
        Me.sprBalanceSheet_Sheet1.Cells.Get(22, 4).ColumnSpan = 2
        Me.sprBalanceSheet_Sheet1.Cells.Get(22, 4).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(22, 4).Value = "Investment out of other corpus (B(5)ii of schedule J"
        Me.sprBalanceSheet_Sheet1.Cells.Get(22, 6).Tag = "Invstmnt_OtherCorpus"
        Me.sprBalanceSheet_Sheet1.Cells.Get(23, 3).Value = "iii"
        Me.sprBalanceSheet_Sheet1.Cells.Get(23, 4).ColumnSpan = 2
        Me.sprBalanceSheet_Sheet1.Cells.Get(23, 4).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(23, 4).Value = "Other investments (B(5)vii-B(5)i-B(5)ii of schedule J)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(23, 6).Locked = False
        Me.sprBalanceSheet_Sheet1.Cells.Get(23, 6).TabStop = False
        Me.sprBalanceSheet_Sheet1.Cells.Get(23, 6).Tag = "OtherInvestment"
        Me.sprBalanceSheet_Sheet1.Cells.Get(24, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprBalanceSheet_Sheet1.Cells.Get(24, 2).Value = "3"
        Me.sprBalanceSheet_Sheet1.Cells.Get(24, 3).ColumnSpan = 3
        Me.sprBalanceSheet_Sheet1.Cells.Get(24, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprBalanceSheet_Sheet1.Cells.Get(24, 3).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(24, 3).Value = "Investments kept in modes other than specified u/s 11(5)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(24, 6).TabStop = False
        Me.sprBalanceSheet_Sheet1.Cells.Get(24, 6).Tag = "InvestmentOtherThanUS11_5"
        Me.sprBalanceSheet_Sheet1.Cells.Get(25, 1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(25, 2).ColumnSpan = 4
        Me.sprBalanceSheet_Sheet1.Cells.Get(25, 2).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(25, 2).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(25, 2).Value = "4. Current assets,loans and advances"
        Me.sprBalanceSheet_Sheet1.Cells.Get(25, 3).Value = "Current assets,loans and advances"
        Me.sprBalanceSheet_Sheet1.Cells.Get(25, 6).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(25, 6).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(26, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(26, 1).RowSpan = 20
        Me.sprBalanceSheet_Sheet1.Cells.Get(26, 2).Value = "a "
        Me.sprBalanceSheet_Sheet1.Cells.Get(26, 3).ColumnSpan = 3
        Me.sprBalanceSheet_Sheet1.Cells.Get(26, 3).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(26, 3).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(26, 3).Value = "Current assets"
        Me.sprBalanceSheet_Sheet1.Cells.Get(26, 4).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(26, 5).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(26, 6).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(26, 6).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(27, 2).RowSpan = 9
        Me.sprBalanceSheet_Sheet1.Cells.Get(27, 3).Value = "i"
        Me.sprBalanceSheet_Sheet1.Cells.Get(27, 4).ColumnSpan = 2
        Me.sprBalanceSheet_Sheet1.Cells.Get(27, 4).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(27, 4).Value = "Inventories"
        Me.sprBalanceSheet_Sheet1.Cells.Get(27, 6).TabStop = False
        Me.sprBalanceSheet_Sheet1.Cells.Get(27, 6).Tag = "Inventory"
        Me.sprBalanceSheet_Sheet1.Cells.Get(28, 3).Value = "ii"
        Me.sprBalanceSheet_Sheet1.Cells.Get(28, 4).ColumnSpan = 2
        Me.sprBalanceSheet_Sheet1.Cells.Get(28, 4).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(28, 4).Value = "Sundry Debtors"
        Me.sprBalanceSheet_Sheet1.Cells.Get(28, 6).Tag = "SundryDebtor"
        Me.sprBalanceSheet_Sheet1.Cells.Get(29, 3).Value = "iii"
        Me.sprBalanceSheet_Sheet1.Cells.Get(29, 4).ColumnSpan = 2
        Me.sprBalanceSheet_Sheet1.Cells.Get(29, 4).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(29, 4).Value = "Cash and Bank Balances"
        Me.sprBalanceSheet_Sheet1.Cells.Get(29, 6).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(29, 6).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(30, 3).RowSpan = 4
        Me.sprBalanceSheet_Sheet1.Cells.Get(30, 4).Value = "A"
        Me.sprBalanceSheet_Sheet1.Cells.Get(30, 5).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(30, 5).Value = "Balance with banks"
        Me.sprBalanceSheet_Sheet1.Cells.Get(30, 6).Tag = "BalWithBanks"
        Me.sprBalanceSheet_Sheet1.Cells.Get(31, 4).Value = "B"
        Me.sprBalanceSheet_Sheet1.Cells.Get(31, 5).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(31, 5).Value = "Cash-in-hand"
        Me.sprBalanceSheet_Sheet1.Cells.Get(31, 6).Tag = "CashInHand"
        Me.sprBalanceSheet_Sheet1.Cells.Get(32, 4).Value = "C"
        Me.sprBalanceSheet_Sheet1.Cells.Get(32, 5).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(32, 5).Value = "Others"
        Me.sprBalanceSheet_Sheet1.Cells.Get(32, 6).Tag = "Others"
        Me.sprBalanceSheet_Sheet1.Cells.Get(33, 4).Value = "D"
        Me.sprBalanceSheet_Sheet1.Cells.Get(33, 5).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(33, 5).Value = "Total Cash and cash equivalents (iiiA + iiiB + iiiC)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(33, 6).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(33, 6).Formula = "R[-3]C+R[-2]C+R[-1]C"
        Me.sprBalanceSheet_Sheet1.Cells.Get(33, 6).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(33, 6).TabStop = False
        Me.sprBalanceSheet_Sheet1.Cells.Get(33, 6).Tag = "TotCashNCashEquivalents"
        Me.sprBalanceSheet_Sheet1.Cells.Get(33, 6).Value = 0.0R
        Me.sprBalanceSheet_Sheet1.Cells.Get(34, 3).Value = "iv"
        Me.sprBalanceSheet_Sheet1.Cells.Get(34, 4).ColumnSpan = 2
        Me.sprBalanceSheet_Sheet1.Cells.Get(34, 4).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(34, 4).Value = "Other Current Assets"
        Me.sprBalanceSheet_Sheet1.Cells.Get(34, 6).Tag = "OtherCurrAssets"
        Me.sprBalanceSheet_Sheet1.Cells.Get(35, 3).Value = "v"
        Me.sprBalanceSheet_Sheet1.Cells.Get(35, 4).ColumnSpan = 2
        Me.sprBalanceSheet_Sheet1.Cells.Get(35, 4).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(35, 4).Value = "Total current assets (i +ii + iiiD + iv)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(35, 6).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(35, 6).Formula = "R[-8]C+R[-7]C+R[-2]C+R[-1]C"
        Me.sprBalanceSheet_Sheet1.Cells.Get(35, 6).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(35, 6).TabStop = False
        Me.sprBalanceSheet_Sheet1.Cells.Get(35, 6).Tag = "TotCurrAssets"
        Me.sprBalanceSheet_Sheet1.Cells.Get(35, 6).Value = 0.0R
        Me.sprBalanceSheet_Sheet1.Cells.Get(36, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(36, 2).Value = "b"
        Me.sprBalanceSheet_Sheet1.Cells.Get(36, 3).ColumnSpan = 3
        Me.sprBalanceSheet_Sheet1.Cells.Get(36, 3).Tag = "LoansandAdvances"
        Me.sprBalanceSheet_Sheet1.Cells.Get(36, 3).Value = "Loan and Advances"
        Me.sprBalanceSheet_Sheet1.Cells.Get(36, 6).Tag = "LoansandAdvances"
        Me.sprBalanceSheet_Sheet1.Cells.Get(37, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalanceSheet_Sheet1.Cells.Get(37, 2).Value = "c"
        Me.sprBalanceSheet_Sheet1.Cells.Get(37, 3).ColumnSpan = 3
        Me.sprBalanceSheet_Sheet1.Cells.Get(37, 3).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(37, 3).Value = "Total (av + b)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(37, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalanceSheet_Sheet1.Cells.Get(37, 6).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(37, 6).Formula = "R[-2]C+R[-1]C"
        Me.sprBalanceSheet_Sheet1.Cells.Get(37, 6).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(37, 6).TabStop = False
        Me.sprBalanceSheet_Sheet1.Cells.Get(37, 6).Tag = "Total"
        Me.sprBalanceSheet_Sheet1.Cells.Get(37, 6).Value = 0.0R
        Me.sprBalanceSheet_Sheet1.Cells.Get(38, 2).Value = "d"
        Me.sprBalanceSheet_Sheet1.Cells.Get(38, 3).ColumnSpan = 3
        Me.sprBalanceSheet_Sheet1.Cells.Get(38, 3).Locked = False
        Me.sprBalanceSheet_Sheet1.Cells.Get(38, 3).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(38, 3).Value = "Current liabilities and provisions"
        Me.sprBalanceSheet_Sheet1.Cells.Get(38, 6).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(38, 6).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(39, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(39, 2).RowSpan = 6
        Me.sprBalanceSheet_Sheet1.Cells.Get(39, 3).RowSpan = 4
        Me.sprBalanceSheet_Sheet1.Cells.Get(39, 3).Value = "i"
        Me.sprBalanceSheet_Sheet1.Cells.Get(39, 4).ColumnSpan = 2
        Me.sprBalanceSheet_Sheet1.Cells.Get(39, 4).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(39, 4).Value = "Current liabilities"
        Me.sprBalanceSheet_Sheet1.Cells.Get(39, 5).Value = "Cost of acquisition without indexation"
        Me.sprBalanceSheet_Sheet1.Cells.Get(39, 6).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(39, 6).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(40, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(40, 4).Value = "A"
        Me.sprBalanceSheet_Sheet1.Cells.Get(40, 5).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(40, 5).Value = "Sundry Creditors"
        Me.sprBalanceSheet_Sheet1.Cells.Get(40, 6).Tag = "SundryCreditor"
        Me.sprBalanceSheet_Sheet1.Cells.Get(41, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(41, 3).Value = "iii"
        Me.sprBalanceSheet_Sheet1.Cells.Get(41, 4).Value = "B"
        Me.sprBalanceSheet_Sheet1.Cells.Get(41, 5).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(41, 5).Value = "Other payables"
        Me.sprBalanceSheet_Sheet1.Cells.Get(41, 6).Tag = "OtherPayable"
        Me.sprBalanceSheet_Sheet1.Cells.Get(42, 4).Value = "C"
        Me.sprBalanceSheet_Sheet1.Cells.Get(42, 5).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(42, 5).Value = "Total (A + B)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(42, 6).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(42, 6).Formula = "SUM(R[-2]C:R[-1]C)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(42, 6).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(42, 6).TabStop = False
        Me.sprBalanceSheet_Sheet1.Cells.Get(42, 6).Tag = "TotalCurrLiabilitiesProviosions"
        Me.sprBalanceSheet_Sheet1.Cells.Get(42, 6).Value = 0.0R
        Me.sprBalanceSheet_Sheet1.Cells.Get(43, 3).Value = "ii"
        Me.sprBalanceSheet_Sheet1.Cells.Get(43, 4).ColumnSpan = 2
        Me.sprBalanceSheet_Sheet1.Cells.Get(43, 4).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(43, 4).Value = "Provisions"
        Me.sprBalanceSheet_Sheet1.Cells.Get(43, 6).Tag = "Provisions"
        Me.sprBalanceSheet_Sheet1.Cells.Get(44, 3).Value = "iii"
        Me.sprBalanceSheet_Sheet1.Cells.Get(44, 4).ColumnSpan = 2
        Me.sprBalanceSheet_Sheet1.Cells.Get(44, 4).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(44, 4).Value = "Total (iC + ii)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(44, 6).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(44, 6).Formula = "R[-2]C+R[-1]C"
        Me.sprBalanceSheet_Sheet1.Cells.Get(44, 6).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(44, 6).TabStop = False
        Me.sprBalanceSheet_Sheet1.Cells.Get(44, 6).Tag = "TotCurrLiabilitiesandprovisions"
        Me.sprBalanceSheet_Sheet1.Cells.Get(44, 6).Value = 0.0R
        Me.sprBalanceSheet_Sheet1.Cells.Get(45, 2).Value = "e"
        Me.sprBalanceSheet_Sheet1.Cells.Get(45, 3).ColumnSpan = 3
        Me.sprBalanceSheet_Sheet1.Cells.Get(45, 3).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(45, 3).Value = "Net Current Assets (4c – 4diii)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(45, 6).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(45, 6).Formula = "R[-8]C-R[-1]C"
        Me.sprBalanceSheet_Sheet1.Cells.Get(45, 6).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(45, 6).TabStop = False
        Me.sprBalanceSheet_Sheet1.Cells.Get(45, 6).Tag = "NetCurrAssets"
        Me.sprBalanceSheet_Sheet1.Cells.Get(45, 6).Value = 0.0R
        Me.sprBalanceSheet_Sheet1.Cells.Get(46, 1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(46, 1).Value = "5"
        Me.sprBalanceSheet_Sheet1.Cells.Get(46, 2).ColumnSpan = 4
        Me.sprBalanceSheet_Sheet1.Cells.Get(46, 2).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(46, 2).Locked = False
        Me.sprBalanceSheet_Sheet1.Cells.Get(46, 2).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(46, 2).Value = "Total, application of funds (1+2+3+4e)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(46, 6).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(46, 6).Formula = "R[-27]C+R[-26]C+R[-22]C+R[-1]C"
        Me.sprBalanceSheet_Sheet1.Cells.Get(46, 6).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(46, 6).TabStop = False
        Me.sprBalanceSheet_Sheet1.Cells.Get(46, 6).Tag = "TotalApplicationOfFunds"
        Me.sprBalanceSheet_Sheet1.Cells.Get(46, 6).Value = 0.0R
        Me.sprBalanceSheet_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprBalanceSheet_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprBalanceSheet_Sheet1.ColumnHeader.Visible = False
        Me.sprBalanceSheet_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprBalanceSheet_Sheet1.Columns.Get(0).Locked = True
        Me.sprBalanceSheet_Sheet1.Columns.Get(0).TabStop = False
        Me.sprBalanceSheet_Sheet1.Columns.Get(0).Width = 28.0!
        Me.sprBalanceSheet_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.Transparent
        TextCellType4.MaxLength = 1000
        TextCellType4.Multiline = True
        TextCellType4.WordWrap = True
        Me.sprBalanceSheet_Sheet1.Columns.Get(1).CellType = TextCellType4
        Me.sprBalanceSheet_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBalanceSheet_Sheet1.Columns.Get(1).Locked = True
        Me.sprBalanceSheet_Sheet1.Columns.Get(1).TabStop = False
        Me.sprBalanceSheet_Sheet1.Columns.Get(1).Width = 20.0!
        Me.sprBalanceSheet_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.Transparent
        TextCellType5.MaxLength = 1000
        TextCellType5.Multiline = True
        TextCellType5.WordWrap = True
        Me.sprBalanceSheet_Sheet1.Columns.Get(2).CellType = TextCellType5
        Me.sprBalanceSheet_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Columns.Get(2).Locked = True
        Me.sprBalanceSheet_Sheet1.Columns.Get(2).TabStop = False
        Me.sprBalanceSheet_Sheet1.Columns.Get(2).Width = 20.0!
        Me.sprBalanceSheet_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.Transparent
        TextCellType6.MaxLength = 1000
        TextCellType6.Multiline = True
        TextCellType6.WordWrap = True
        Me.sprBalanceSheet_Sheet1.Columns.Get(3).CellType = TextCellType6
        Me.sprBalanceSheet_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalanceSheet_Sheet1.Columns.Get(3).Locked = True
        Me.sprBalanceSheet_Sheet1.Columns.Get(3).TabStop = False
        Me.sprBalanceSheet_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBalanceSheet_Sheet1.Columns.Get(3).Width = 25.0!
        Me.sprBalanceSheet_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.Transparent
        TextCellType7.Multiline = True
        TextCellType7.WordWrap = True
        Me.sprBalanceSheet_Sheet1.Columns.Get(4).CellType = TextCellType7
        Me.sprBalanceSheet_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Columns.Get(4).Locked = False
        Me.sprBalanceSheet_Sheet1.Columns.Get(4).TabStop = False
        Me.sprBalanceSheet_Sheet1.Columns.Get(4).Width = 19.0!
        Me.sprBalanceSheet_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.Transparent
        TextCellType8.MaxLength = 1000
        TextCellType8.Multiline = True
        TextCellType8.WordWrap = True
        Me.sprBalanceSheet_Sheet1.Columns.Get(5).CellType = TextCellType8
        Me.sprBalanceSheet_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Columns.Get(5).Locked = True
        Me.sprBalanceSheet_Sheet1.Columns.Get(5).TabStop = False
        Me.sprBalanceSheet_Sheet1.Columns.Get(5).Width = 566.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -99999999999999.0R
        NumberCellType1.Separator = ","
        Me.sprBalanceSheet_Sheet1.Columns.Get(6).CellType = NumberCellType1
        Me.sprBalanceSheet_Sheet1.Columns.Get(6).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprBalanceSheet_Sheet1.Columns.Get(6).TabStop = True
        Me.sprBalanceSheet_Sheet1.Columns.Get(6).Width = 134.0!
        Me.sprBalanceSheet_Sheet1.FrozenColumnCount = 4
        CType(Me.sprBalanceSheet_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprBalanceSheet_Sheet1.RowHeader.Columns.Get(0).Width = 30.0!
        Me.sprBalanceSheet_Sheet1.RowHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprBalanceSheet_Sheet1.RowHeader.Visible = False
        CType(Me.sprBalanceSheet_Sheet1.Rows.Default, FarPoint.Win.Spread.Row).Height = 21.0!
        Me.sprBalanceSheet_Sheet1.Rows.Get(2).Height = 41.0!
        Me.sprBalanceSheet_Sheet1.Rows.Get(5).Height = 26.0!
        Me.sprBalanceSheet_Sheet1.Rows.Get(6).Height = 55.0!
        Me.sprBalanceSheet_Sheet1.Rows.Get(7).Height = 27.0!
        Me.sprBalanceSheet_Sheet1.Rows.Get(9).Height = 24.0!
        Me.sprBalanceSheet_Sheet1.Rows.Get(16).Height = 19.0!
        Me.sprBalanceSheet_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprBalanceSheet.SetViewportLeftColumn(0, 0, 4)
        Me.sprBalanceSheet.SetActiveViewport(0, 0, -1)
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 100
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 20
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblSave)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.lblDSCUseManual)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.lblInstruction)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1371, 39)
        Me.Panel1.TabIndex = 7
        '
        'lblSave
        '
        Me.lblSave.AutoSize = True
        Me.lblSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSave.ForeColor = System.Drawing.Color.DarkRed
        Me.lblSave.Location = New System.Drawing.Point(29, 11)
        Me.lblSave.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSave.Name = "lblSave"
        Me.lblSave.Size = New System.Drawing.Size(0, 17)
        Me.lblSave.TabIndex = 391
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TabControl1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 39)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1371, 858)
        Me.Panel2.TabIndex = 392
        '
        'frmUtilizationOfFund22
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1371, 897)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmUtilizationOfFund22"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TaxPro IT- Utilization Of Fund  (AOP-Trust)"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.pnl115TD.ResumeLayout(False)
        Me.pnl115TD.PerformLayout()
        CType(Me.sprET, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprET_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchLA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchLA_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr115TDDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr115TDDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr115TD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr115TD_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlOtherDetails.ResumeLayout(False)
        Me.pnlOtherDetails.PerformLayout()
        CType(Me.sprOtherDetails1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprOtherDetails1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprRegApprUnderOthITADtls, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprRegApprUnderOthITADtls_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprRegApprUnderITADtls, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprRegApprUnderITADtls_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprProjectDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprProjectDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprVC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprVC_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlInvestment.ResumeLayout(False)
        Me.pnlInvestment.PerformLayout()
        CType(Me.sprSchKPartB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchKPartB_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchjA2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchjA2_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPartD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPartD_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPartC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPartC_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPartB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPartB_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchJB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPartA_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchK_PointD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchK_PointD_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchK_PointC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchK_PointC_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchK_PointB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchK_PointB_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchK_PointA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchK_PointA_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.pnlUtilization.ResumeLayout(False)
        Me.pnlUtilization.PerformLayout()
        Me.pnlD.ResumeLayout(False)
        Me.pnlD.PerformLayout()
        CType(Me.sprScheduleD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprScheduleD_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbEC19.ResumeLayout(False)
        Me.grbEC19.PerformLayout()
        Me.pnlDetails.ResumeLayout(False)
        Me.pnlDetails.PerformLayout()
        CType(Me.sprAccumulated, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAccumulated_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbER.ResumeLayout(False)
        CType(Me.sprERDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprERDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbAI.ResumeLayout(False)
        Me.grbAI.PerformLayout()
        Me.pnlER.ResumeLayout(False)
        Me.pnlER.PerformLayout()
        CType(Me.sprER20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprER20_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprIncUS10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprIncUS10_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        CType(Me.sprSchLNamePY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchLNamePY_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.sprSchduleIE4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchduleIE4_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchduleIE3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchduleIE3_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        CType(Me.sprBalanceSheet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBalanceSheet_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
