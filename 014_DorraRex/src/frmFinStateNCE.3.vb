' Saves the balance-sheet and P & L figures typed into this form's two spreadsheets as one row
' each in FinStatementNCEBS and FinStatementNCEPL, keyed by intAssesseeNo and strFY. SaveData
' treats both tables the same way: it deletes the key's existing row with RunSql, fetches an
' empty, schema-shaped table with GetTable, fills one new row from fixed cells, and passes that
' row to UpdateDataSet. The balance sheet is written before the P & L, and the success message is
' shown only after both. intAssesseeNo and strFY must already hold the record's key when SaveData
' runs.
Partial Public Class frmFinStateNCE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces rather than edits, so saving the same assessee and year twice leaves one row per
    ''' table, not two.
    ''' </summary>
    Private Sub SaveData()

        ' Apostrophes in the year are doubled so the quoted literal stays intact; for example, a
        ' year written as 2019'20 is sent as 2019''20.
        StrSql = "Delete from FinStatementNCEBS where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY.ToString.Replace("'", "''") & "'"
        RunSql(StrSql)
        ' Because the delete just ran, this query returns no rows and serves only to give NewRow
        ' the table's column layout.
        StrSql = "Select * from FinStatementNCEBS where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY.ToString.Replace("'", "''") & "'"
        Dim adp As DataTable = GetTable(StrSql)
        Dim dr As DataRow
        dr = adp.NewRow
        ' Key columns are written as the raw strings, not the escaped ones, because these values
        ' go through the DataRow rather than through SQL text.
        dr("AssesseeNo") = intAssesseeNo.ToString
        dr("FY") = strFY.ToString
        ' Val turns each cell into a Double and reads only the leading numeric part, so a blank
        ' cell stores 0 and "12.5" stores 12.5. Column 3 feeds the unsuffixed fields, and rows
        ' missing from this list, such as 5, 6, 11, 12, 17 to 21, 30 and 31, are never stored.
        dr("OwnCapAcc") = Val(sprBalanceSheet_Sheet1.Cells(3, 3).Value)
        dr("ResAndSur") = Val(sprBalanceSheet_Sheet1.Cells(4, 3).Value)
        dr("LTborrow") = Val(sprBalanceSheet_Sheet1.Cells(7, 3).Value)
        dr("DefTaxLib") = Val(sprBalanceSheet_Sheet1.Cells(8, 3).Value)
        dr("OthLTlib") = Val(sprBalanceSheet_Sheet1.Cells(9, 3).Value)
        dr("LTProvision") = Val(sprBalanceSheet_Sheet1.Cells(10, 3).Value)
        dr("STborrow") = Val(sprBalanceSheet_Sheet1.Cells(13, 3).Value)
        dr("TradePay") = Val(sprBalanceSheet_Sheet1.Cells(14, 3).Value)
        dr("OtherCurLib") = Val(sprBalanceSheet_Sheet1.Cells(15, 3).Value)
        dr("STProvision") = Val(sprBalanceSheet_Sheet1.Cells(16, 3).Value)
        dr("PropPlantEquip") = Val(sprBalanceSheet_Sheet1.Cells(22, 3).Value)
        dr("IntanAsset") = Val(sprBalanceSheet_Sheet1.Cells(23, 3).Value)
        dr("Capitalwork") = Val(sprBalanceSheet_Sheet1.Cells(24, 3).Value)
        dr("IntTanDevlop") = Val(sprBalanceSheet_Sheet1.Cells(25, 3).Value)
        dr("NonCurInvest") = Val(sprBalanceSheet_Sheet1.Cells(26, 3).Value)
        dr("DepTaxAsset") = Val(sprBalanceSheet_Sheet1.Cells(27, 3).Value)
        dr("LTLoanAdv") = Val(sprBalanceSheet_Sheet1.Cells(28, 3).Value)
        dr("OthNoncurAsset") = Val(sprBalanceSheet_Sheet1.Cells(29, 3).Value)
        dr("CurInvet") = Val(sprBalanceSheet_Sheet1.Cells(32, 3).Value)
        dr("Inventories") = Val(sprBalanceSheet_Sheet1.Cells(33, 3).Value)
        dr("Traderecive") = Val(sprBalanceSheet_Sheet1.Cells(34, 3).Value)
        dr("CashBankBal") = Val(sprBalanceSheet_Sheet1.Cells(35, 3).Value)
        dr("STLoanAdv") = Val(sprBalanceSheet_Sheet1.Cells(36, 3).Value)
        dr("OthCurAsset") = Val(sprBalanceSheet_Sheet1.Cells(37, 3).Value)
        ' The same rows from column 4 go to the fields ending in 1, so each row in the database
        ' holds both sheet columns side by side.
        dr("OwnCapAcc1") = Val(sprBalanceSheet_Sheet1.Cells(3, 4).Value)
        dr("ResAndSur1") = Val(sprBalanceSheet_Sheet1.Cells(4, 4).Value)
        dr("LTborrow1") = Val(sprBalanceSheet_Sheet1.Cells(7, 4).Value)
        dr("DefTaxLib1") = Val(sprBalanceSheet_Sheet1.Cells(8, 4).Value)
        dr("OthLTlib1") = Val(sprBalanceSheet_Sheet1.Cells(9, 4).Value)
        dr("LTProvision1") = Val(sprBalanceSheet_Sheet1.Cells(10, 4).Value)
        dr("STborrow1") = Val(sprBalanceSheet_Sheet1.Cells(13, 4).Value)
        dr("TradePay1") = Val(sprBalanceSheet_Sheet1.Cells(14, 4).Value)
        dr("OtherCurLib1") = Val(sprBalanceSheet_Sheet1.Cells(15, 4).Value)
        dr("STProvision1") = Val(sprBalanceSheet_Sheet1.Cells(16, 4).Value)
        dr("PropPlantEquip1") = Val(sprBalanceSheet_Sheet1.Cells(22, 4).Value)
        dr("IntanAsset1") = Val(sprBalanceSheet_Sheet1.Cells(23, 4).Value)
        dr("Capitalwork1") = Val(sprBalanceSheet_Sheet1.Cells(24, 4).Value)
        dr("IntTanDevlop1") = Val(sprBalanceSheet_Sheet1.Cells(25, 4).Value)
        dr("NonCurInvest1") = Val(sprBalanceSheet_Sheet1.Cells(26, 4).Value)
        dr("DepTaxAsset1") = Val(sprBalanceSheet_Sheet1.Cells(27, 4).Value)
        dr("LTLoanAdv1") = Val(sprBalanceSheet_Sheet1.Cells(28, 4).Value)
        dr("OthNoncurAsset1") = Val(sprBalanceSheet_Sheet1.Cells(29, 4).Value)
        dr("CurInvet1") = Val(sprBalanceSheet_Sheet1.Cells(32, 4).Value)
        dr("Inventories1") = Val(sprBalanceSheet_Sheet1.Cells(33, 4).Value)
        dr("Traderecive1") = Val(sprBalanceSheet_Sheet1.Cells(34, 4).Value)
        dr("CashBankBal1") = Val(sprBalanceSheet_Sheet1.Cells(35, 4).Value)
        dr("STLoanAdv1") = Val(sprBalanceSheet_Sheet1.Cells(36, 4).Value)
        dr("OthCurAsset1") = Val(sprBalanceSheet_Sheet1.Cells(37, 4).Value)
        adp.Rows.Add(dr)
        ' UpdateDataSet gets the same Select text that built the table and runs only after the row
        ' has been added, so the new row is the one to be written.
        UpdateDataSet(StrSql, adp)
        adp.Dispose()
        ' The P & L table gets the same delete, empty-select and insert sequence, and the adp
        ' variable is pointed at a fresh table because the previous one was disposed.
        StrSql = "Delete from FinStatementNCEPL where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY.ToString.Replace("'", "''") & "'"
        RunSql(StrSql)
        StrSql = "Select * from FinStatementNCEPL where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY.ToString.Replace("'", "''") & "'"
        adp = GetTable(StrSql)
        dr = adp.NewRow
        dr("AssesseeNo") = intAssesseeNo.ToString
        dr("FY") = strFY.ToString
        ' P & L figures start at row 1 instead of row 3, and rows 3, 4, 10, 11, 13, 15, 17, 18, 22
        ' and 23 are not read.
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
        ' Column 4 feeds the fields ending in 1, matching the balance-sheet layout.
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
        adp.Rows.Add(dr)
        UpdateDataSet(StrSql, adp)
        adp.Dispose()

        ' This line is reached only if every earlier step returns normally.
        ShowMessage("Balance Sheet/P & L Data Saved Successfully.")
    End Sub
End Class
