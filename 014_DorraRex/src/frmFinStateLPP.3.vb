' Saves the form's balance-sheet and profit-and-loss grids into the FinStatementLLPBS and
' FinStatementLLPPL tables, keyed by the shared DorraRex.intAssesseeNo and DorraRex.strFY values.
' For each table, SaveData deletes the rows stored under that key and loads a matching Select to
' get a DataTable with the table's columns. It then fills one new row from fixed cell positions
' and hands it to Connect.UpdateDataSet. Both passes reuse the shared DorraRex.StrSql string, so
' each update depends on it still holding that table's Select text.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmFinStateLPP
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Writes one balance-sheet row and then one profit-and-loss row for the current assessee and
	''' year, replacing whatever was stored under that key before.
	''' </summary>
	Private Sub SaveData()
		' Deleting first means saving the same assessee and year again replaces the old row
		' instead of adding a second one.
		DorraRex.StrSql = "Delete from FinStatementLLPBS where AssesseeNo='" & DorraRex.intAssesseeNo.ToString & "' and FY='" & DorraRex.strFY.ToString & "'"
		Connect.RunSql(DorraRex.StrSql)
		' Because the delete already ran, this Select should return no rows. The table is still
		' useful as an empty shell carrying the column layout that NewRow needs.
		DorraRex.StrSql = "Select * from FinStatementLLPBS where AssesseeNo='" & DorraRex.intAssesseeNo.ToString & "' and FY='" & DorraRex.strFY.ToString & "'"
		Dim dt As DataTable = Connect.GetTable(DorraRex.StrSql)
		Dim dr As DataRow = dt.NewRow()
		dr("AssesseeNo") = DorraRex.intAssesseeNo.ToString
		dr("FY") = DorraRex.strFY.ToString
		' Grid column 3 feeds the fields without a suffix. Val reads the leading number of the
		' cell's text and returns a Double, so "1500.50" gives 1500.5 and text with no leading
		' digit gives 0.
		dr("PatCont") = Val(sprBalanceSheet_Sheet1.Cells(4, 3).Value)
		dr("PatAcc") = Val(sprBalanceSheet_Sheet1.Cells(5, 3).Value)
		dr("ResAndSur") = Val(sprBalanceSheet_Sheet1.Cells(6, 3).Value)

		' Grid rows 7–8, 13–14 and 19–23 are not read. Only the rows named here reach the
		' database.
		dr("LTborrow") = Val(sprBalanceSheet_Sheet1.Cells(9, 3).Value)
		dr("DefTaxLib") = Val(sprBalanceSheet_Sheet1.Cells(10, 3).Value)
		dr("OthLTlib") = Val(sprBalanceSheet_Sheet1.Cells(11, 3).Value)
		dr("LTProvision") = Val(sprBalanceSheet_Sheet1.Cells(12, 3).Value)

		dr("STborrow") = Val(sprBalanceSheet_Sheet1.Cells(15, 3).Value)
		dr("TradePay") = Val(sprBalanceSheet_Sheet1.Cells(16, 3).Value)
		dr("OtherCurLib") = Val(sprBalanceSheet_Sheet1.Cells(17, 3).Value)
		dr("STProvision") = Val(sprBalanceSheet_Sheet1.Cells(18, 3).Value)

		' Asset rows start at 24. Rows 32–33 are skipped between the two asset groups.
		dr("PropPlantEquip") = Val(sprBalanceSheet_Sheet1.Cells(24, 3).Value)
		dr("IntanAsset") = Val(sprBalanceSheet_Sheet1.Cells(25, 3).Value)
		dr("Capitalwork") = Val(sprBalanceSheet_Sheet1.Cells(26, 3).Value)
		dr("IntTanDevlop") = Val(sprBalanceSheet_Sheet1.Cells(27, 3).Value)
		dr("NonCurInvest") = Val(sprBalanceSheet_Sheet1.Cells(28, 3).Value)
		dr("DepTaxAsset") = Val(sprBalanceSheet_Sheet1.Cells(29, 3).Value)
		dr("LTLoanAdv") = Val(sprBalanceSheet_Sheet1.Cells(30, 3).Value)
		dr("OthNoncurAsset") = Val(sprBalanceSheet_Sheet1.Cells(31, 3).Value)

		dr("CurInvet") = Val(sprBalanceSheet_Sheet1.Cells(34, 3).Value)
		dr("Inventories") = Val(sprBalanceSheet_Sheet1.Cells(35, 3).Value)
		dr("Traderecive") = Val(sprBalanceSheet_Sheet1.Cells(36, 3).Value)
		dr("CashBankBal") = Val(sprBalanceSheet_Sheet1.Cells(37, 3).Value)
		dr("STLoanAdv") = Val(sprBalanceSheet_Sheet1.Cells(38, 3).Value)
		dr("OthCurAsset") = Val(sprBalanceSheet_Sheet1.Cells(39, 3).Value)

		' The same row positions are read again from grid column 4. Those values go to the fields
		' ending in "1", so each item is stored once per column.
		dr("PatCont1") = Val(sprBalanceSheet_Sheet1.Cells(4, 4).Value)
		dr("PatAcc1") = Val(sprBalanceSheet_Sheet1.Cells(5, 4).Value)
		dr("ResAndSur1") = Val(sprBalanceSheet_Sheet1.Cells(6, 4).Value)

		dr("LTborrow1") = Val(sprBalanceSheet_Sheet1.Cells(9, 4).Value)
		dr("DefTaxLib1") = Val(sprBalanceSheet_Sheet1.Cells(10, 4).Value)
		dr("OthLTlib1") = Val(sprBalanceSheet_Sheet1.Cells(11, 4).Value)
		dr("LTProvision1") = Val(sprBalanceSheet_Sheet1.Cells(12, 4).Value)

		dr("STborrow1") = Val(sprBalanceSheet_Sheet1.Cells(15, 4).Value)
		dr("TradePay1") = Val(sprBalanceSheet_Sheet1.Cells(16, 4).Value)
		dr("OtherCurLib1") = Val(sprBalanceSheet_Sheet1.Cells(17, 4).Value)
		dr("STProvision1") = Val(sprBalanceSheet_Sheet1.Cells(18, 4).Value)

		dr("PropPlantEquip1") = Val(sprBalanceSheet_Sheet1.Cells(24, 4).Value)
		dr("IntanAsset1") = Val(sprBalanceSheet_Sheet1.Cells(25, 4).Value)
		dr("Capitalwork1") = Val(sprBalanceSheet_Sheet1.Cells(26, 4).Value)
		dr("IntTanDevlop1") = Val(sprBalanceSheet_Sheet1.Cells(27, 4).Value)
		dr("NonCurInvest1") = Val(sprBalanceSheet_Sheet1.Cells(28, 4).Value)
		dr("DepTaxAsset1") = Val(sprBalanceSheet_Sheet1.Cells(29, 4).Value)
		dr("LTLoanAdv1") = Val(sprBalanceSheet_Sheet1.Cells(30, 4).Value)
		dr("OthNoncurAsset1") = Val(sprBalanceSheet_Sheet1.Cells(31, 4).Value)

		dr("CurInvet1") = Val(sprBalanceSheet_Sheet1.Cells(34, 4).Value)
		dr("Inventories1") = Val(sprBalanceSheet_Sheet1.Cells(35, 4).Value)
		dr("Traderecive1") = Val(sprBalanceSheet_Sheet1.Cells(36, 4).Value)
		dr("CashBankBal1") = Val(sprBalanceSheet_Sheet1.Cells(37, 4).Value)
		dr("STLoanAdv1") = Val(sprBalanceSheet_Sheet1.Cells(38, 4).Value)
		dr("OthCurAsset1") = Val(sprBalanceSheet_Sheet1.Cells(39, 4).Value)

		dt.Rows.Add(dr)
		' StrSql still holds the Select from above at this point, so the update receives the same
		' statement that produced dt.
		Connect.UpdateDataSet(DorraRex.StrSql, dt)
		dt.Dispose()

		' The profit-and-loss sheet repeats the balance-sheet pattern: delete by key, Select for
		' the shape, build one row, then update.
		DorraRex.StrSql = "Delete from FinStatementLLPPL where AssesseeNo='" & DorraRex.intAssesseeNo.ToString & "' and FY='" & DorraRex.strFY.ToString & "'"
		Connect.RunSql(DorraRex.StrSql)
		DorraRex.StrSql = "Select * from FinStatementLLPPL where AssesseeNo='" & DorraRex.intAssesseeNo.ToString & "' and FY='" & DorraRex.strFY.ToString & "'"
		dt = Connect.GetTable(DorraRex.StrSql)
		dr = dt.NewRow()
		dr("AssesseeNo") = DorraRex.intAssesseeNo.ToString
		dr("FY") = DorraRex.strFY.ToString
		' This sheet uses only rows 1, 2, 5–9, 12, 14, 16, 19–21, 24 and 25. Column 3 fills the
		' plain fields and column 4 fills the "1" fields.
		dr("RevenueOpp") = Val(sprPL_Sheet1.Cells(1, 3).Value)
		dr("OthIncome") = Val(sprPL_Sheet1.Cells(2, 3).Value)
		dr("CostGold") = Val(sprPL_Sheet1.Cells(5, 3).Value)
		dr("EmpExp") = Val(sprPL_Sheet1.Cells(6, 3).Value)
		dr("FinCost") = Val(sprPL_Sheet1.Cells(7, 3).Value)
		dr("Depreciation") = Val(sprPL_Sheet1.Cells(8, 3).Value)
		dr("OthExp") = Val(sprPL_Sheet1.Cells(9, 3).Value)
		dr("ExcepItems") = Val(sprPL_Sheet1.Cells(12, 3).Value)
		dr("ExtraItems") = Val(sprPL_Sheet1.Cells(14, 3).Value)
		dr("PartnerRenum") = Val(sprPL_Sheet1.Cells(16, 3).Value)
		dr("CurTax") = Val(sprPL_Sheet1.Cells(19, 3).Value)
		dr("ExShortProv") = Val(sprPL_Sheet1.Cells(20, 3).Value)
		dr("DefTax") = Val(sprPL_Sheet1.Cells(21, 3).Value)
		dr("PLDisc") = Val(sprPL_Sheet1.Cells(24, 3).Value)
		dr("TaxExpn") = Val(sprPL_Sheet1.Cells(25, 3).Value)

		dr("RevenueOpp1") = Val(sprPL_Sheet1.Cells(1, 4).Value)
		dr("OthIncome1") = Val(sprPL_Sheet1.Cells(2, 4).Value)
		dr("CostGold1") = Val(sprPL_Sheet1.Cells(5, 4).Value)
		dr("EmpExp1") = Val(sprPL_Sheet1.Cells(6, 4).Value)
		dr("FinCost1") = Val(sprPL_Sheet1.Cells(7, 4).Value)
		dr("Depreciation1") = Val(sprPL_Sheet1.Cells(8, 4).Value)
		dr("OthExp1") = Val(sprPL_Sheet1.Cells(9, 4).Value)
		dr("ExcepItems1") = Val(sprPL_Sheet1.Cells(12, 4).Value)
		dr("ExtraItems1") = Val(sprPL_Sheet1.Cells(14, 4).Value)
		dr("PartnerRenum1") = Val(sprPL_Sheet1.Cells(16, 4).Value)
		dr("CurTax1") = Val(sprPL_Sheet1.Cells(19, 4).Value)
		dr("ExShortProv1") = Val(sprPL_Sheet1.Cells(20, 4).Value)
		dr("DefTax1") = Val(sprPL_Sheet1.Cells(21, 4).Value)
		dr("PLDisc1") = Val(sprPL_Sheet1.Cells(24, 4).Value)
		dr("TaxExpn1") = Val(sprPL_Sheet1.Cells(25, 4).Value)

		dt.Rows.Add(dr)
		Connect.UpdateDataSet(DorraRex.StrSql, dt)
		dt.Dispose()
		' The confirmation is shown once, after both tables are written. Nothing here checks the
		' result of the delete or update calls before showing it.
		DorraRex.ShowMessage("Balance Sheet/P & L Data Saved Successfully.")
	End Sub
End Class
