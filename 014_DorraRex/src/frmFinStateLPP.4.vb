' Loads one assessee's saved balance sheet and profit and loss figures for one financial year into
' two spreadsheet grids, and keeps summary text boxes in step with the grids as they are edited.
' LoadData relies on intAssesseeNo and strFY being set before it is called. It reads one table per
' grid through GetTable, with column 3 holding the unsuffixed database fields and column 4 the
' fields ending in "1". The two Change handlers raise the blnChangeBS and blnChangePL flags and
' refresh the same summary boxes that LoadData fills.
Imports FarPoint.Win.Spread

Partial Public Class frmFinStateLPP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills both grids from the database and then sets the summary boxes from fixed cells. Only
    ''' grid rows that map to a database field are written; the rows between them are left as they
    ''' are.
    ''' </summary>
    Private Sub LoadData()
        ' Single quotes in both values are doubled so each value stays inside its quoted SQL
        ' literal. AssesseeNo is compared as a string, not as a number.
        StrSql = "Select * from FinStatementLLPBS where AssesseeNo='" & intAssesseeNo.ToString.Replace("'", "''") & "' and " & _
            "FY='" & strFY.ToString.Replace("'", "''") & "'"
        Dim dt As DataTable
        dt = GetTable(StrSql)
        ' With no matching row the balance sheet grid and its summary boxes are not touched, so
        ' any figures already on screen stay. With several matching rows only the first is used.
        If dt.Rows.Count > 0 Then
            ' Val turns the field's text into a number, giving 0 for an empty or non-numeric value
            ' such as a database null (which ToString renders as an empty string). The number is
            ' then converted back to text for the cell, so a stored "1,200" shows as 1.
            sprBalanceSheet_Sheet1.Cells(4, 3).Text = Val(dt.Rows(0)("PatCont").ToString)
            sprBalanceSheet_Sheet1.Cells(5, 3).Text = Val(dt.Rows(0)("PatAcc").ToString)
            sprBalanceSheet_Sheet1.Cells(6, 3).Text = Val(dt.Rows(0)("ResAndSur").ToString)
            sprBalanceSheet_Sheet1.Cells(9, 3).Text = Val(dt.Rows(0)("LTborrow").ToString)
            sprBalanceSheet_Sheet1.Cells(10, 3).Text = Val(dt.Rows(0)("DefTaxLib").ToString)
            sprBalanceSheet_Sheet1.Cells(11, 3).Text = Val(dt.Rows(0)("OthLTlib").ToString)
            sprBalanceSheet_Sheet1.Cells(12, 3).Text = Val(dt.Rows(0)("LTProvision").ToString)
            sprBalanceSheet_Sheet1.Cells(15, 3).Text = Val(dt.Rows(0)("STborrow").ToString)
            sprBalanceSheet_Sheet1.Cells(16, 3).Text = Val(dt.Rows(0)("TradePay").ToString)
            sprBalanceSheet_Sheet1.Cells(17, 3).Text = Val(dt.Rows(0)("OtherCurLib").ToString)
            sprBalanceSheet_Sheet1.Cells(18, 3).Text = Val(dt.Rows(0)("STProvision").ToString)
            sprBalanceSheet_Sheet1.Cells(24, 3).Text = Val(dt.Rows(0)("PropPlantEquip").ToString)
            sprBalanceSheet_Sheet1.Cells(25, 3).Text = Val(dt.Rows(0)("IntanAsset").ToString)
            sprBalanceSheet_Sheet1.Cells(26, 3).Text = Val(dt.Rows(0)("Capitalwork").ToString)
            sprBalanceSheet_Sheet1.Cells(27, 3).Text = Val(dt.Rows(0)("IntTanDevlop").ToString)
            sprBalanceSheet_Sheet1.Cells(28, 3).Text = Val(dt.Rows(0)("NonCurInvest").ToString)
            sprBalanceSheet_Sheet1.Cells(29, 3).Text = Val(dt.Rows(0)("DepTaxAsset").ToString)
            sprBalanceSheet_Sheet1.Cells(30, 3).Text = Val(dt.Rows(0)("LTLoanAdv").ToString)
            sprBalanceSheet_Sheet1.Cells(31, 3).Text = Val(dt.Rows(0)("OthNoncurAsset").ToString)
            sprBalanceSheet_Sheet1.Cells(34, 3).Text = Val(dt.Rows(0)("CurInvet").ToString)
            sprBalanceSheet_Sheet1.Cells(35, 3).Text = Val(dt.Rows(0)("Inventories").ToString)
            sprBalanceSheet_Sheet1.Cells(36, 3).Text = Val(dt.Rows(0)("Traderecive").ToString)
            sprBalanceSheet_Sheet1.Cells(37, 3).Text = Val(dt.Rows(0)("CashBankBal").ToString)
            sprBalanceSheet_Sheet1.Cells(38, 3).Text = Val(dt.Rows(0)("STLoanAdv").ToString)
            sprBalanceSheet_Sheet1.Cells(39, 3).Text = Val(dt.Rows(0)("OthCurAsset").ToString)

            ' Column 4 is filled in the same row order from the fields with a "1" suffix, giving a
            ' second set of figures beside column 3.
            sprBalanceSheet_Sheet1.Cells(4, 4).Text = Val(dt.Rows(0)("PatCont1").ToString)
            sprBalanceSheet_Sheet1.Cells(5, 4).Text = Val(dt.Rows(0)("PatAcc1").ToString)
            sprBalanceSheet_Sheet1.Cells(6, 4).Text = Val(dt.Rows(0)("ResAndSur1").ToString)
            sprBalanceSheet_Sheet1.Cells(9, 4).Text = Val(dt.Rows(0)("LTborrow1").ToString)
            sprBalanceSheet_Sheet1.Cells(10, 4).Text = Val(dt.Rows(0)("DefTaxLib1").ToString)
            sprBalanceSheet_Sheet1.Cells(11, 4).Text = Val(dt.Rows(0)("OthLTlib1").ToString)
            sprBalanceSheet_Sheet1.Cells(12, 4).Text = Val(dt.Rows(0)("LTProvision1").ToString)
            sprBalanceSheet_Sheet1.Cells(15, 4).Text = Val(dt.Rows(0)("STborrow1").ToString)
            sprBalanceSheet_Sheet1.Cells(16, 4).Text = Val(dt.Rows(0)("TradePay1").ToString)
            sprBalanceSheet_Sheet1.Cells(17, 4).Text = Val(dt.Rows(0)("OtherCurLib1").ToString)
            sprBalanceSheet_Sheet1.Cells(18, 4).Text = Val(dt.Rows(0)("STProvision1").ToString)
            sprBalanceSheet_Sheet1.Cells(24, 4).Text = Val(dt.Rows(0)("PropPlantEquip1").ToString)
            sprBalanceSheet_Sheet1.Cells(25, 4).Text = Val(dt.Rows(0)("IntanAsset1").ToString)
            sprBalanceSheet_Sheet1.Cells(26, 4).Text = Val(dt.Rows(0)("Capitalwork1").ToString)
            sprBalanceSheet_Sheet1.Cells(27, 4).Text = Val(dt.Rows(0)("IntTanDevlop1").ToString)
            sprBalanceSheet_Sheet1.Cells(28, 4).Text = Val(dt.Rows(0)("NonCurInvest1").ToString)
            sprBalanceSheet_Sheet1.Cells(29, 4).Text = Val(dt.Rows(0)("DepTaxAsset1").ToString)
            sprBalanceSheet_Sheet1.Cells(30, 4).Text = Val(dt.Rows(0)("LTLoanAdv1").ToString)
            sprBalanceSheet_Sheet1.Cells(31, 4).Text = Val(dt.Rows(0)("OthNoncurAsset1").ToString)
            sprBalanceSheet_Sheet1.Cells(34, 4).Text = Val(dt.Rows(0)("CurInvet1").ToString)
            sprBalanceSheet_Sheet1.Cells(35, 4).Text = Val(dt.Rows(0)("Inventories1").ToString)
            sprBalanceSheet_Sheet1.Cells(36, 4).Text = Val(dt.Rows(0)("Traderecive1").ToString)
            sprBalanceSheet_Sheet1.Cells(37, 4).Text = Val(dt.Rows(0)("CashBankBal1").ToString)
            sprBalanceSheet_Sheet1.Cells(38, 4).Text = Val(dt.Rows(0)("STLoanAdv1").ToString)
            sprBalanceSheet_Sheet1.Cells(39, 4).Text = Val(dt.Rows(0)("OthCurAsset1").ToString)

            ' Each summary box shows row 20 minus row 41 of its column; for example 500 in row 20
            ' and 480 in row 41 gives 20. These values are computed here as in
            ' sprBalanceSheet_Change, so the boxes match the figures just loaded.
            txtbscol1.Text = Val(sprBalanceSheet_Sheet1.Cells(20, 3).Text) - Val(sprBalanceSheet_Sheet1.Cells(41, 3).Text)
            txtbscol2.Text = Val(sprBalanceSheet_Sheet1.Cells(20, 4).Text) - Val(sprBalanceSheet_Sheet1.Cells(41, 4).Text)
        End If

        ' The same AssesseeNo and FY filter is applied to the profit and loss table, reusing
        ' StrSql.
        StrSql = "Select * from FinStatementLLPPL where AssesseeNo='" & intAssesseeNo.ToString.Replace("'", "''") & "' and " & _
            "FY='" & strFY.ToString.Replace("'", "''") & "'"
        Dim dtp As DataTable
        dtp = GetTable(StrSql)
        ' As with the balance sheet, a missing row leaves the profit and loss grid and its totals
        ' unchanged, and only the first row is read.
        If dtp.Rows.Count > 0 Then
            sprPL_Sheet1.Cells(1, 3).Text = Val(dtp.Rows(0)("RevenueOpp").ToString)
            sprPL_Sheet1.Cells(2, 3).Text = Val(dtp.Rows(0)("OthIncome").ToString)
            sprPL_Sheet1.Cells(5, 3).Text = Val(dtp.Rows(0)("CostGold").ToString)
            sprPL_Sheet1.Cells(6, 3).Text = Val(dtp.Rows(0)("EmpExp").ToString)
            sprPL_Sheet1.Cells(7, 3).Text = Val(dtp.Rows(0)("FinCost").ToString)
            sprPL_Sheet1.Cells(8, 3).Text = Val(dtp.Rows(0)("Depreciation").ToString)
            sprPL_Sheet1.Cells(9, 3).Text = Val(dtp.Rows(0)("OthExp").ToString)
            sprPL_Sheet1.Cells(12, 3).Text = Val(dtp.Rows(0)("ExcepItems").ToString)
            sprPL_Sheet1.Cells(14, 3).Text = Val(dtp.Rows(0)("ExtraItems").ToString)
            sprPL_Sheet1.Cells(16, 3).Text = Val(dtp.Rows(0)("PartnerRenum").ToString)
            sprPL_Sheet1.Cells(19, 3).Text = Val(dtp.Rows(0)("CurTax").ToString)
            sprPL_Sheet1.Cells(20, 3).Text = Val(dtp.Rows(0)("ExShortProv").ToString)
            sprPL_Sheet1.Cells(21, 3).Text = Val(dtp.Rows(0)("DefTax").ToString)
            sprPL_Sheet1.Cells(24, 3).Text = Val(dtp.Rows(0)("PLDisc").ToString)
            sprPL_Sheet1.Cells(25, 3).Text = Val(dtp.Rows(0)("TaxExpn").ToString)

            sprPL_Sheet1.Cells(1, 4).Text = Val(dtp.Rows(0)("RevenueOpp1").ToString)
            sprPL_Sheet1.Cells(2, 4).Text = Val(dtp.Rows(0)("OthIncome1").ToString)
            sprPL_Sheet1.Cells(5, 4).Text = Val(dtp.Rows(0)("CostGold1").ToString)
            sprPL_Sheet1.Cells(6, 4).Text = Val(dtp.Rows(0)("EmpExp1").ToString)
            sprPL_Sheet1.Cells(7, 4).Text = Val(dtp.Rows(0)("FinCost1").ToString)
            sprPL_Sheet1.Cells(8, 4).Text = Val(dtp.Rows(0)("Depreciation1").ToString)
            sprPL_Sheet1.Cells(9, 4).Text = Val(dtp.Rows(0)("OthExp1").ToString)
            sprPL_Sheet1.Cells(12, 4).Text = Val(dtp.Rows(0)("ExcepItems1").ToString)
            sprPL_Sheet1.Cells(14, 4).Text = Val(dtp.Rows(0)("ExtraItems1").ToString)
            sprPL_Sheet1.Cells(16, 4).Text = Val(dtp.Rows(0)("PartnerRenum1").ToString)
            sprPL_Sheet1.Cells(19, 4).Text = Val(dtp.Rows(0)("CurTax1").ToString)
            sprPL_Sheet1.Cells(20, 4).Text = Val(dtp.Rows(0)("ExShortProv1").ToString)
            sprPL_Sheet1.Cells(21, 4).Text = Val(dtp.Rows(0)("DefTax1").ToString)
            sprPL_Sheet1.Cells(24, 4).Text = Val(dtp.Rows(0)("PLDisc1").ToString)
            sprPL_Sheet1.Cells(25, 4).Text = Val(dtp.Rows(0)("TaxExpn1").ToString)

            ' The totals are copied from row 27 of each column; the code here does not add up the
            ' loaded rows itself. A non-numeric cell gives 0.
            txtPL1Total.Text = Val(sprPL_Sheet1.Cells(27, 3).Text)
            txtPL2Total.Text = Val(sprPL_Sheet1.Cells(27, 4).Text)
        End If
    End Sub

    ''' <summary>
    ''' Any edit to the balance sheet grid marks it as changed and recomputes both difference boxes
    ''' from rows 20 and 41, using the same formula as LoadData.
    ''' </summary>
    Private Sub sprBalanceSheet_Change(sender As Object, e As ChangeEventArgs) Handles sprBalanceSheet.Change
        blnChangeBS = True
        txtbscol1.Text = Val(sprBalanceSheet_Sheet1.Cells(20, 3).Text) - Val(sprBalanceSheet_Sheet1.Cells(41, 3).Text)
        txtbscol2.Text = Val(sprBalanceSheet_Sheet1.Cells(20, 4).Text) - Val(sprBalanceSheet_Sheet1.Cells(41, 4).Text)
    End Sub

    ''' <summary>
    ''' Any edit to the profit and loss grid marks it as changed and refreshes both totals from row
    ''' 27, the same cells LoadData reads.
    ''' </summary>
    Private Sub sprPL_Change(sender As Object, e As ChangeEventArgs) Handles sprPL.Change
        blnChangePL = True
        txtPL1Total.Text = Val(sprPL_Sheet1.Cells(27, 3).Text)
        txtPL2Total.Text = Val(sprPL_Sheet1.Cells(27, 4).Text)
    End Sub

End Class
