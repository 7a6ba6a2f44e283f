' Replaces the stored firm balance-sheet record for one assessee and financial year with the
' figures currently on the ITR5 balance-sheet grid. The method deletes any existing FinBSFirm row
' for that key. It then selects the now-empty set to get a DataTable shaped like the table, fills
' one new row from fixed grid cells, and writes it back through UpdateDataSet with the same select
' text. It reads and overwrites the shared strsql and reads the shared strFY, so strFY must hold
' the intended year before this is called.
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread

Partial Public Class clsSaveData

    ''' <summary>
    ''' lnAssNoNew goes through Val and CStr in both SQL filters, so "12A" filters on 12, while the
    ''' raw string "12A" is what gets stored in AssesseeNo.
    ''' </summary>
    Sub SaveBSFirm19(ByVal lnAssNoNew As String)


        ' Deleting first means repeated saves for the same assessee and year replace the record
        ' instead of adding another row. Single quotes in strFY are doubled so the year literal
        ' stays valid SQL.
        strsql = "Delete from FinBSFirm where AssesseeNo=" & CStr(Val(lnAssNoNew)) & " and FY='" & strFY.ToString.Replace("'", "''") & "'  "
        Call RunSql(strsql)

        ' This runs after the delete, so it returns no rows; it only supplies the column layout
        ' for NewRow. The same text is passed later to UpdateDataSet, so it must stay in step with
        ' the table being filled.
        strsql = "select * from FinBSFirm where AssesseeNo=" & CStr(Val(lnAssNoNew)) & " and FY='" & strFY.ToString.Replace("'", "''") & "' "
        Dim dtBSFirm5 As DataTable = GetTable(strsql)

        Dim dr1 As DataRow
        Dim lnCol As String

        dr1 = dtBSFirm5.NewRow()
        ' Every amount below is read from column 7 of the grid, so changing this one value moves
        ' all fields to another column together.
        lnCol = CStr(7)
        dr1.Item("AssesseeNo") = lnAssNoNew.ToString
        dr1.Item("FY") = strFY.ToString
        ' No business name is taken from the grid; the column is always saved as an empty string.
        dr1.Item("BusinessName") = ""
        ' Each amount is converted with Val, so an empty or non-numeric cell is stored as 0. Val
        ' also stops at the first character it cannot parse, so a cell holding "1,500" is stored
        ' as 1. The row numbers are fixed grid positions, and heading or subtotal rows such as 3
        ' and 9 to 12 are skipped. Inserting or removing a grid row therefore shifts every mapping
        ' below it.
        dr1.Item("PartenerCapital") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(2, lnCol).Value)
        dr1.Item("RevaluationReserve") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(4, lnCol).Value)
        dr1.Item("CapitalReserve") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(5, lnCol).Value)
        dr1.Item("StatutoryReserve") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(6, lnCol).Value)
        dr1.Item("AnyOtherReserve") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(7, lnCol).Value)
        dr1.Item("CreditBalPLAccount") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(8, lnCol).Value)
        dr1.Item("SecForeignCurrencyLoan") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(13, lnCol).Value)
        dr1.Item("SecBankLoan") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(15, lnCol).Value)
        dr1.Item("SecOthLoan") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(16, lnCol).Value)
        dr1.Item("UnSecForeignCurrencyLoan") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(20, lnCol).Value)
        dr1.Item("UnSecBankLoan") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(22, lnCol).Value)
        dr1.Item("UnSecFrmPersonSpecUS40A2b") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(23, lnCol).Value)
        dr1.Item("UnSecOthLoan") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(24, lnCol).Value)
        dr1.Item("DeferredTaxLiability") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(28, lnCol).Value)
        dr1.Item("AdvFrmPersonSpecUS40A2b") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(30, lnCol).Value)
        dr1.Item("AdvFrmOther") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(31, lnCol).Value)
        dr1.Item("FAGrossBlock") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(36, lnCol).Value)
        dr1.Item("FADepreciation") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(37, lnCol).Value)
        dr1.Item("FACapWorkInProgress") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(39, lnCol).Value)
        dr1.Item("LTInvestInProperty") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(43, lnCol).Value)
        dr1.Item("LTListedEquity") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(45, lnCol).Value)
        dr1.Item("LTUnlistedEquity") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(46, lnCol).Value)
        dr1.Item("LTPreferenceShares") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(48, lnCol).Value)
        dr1.Item("LTGovtSecurities") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(49, lnCol).Value)
        dr1.Item("LTDebuntureBonds") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(50, lnCol).Value)
        dr1.Item("LTMutualFund") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(51, lnCol).Value)
        dr1.Item("LTOther") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(52, lnCol).Value)
        dr1.Item("STListedEquity") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(56, lnCol).Value)
        dr1.Item("STUnlistedEquity") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(57, lnCol).Value)
        dr1.Item("STPreferenceShares") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(59, lnCol).Value)
        dr1.Item("STGovtSecurities") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(60, lnCol).Value)
        dr1.Item("STDebuntureBonds") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(61, lnCol).Value)
        dr1.Item("STMutualFunds") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(62, lnCol).Value)
        dr1.Item("STOthers") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(63, lnCol).Value)
        ' Current-asset fields start at row 69. The gaps between groups (76 to 77, 80 to 81, 85,
        ' 87 to 88) are rows this method does not save.
        dr1.Item("CARawMaterial") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(69, lnCol).Value)
        dr1.Item("CAWorkInProgress") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(70, lnCol).Value)
        dr1.Item("CAFinishedGoods") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(71, lnCol).Value)
        dr1.Item("CAStockInTrade") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(72, lnCol).Value)
        dr1.Item("CAStoreConsumable") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(73, lnCol).Value)
        dr1.Item("CALooseTools") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(74, lnCol).Value)
        dr1.Item("CAOthers") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(75, lnCol).Value)
        dr1.Item("CASDOutstandingMoreThanYr") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(78, lnCol).Value)
        dr1.Item("CASDOthers") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(79, lnCol).Value)
        dr1.Item("CABalanceWithBank") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(82, lnCol).Value)
        dr1.Item("CACashInHand") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(83, lnCol).Value)
        dr1.Item("CACBBOthers") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(84, lnCol).Value)
        dr1.Item("CAOthCurAssets") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(86, lnCol).Value)
        dr1.Item("CAAdvanceRecoverable") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(89, lnCol).Value)
        dr1.Item("CADeposits") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(90, lnCol).Value)
        dr1.Item("CABalWithRevenueAuth") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(91, lnCol).Value)
        dr1.Item("CAForBussPurpose") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(94, lnCol).Value)
        dr1.Item("CANotForBussPurpose") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(95, lnCol).Value)
        dr1.Item("CAOutstandingMoreThanYr") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(100, lnCol).Value)
        dr1.Item("CACurrentLiabilityOthers") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(101, lnCol).Value)
        dr1.Item("CALeasedLiabilityAssets") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(103, lnCol).Value)
        dr1.Item("CAInterestAccured") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(104, lnCol).Value)
        dr1.Item("CAIntrAccuredNotDueLoan") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(105, lnCol).Value)
        dr1.Item("CAIncomeRcvdInAdvance") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(106, lnCol).Value)
        dr1.Item("CAOTHERPayable") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(107, lnCol).Value)
        ' Provision fields occupy the consecutive rows 110 to 113.
        dr1.Item("CAIncomeTaxProvision") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(110, lnCol).Value)
        dr1.Item("CAWealthTaxProvision") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(111, lnCol).Value)
        dr1.Item("CALeaveEncashmentProvision") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(112, lnCol).Value)
        dr1.Item("CAOtherProvision") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(113, lnCol).Value)
        dr1.Item("MiscExpendNotWrittenOFF") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(117, lnCol).Value)
        dr1.Item("DeferredTaxAssets") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(118, lnCol).Value)
        dr1.Item("ProfitLossAccount") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(119, lnCol).Value)
        ' These four totals are copied as they appear on the grid in rows 124 to 127; nothing here
        ' recomputes them from the detailed rows above.
        dr1.Item("TotalSundryDebtor") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(124, lnCol).Value)
        dr1.Item("TotalSundryCreditor") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(125, lnCol).Value)
        dr1.Item("TotalStockInTrade") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(126, lnCol).Value)
        dr1.Item("TotalCashBalance") = Val(frmITR5_19.sprBalanceSheet_Sheet1.Cells(127, lnCol).Value)

        ' Adding the row to the table is what marks it as new, so the following update can insert
        ' it; a row that is built but not added would not be saved.
        dtBSFirm5.Rows.Add(dr1)

        ' Persists the single added row using the select text left in strsql from the query above.
        Call UpdateDataSet(strsql, dtBSFirm5)
        ' The table is only needed for this save, so it is disposed once the update has been made.
        Call dtBSFirm5.Dispose()


    End Sub
End Class
