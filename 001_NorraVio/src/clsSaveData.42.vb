' Copies a firm's balance sheet for one assessee and financial year from column 7 of the
' sprBalanceSheet grid on frmITR5_20 into the FinBSFirm table. SaveBSFirm20 first deletes any
' stored row for that assessee and year. It then reads the same key back to get an empty table
' that carries the table's columns. It fills one new row from fixed grid cells and hands the table
' and its select text to UpdateDataSet. It relies on the shared strsql and strFY values and on the
' grid being filled before the call.
Imports System.Data
Imports System.Windows.Forms
Imports System.Math
Imports System.Data.OleDb

Partial Public Class clsSaveData

	''' <summary>
	''' Val takes only the leading numeric part of lnAssNoNew for the SQL, so "15" and " 15" both
	''' give 15, and text with no leading digits gives 0, which would delete and select assessee 0.
	''' </summary>
	Public Sub SaveBSFirm20(ByVal lnAssNoNew As String)

		' Saving replaces rather than edits, because the earlier row for this assessee and year is
		' removed first, so repeated saves do not pile up rows for the key. Doubling single quotes
		' keeps an apostrophe in strFY from ending the SQL literal.
		strsql = "Delete from FinBSFirm where AssesseeNo=" & Val(lnAssNoNew).ToString & " and FY='" & strFY.ToString.Replace("'", "''") & "'  "
        RunSql(strsql)
        ' Because it runs after the delete, this select matches no rows. The returned table is
        ' empty but still has the FinBSFirm columns that NewRow needs, and the same text is passed
        ' to UpdateDataSet at the end.
        strsql = "select * from FinBSFirm where AssesseeNo=" & Val(lnAssNoNew).ToString & " and FY='" & strFY.ToString.Replace("'", "''") & "' "
        Dim ds As DataTable = GetTable(strsql)
        Dim newRow As DataRow = ds.NewRow

        ' Every value saved below comes from this grid column; the string is converted back to the
        ' integer index 7 where it is passed to Cells.
        Dim colno As String = 7

        ' AssesseeNo and FY get the raw inputs, while the SQL above used the Val and quote-doubled
        ' forms; BusinessName is always written as empty text.
        newRow("AssesseeNo") = lnAssNoNew.ToString
		newRow("FY") = strFY.ToString
		newRow("BusinessName") = ""
        ' Each field takes the Val of one fixed grid row. Empty or non-numeric text becomes 0, and
        ' "1,250" becomes 1 because Val stops at the comma. Rows not named here, such as 1, 3 and
        ' 9 to 12, are never read, so moving a line in the grid means changing its index here too.
        newRow("PartenerCapital") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(2, colno).Value)
        newRow("RevaluationReserve") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(4, colno).Value)
        newRow("CapitalReserve") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(5, colno).Value)
        newRow("StatutoryReserve") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(6, colno).Value)
        newRow("AnyOtherReserve") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(7, colno).Value)
        newRow("CreditBalPLAccount") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(8, colno).Value)

        newRow("SecForeignCurrencyLoan") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(13, colno).Value)
        newRow("SecBankLoan") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(15, colno).Value)
        newRow("SecOthLoan") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(16, colno).Value)

        newRow("UnSecForeignCurrencyLoan") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(20, colno).Value)
        newRow("UnSecBankLoan") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(22, colno).Value)
        newRow("UnSecFrmPersonSpecUS40A2b") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(23, colno).Value)
        newRow("UnSecOthLoan") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(24, colno).Value)
        newRow("DeferredTaxLiability") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(28, colno).Value)
        newRow("AdvFrmPersonSpecUS40A2b") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(30, colno).Value)
        newRow("AdvFrmOther") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(31, colno).Value)

        newRow("FAGrossBlock") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(36, colno).Value)
        newRow("FADepreciation") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(37, colno).Value)
        newRow("FACapWorkInProgress") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(39, colno).Value)

        newRow("LTInvestInProperty") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(43, colno).Value)
        newRow("LTListedEquity") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(45, colno).Value)
        newRow("LTUnlistedEquity") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(46, colno).Value)
        newRow("LTPreferenceShares") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(48, colno).Value)
        newRow("LTGovtSecurities") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(49, colno).Value)
        newRow("LTDebuntureBonds") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(50, colno).Value)
        newRow("LTMutualFund") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(51, colno).Value)
        newRow("LTOther") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(52, colno).Value)

        newRow("STListedEquity") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(56, colno).Value)
        newRow("STUnlistedEquity") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(57, colno).Value)
        newRow("STPreferenceShares") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(59, colno).Value)
        newRow("STGovtSecurities") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(60, colno).Value)
        newRow("STDebuntureBonds") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(61, colno).Value)
        newRow("STMutualFunds") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(62, colno).Value)
        newRow("STOthers") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(63, colno).Value)

        newRow("CARawMaterial") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(69, colno).Value)
        newRow("CAWorkInProgress") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(70, colno).Value)
        newRow("CAFinishedGoods") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(71, colno).Value)
        newRow("CAStockInTrade") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(72, colno).Value)
        newRow("CAStoreConsumable") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(73, colno).Value)
        newRow("CALooseTools") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(74, colno).Value)
        newRow("CAOthers") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(75, colno).Value)

        newRow("CASDOutstandingMoreThanYr") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(78, colno).Value)
        newRow("CASDOthers") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(79, colno).Value)

        newRow("CABalanceWithBank") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(82, colno).Value)
        newRow("CACashInHand") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(83, colno).Value)
        newRow("CACBBOthers") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(84, colno).Value)
        newRow("CAOthCurAssets") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(86, colno).Value)
        newRow("CAAdvanceRecoverable") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(89, colno).Value)
        newRow("CADeposits") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(90, colno).Value)
        newRow("CABalWithRevenueAuth") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(91, colno).Value)

        newRow("CAForBussPurpose") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(94, colno).Value)
        newRow("CANotForBussPurpose") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(95, colno).Value)

        newRow("CAOutstandingMoreThanYr") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(100, colno).Value)
        newRow("CACurrentLiabilityOthers") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(101, colno).Value)
        newRow("CALeasedLiabilityAssets") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(103, colno).Value)
        newRow("CAInterestAccured") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(104, colno).Value)

        newRow("CAIntrAccuredNotDueLoan") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(105, colno).Value)
        newRow("CAIncomeRcvdInAdvance") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(106, colno).Value)
        newRow("CAOTHERPayable") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(107, colno).Value)

        newRow("CAIncomeTaxProvision") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(110, colno).Value)
        newRow("CAWealthTaxProvision") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(111, colno).Value)
        newRow("CALeaveEncashmentProvision") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(112, colno).Value)
        newRow("CAOtherProvision") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(113, colno).Value)
        newRow("MiscExpendNotWrittenOFF") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(117, colno).Value)
        newRow("DeferredTaxAssets") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(118, colno).Value)
        newRow("ProfitLossAccount") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(119, colno).Value)

        ' The totals in rows 124 to 127 are stored as they appear in the grid and are not
        ' recomputed from the detail fields above.
        newRow("TotalSundryDebtor") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(124, colno).Value)
        newRow("TotalSundryCreditor") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(125, colno).Value)
        newRow("TotalStockInTrade") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(126, colno).Value)

        newRow("TotalCashBalance") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(127, colno).Value)

        ' The row is only attached to the in-memory table here; the database is touched when
        ' UpdateDataSet gets the table together with the select text that produced it.
        ds.Rows.Add(newRow)
        UpdateDataSet(strsql, ds)
        ' The table and its row are not used after the write, so the table is released at this
        ' point.
        ds.Dispose()

    End Sub

End Class
