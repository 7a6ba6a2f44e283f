' Replaces the stored balance sheet of one assessee for the current financial year with the
' figures shown on the ITR 3 balance sheet grid. It first deletes any existing row for that
' assessee and year. It then runs a select on the same filter, which now returns no rows, to get
' an empty table with the right columns. One new row is filled from fixed grid rows in a single
' column and written back through UpdateDataSet. The year comes from the shared strFY, and the
' shared strsql carries each statement to its call.
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports System.Data

Partial Public Class clsSaveData


#Region "Save Balance Sheet For ITR 3"
    ''' <summary>
    ''' strFY must already hold the target year before this runs. Both filter values have single
    ''' quotes doubled, so a value like O'Neil is stored and matched as typed.
    ''' </summary>
    Public Sub SaveBSIndOrHUF19(ByVal lnAssNoNew As String)
        ' Every figure is read from grid column 6, from hand-picked row indices that skip some
        ' rows (for example 2 and 7 to 10). Inserting or moving a grid row shifts these indices,
        ' so each cell reference below must be checked against the grid layout.
        Dim IndicatorStartingCol As Integer = 6

        ' The delete must come before the select and the insert. Otherwise the saved figures would
        ' sit next to the old row for the same assessee and year instead of replacing it.
        strsql = "Delete from FinBSIndOrHUF where AssesseeNo='" & lnAssNoNew.ToString.Replace("'", "''") & "' and FY='" & strFY.ToString.Replace("'", "''") & "' "
        RunSql(strsql)

        ' After the delete, this select returns no rows. Its table supplies the column layout for
        ' NewRow, and the same statement text is later handed to UpdateDataSet.
        strsql = "Select * from FinBSIndOrHUF where AssesseeNo='" & lnAssNoNew.ToString.Replace("'", "''") & "' and FY='" & strFY.ToString.Replace("'", "''") & "'"
        Dim vtblBSIndOrHUF19 As DataTable = GetTable(strsql)

        Dim vdrBSIndOrHUF19 As DataRow
        vdrBSIndOrHUF19 = vtblBSIndOrHUF19.NewRow

        vdrBSIndOrHUF19.Item("AssesseeNo") = lnAssNoNew.ToString
        vdrBSIndOrHUF19.Item("FY") = strFY.ToString

        ' The business name is always stored empty; no grid cell feeds it.
        vdrBSIndOrHUF19.Item("BusinessName") = ""
        ' Val reads only the leading number of the cell value. A blank cell gives 0, and text such
        ' as "1,500" gives 1 because Val stops at the comma, so cells must hold plain numbers.
        vdrBSIndOrHUF19.Item("PropritorCapital") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(1, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("RevaluationReserve") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(3, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("CapitalReserve") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(4, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("StatutaryReserve") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(5, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("AnyOtherReserve") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(6, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("ForeginCurrencyLoan") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(11, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("SecLoanFromBank") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(13, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("SecLoanFromOther") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(14, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("UnSecLoanFromBank") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(18, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("UnSecLoanFromOther") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(19, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("DeferredtaxLiability") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(22, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("GrossBlock") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(25, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("Depriciation") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(26, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("CapitalWorkInProgress") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(28, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("QuotedGovtOthSecurities") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(32, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("UnquotedGovtOthSecurities") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(33, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("EquityShare") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(36, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("PreferenceShare") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(37, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("Debenture") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(38, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("PackagingMaterial") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(44, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("RawMaterial") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(45, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("StockInProcess") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(46, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("FinishedGood") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(47, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("SundryDebtors") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(49, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("CashInHand") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(51, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("BalanceWithBank") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(52, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("OtherCurrentAsset") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(54, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("AdvanceRecoverable") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(57, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("Deposits") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(58, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("BalanceWithTaxAuthorities") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(59, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("SundryCreditors") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(64, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("LiabilityForLeasedAsset") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(65, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("InterestAccured") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(66, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("InterestAccuredDueOnLoan") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(67, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("ProvisionForIT") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(70, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("ProvisionForLeaveEncashment") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(71, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("OtherProvision") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(72, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("MiscExpend") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(76, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("DeferredTaxAsset") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(77, IndicatorStartingCol).Value)

        ' Row 78 feeds the profit and loss figure. It is read like the other lines, with no sign
        ' handling.
        vdrBSIndOrHUF19.Item("PLAccount") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(78, IndicatorStartingCol).Value)

        ' Rows 82 to 85 hold the closing totals for debtors, creditors, stock and cash. They go
        ' into their own columns, separate from the detailed lines above.
        vdrBSIndOrHUF19.Item("AmtTotalSundryDebtors") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(82, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("AmtTotalSundryCreaditors") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(83, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("AmtTotalStockInTrade") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(84, IndicatorStartingCol).Value)
        vdrBSIndOrHUF19.Item("AmtCashBalance") = Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(85, IndicatorStartingCol).Value)

        ' The table now holds exactly one row, in the Added state.
        vtblBSIndOrHUF19.Rows.Add(vdrBSIndOrHUF19)
        ' UpdateDataSet receives the table with its single added row and the same select text that
        ' was used to fill the table.
        UpdateDataSet(strsql, vtblBSIndOrHUF19)

        ' The table is disposed only after the write has run, because the row must still be in it
        ' when UpdateDataSet is called.
        vtblBSIndOrHUF19.Dispose()
    End Sub

#End Region

End Class
