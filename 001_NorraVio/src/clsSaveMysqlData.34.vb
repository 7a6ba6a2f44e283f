' Replaces the stored balance sheet record for one assessee and the current financial year with
' figures typed into a spreadsheet grid on the ITR form. It deletes any existing row, loads an
' empty table that carries the column layout, fills one new row cell by cell from the grid, and
' hands the table back to the connection helper. It relies on the class-level strsql and strFY,
' and the same query text must be used for loading and saving.
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Partial Public Class clsSaveMysqlData

#Region "mysql"
    Public Sub SaveBSIndOrHUF19(ByVal lnAssNoNew As String)
        Dim j As Integer
        ' Every figure is read from column 6 of the grid, so moving the amount column on the form
        ' means changing only this value.
        j = 6
        ' Deleting first keeps at most one row per assessee and year, so saving twice does not
        ' leave duplicates; both values are escaped before being placed inside the quoted SQL.
        strsql = "Delete from FinBSIndOrHUF where AssesseeNo='" & MySqlHelper.EscapeString(lnAssNoNew.ToString) & "' and FY='" & MySqlHelper.EscapeString(strFY.ToString) & "' "
        Connect.RunSql(strsql)
        ' Right after the delete this query matches no rows, so the returned table is empty and
        ' serves only to give NewRow the right columns.
        strsql = "Select * from FinBSIndOrHUF where AssesseeNo='" & MySqlHelper.EscapeString(lnAssNoNew.ToString) & "' and FY='" & MySqlHelper.EscapeString(strFY.ToString) & "'"
        Dim dtDetail As DataTable = Connect.GetTable(strsql)

        Dim drDetail As DataRow = dtDetail.NewRow()

        ' The key columns come from the argument and strFY; BusinessName is always stored as an
        ' empty string.
        drDetail("AssesseeNo") = lnAssNoNew.ToString()
        drDetail("FY") = strFY.ToString()
        drDetail("BusinessName") = ""
        ' Val reads only a leading number and gives 0 for an empty cell, so a cell holding 1500abc
        ' saves 1500 and a blank cell saves 0 instead of failing.
        drDetail("PropritorCapital") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(1, j).Value)
        drDetail("RevaluationReserve") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(3, j).Value)
        drDetail("CapitalReserve") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(4, j).Value)
        drDetail("StatutaryReserve") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(5, j).Value)
        drDetail("AnyOtherReserve") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(6, j).Value)
        ' Grid rows that are not listed, such as 7 to 10, are never read, so anything entered
        ' there is not saved.
        drDetail("ForeginCurrencyLoan") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(11, j).Value)
        drDetail("SecLoanFromBank") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(13, j).Value)
        drDetail("SecLoanFromOther") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(14, j).Value)
        drDetail("UnSecLoanFromBank") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(18, j).Value)
        drDetail("UnSecLoanFromOther") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(19, j).Value)
        drDetail("DeferredtaxLiability") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(22, j).Value)
        drDetail("GrossBlock") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(25, j).Value)
        drDetail("Depriciation") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(26, j).Value)
        drDetail("CapitalWorkInProgress") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(28, j).Value)
        drDetail("QuotedGovtOthSecurities") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(32, j).Value)
        drDetail("UnquotedGovtOthSecurities") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(33, j).Value)
        drDetail("EquityShare") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(36, j).Value)
        drDetail("PreferenceShare") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(37, j).Value)
        drDetail("Debenture") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(38, j).Value)
        drDetail("PackagingMaterial") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(44, j).Value)
        drDetail("RawMaterial") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(45, j).Value)
        drDetail("StockInProcess") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(46, j).Value)
        drDetail("FinishedGood") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(47, j).Value)
        drDetail("SundryDebtors") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(49, j).Value)
        drDetail("CashInHand") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(51, j).Value)
        drDetail("BalanceWithBank") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(52, j).Value)
        drDetail("OtherCurrentAsset") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(54, j).Value)
        drDetail("AdvanceRecoverable") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(57, j).Value)
        drDetail("Deposits") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(58, j).Value)
        drDetail("BalanceWithTaxAuthorities") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(59, j).Value)
        drDetail("SundryCreditors") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(64, j).Value)
        drDetail("LiabilityForLeasedAsset") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(65, j).Value)
        drDetail("InterestAccured") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(66, j).Value)
        drDetail("InterestAccuredDueOnLoan") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(67, j).Value)
        drDetail("ProvisionForIT") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(70, j).Value)
        drDetail("ProvisionForLeaveEncashment") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(71, j).Value)
        drDetail("OtherProvision") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(72, j).Value)
        drDetail("MiscExpend") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(76, j).Value)
        drDetail("DeferredTaxAsset") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(77, j).Value)
        drDetail("PLAccount") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(78, j).Value)
        ' The four closing totals come from rows 82 to 85 of the same column.
        drDetail("AmtTotalSundryDebtors") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(82, j).Value)
        drDetail("AmtTotalSundryCreaditors") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(83, j).Value)
        drDetail("AmtTotalStockInTrade") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(84, j).Value)
        drDetail("AmtCashBalance") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(85, j).Value)

        ' The filled row joins the empty table and is written through UpdateDataSet with the same
        ' select text; if this step fails after the delete above, the year's record is left
        ' missing.
        dtDetail.Rows.Add(drDetail)
        Connect.UpdateDataSet(strsql, dtDetail)
        dtDetail.Dispose()
    End Sub

#End Region

End Class
