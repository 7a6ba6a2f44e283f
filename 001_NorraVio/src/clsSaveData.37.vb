' Replaces the stored balance sheet for one assessee and the financial year in the shared strFY
' field with the figures currently on the frmITR3_20 balance-sheet grid. The existing row is
' deleted, an empty result set is fetched to get the table's columns, and a single new row is
' filled from grid column 6. That row is then written back through UpdateDataSet using the same
' select text. strFY and the grid must be filled before this runs.
Partial Public Class clsSaveData
#Region "BS"
    Public Sub SaveBSIndOrHUF20(ByVal lnAssNoNew As String)
        ' Every value is read from this one grid column, so the row numbers below change only the
        ' row.
        Dim lCol As Integer = 6
        Dim ldt As DataTable
        Dim lDr As DataRow
        ' Deleting first means the single insert below replaces any earlier row for this assessee
        ' and year instead of adding beside it. Single quotes are doubled so that a quote in
        ' either value stays inside the SQL literal.
        strsql = "Delete from FinBSIndOrHUF " &
        " where AssesseeNo='" & lnAssNoNew.ToString.Replace("'", "''") & "'" &
        " and FY='" & strFY.ToString.Replace("'", "''") & "' "
        RunSql(strsql)
        ' After the delete this query matches no rows. It is used to get the table's schema so
        ' that NewRow has every column. The same strsql is passed to UpdateDataSet later, so the
        ' two must stay identical.
        strsql = "Select * from FinBSIndOrHUF " &
        " where AssesseeNo='" & lnAssNoNew.ToString.Replace("'", "''") & "'" &
        " and FY='" & strFY.ToString.Replace("'", "''") & "'"
        ldt = GetTable(strsql)
        lDr = ldt.NewRow()
        lDr.Item("AssesseeNo") = lnAssNoNew.ToString
        lDr.Item("FY") = strFY.ToString
        ' The business name is always stored blank here, whatever the grid holds.
        lDr.Item("BusinessName") = ""
        ' Val turns the leading numeric part of the cell text into a number, so "1500abc" gives
        ' 1500 and text with no leading digits gives 0. Grid rows that are not listed here, such
        ' as 2 and 7 to 10, are never stored. A column is also not saved if its line is removed
        ' from this list.
        lDr.Item("PropritorCapital") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(1, lCol).Value)
        lDr.Item("RevaluationReserve") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(3, lCol).Value)
        lDr.Item("CapitalReserve") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(4, lCol).Value)
        lDr.Item("StatutaryReserve") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(5, lCol).Value)
        lDr.Item("AnyOtherReserve") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(6, lCol).Value)
        lDr.Item("ForeginCurrencyLoan") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(11, lCol).Value)
        lDr.Item("SecLoanFromBank") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(13, lCol).Value)
        lDr.Item("SecLoanFromOther") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(14, lCol).Value)
        lDr.Item("UnSecLoanFromBank") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(18, lCol).Value)
        lDr.Item("UnSecLoanFromOther") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(19, lCol).Value)
        lDr.Item("DeferredtaxLiability") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(22, lCol).Value)
        lDr.Item("GrossBlock") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(25, lCol).Value)
        lDr.Item("Depriciation") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(26, lCol).Value)
        lDr.Item("CapitalWorkInProgress") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(28, lCol).Value)
        lDr.Item("QuotedGovtOthSecurities") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(32, lCol).Value)
        lDr.Item("UnquotedGovtOthSecurities") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(33, lCol).Value)
        lDr.Item("EquityShare") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(36, lCol).Value)
        lDr.Item("PreferenceShare") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(37, lCol).Value)
        lDr.Item("Debenture") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(38, lCol).Value)
        lDr.Item("PackagingMaterial") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(44, lCol).Value)
        lDr.Item("RawMaterial") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(45, lCol).Value)
        lDr.Item("StockInProcess") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(46, lCol).Value)
        lDr.Item("FinishedGood") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(47, lCol).Value)
        lDr.Item("SundryDebtors") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(49, lCol).Value)
        lDr.Item("CashInHand") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(51, lCol).Value)
        lDr.Item("BalanceWithBank") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(52, lCol).Value)
        lDr.Item("OtherCurrentAsset") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(54, lCol).Value)
        lDr.Item("AdvanceRecoverable") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(57, lCol).Value)
        lDr.Item("Deposits") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(58, lCol).Value)
        lDr.Item("BalanceWithTaxAuthorities") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(59, lCol).Value)
        lDr.Item("SundryCreditors") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(64, lCol).Value)
        lDr.Item("LiabilityForLeasedAsset") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(65, lCol).Value)
        lDr.Item("InterestAccured") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(66, lCol).Value)
        lDr.Item("InterestAccuredDueOnLoan") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(67, lCol).Value)
        lDr.Item("ProvisionForIT") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(70, lCol).Value)
        lDr.Item("ProvisionForLeaveEncashment") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(71, lCol).Value)
        lDr.Item("OtherProvision") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(72, lCol).Value)
        lDr.Item("MiscExpend") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(76, lCol).Value)
        lDr.Item("DeferredTaxAsset") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(77, lCol).Value)
        lDr.Item("PLAccount") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(78, lCol).Value)
        ' The four totals come from rows 82 to 85, below the other balance-sheet rows.
        lDr.Item("AmtTotalSundryDebtors") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(82, lCol).Value)
        lDr.Item("AmtTotalSundryCreaditors") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(83, lCol).Value)
        lDr.Item("AmtTotalStockInTrade") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(84, lCol).Value)
        lDr.Item("AmtCashBalance") = Val(frmITR3_20.sprBalanceSheet_Sheet1.Cells(85, lCol).Value)
        ' At this point the row exists only in the in-memory table. Nothing reaches the database
        ' until UpdateDataSet runs on the next line.
        ldt.Rows.Add(lDr)
        UpdateDataSet(strsql, ldt)
        ' The table is disposed only after the update, because UpdateDataSet still reads its rows.
        ldt.Dispose()
    End Sub
#End Region
End Class
