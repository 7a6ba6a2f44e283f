' Saves the balance sheet grid of this form into the database, with one routine for the individual
' or HUF layout (table FinBSIndOrHUF) and one for the firm layout (table FinBSFirm). Both routines
' follow the same replace-then-insert path. They delete any stored row for the current assessee,
' financial year and business name, then re-select with the same filter to get an empty table with
' the right columns. They fill one new row from fixed cells of column 6 of a spreadsheet sheet,
' hand the table back to Connect.UpdateDataSet with that same select text, and confirm to the
' user. The form fields col, StrSql and dr are shared scratch state, so each routine sets them
' before use.
Option Explicit On

Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports System.Math
Imports System.Drawing.Printing
Imports System.Object
Imports System.Data.OleDb
Imports System.Data.Common
Imports System.Windows.Forms
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocToPDFConverter

Partial Public Class frmBalanceSheet_PL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stores one row per assessee, FY and business for the individual/HUF sheet, replacing any
    ''' earlier save, so saving twice leaves one row, not two.
    ''' </summary>
    Private Sub SaveBSIndOrHUF()
        ' Every field below is read from this column of the sheet; col is a form-level field, so
        ' it is set here rather than trusted from an earlier caller.
        col = 6
        ' The delete must run before the select below, otherwise the old row would still be in the
        ' key set and a second row for the same business and year would be added; single quotes in
        ' the business name are doubled so a name such as "Ram's Traders" stays one SQL string
        ' literal.
        StrSql = "Delete from FinBSIndOrHUF where AssesseeNo='" & DorraRex.intAssesseeNo.ToString & "' and FY='" & DorraRex.strFY.ToString & "' and BusinessName='" & cboBusinessBS.Text.Replace("'", "''") & "'"
        Connect.RunSql(StrSql)

        ' After the delete this filter matches nothing, so dt comes back with the table's columns
        ' and no rows, giving NewRow the schema it needs; StrSql is kept unchanged because
        ' UpdateDataSet is given the same text.
        StrSql = "Select * from FinBSIndOrHUF where AssesseeNo='" & DorraRex.intAssesseeNo.ToString & "' and FY='" & DorraRex.strFY.ToString & "' and BusinessName='" & cboBusinessBS.Text.Replace("'", "''") & "'"
        Dim dt As DataTable = Connect.GetTable(StrSql)

        ' dr is a form field, not a local, so it still refers to this row after the routine
        ' returns.
        dr = dt.NewRow
        dr("AssesseeNo") = DorraRex.intAssesseeNo.ToString
        dr("FY") = DorraRex.strFY.ToString
        ' The business name goes into the row unescaped because it is passed as a column value,
        ' not pasted into SQL text.
        dr("BusinessName") = cboBusinessBS.Text
        ' Only the listed sheet rows are read; rows between them (2, 7 to 10, 12 and so on) are
        ' not stored. Val takes the leading number of the cell text, so "1200" gives 1200, "1,200"
        ' gives 1 and an empty or non-numeric cell gives 0.
        dr("PropritorCapital") = Val(sprBalSheetInd_Sheet1.Cells.Item(1, col).Value)
        dr("RevaluationReserve") = Val(sprBalSheetInd_Sheet1.Cells.Item(3, col).Value)
        dr("CapitalReserve") = Val(sprBalSheetInd_Sheet1.Cells.Item(4, col).Value)
        dr("StatutaryReserve") = Val(sprBalSheetInd_Sheet1.Cells.Item(5, col).Value)
        dr("AnyOtherReserve") = Val(sprBalSheetInd_Sheet1.Cells.Item(6, col).Value)
        dr("ForeginCurrencyLoan") = Val(sprBalSheetInd_Sheet1.Cells.Item(11, col).Value)
        dr("SecLoanFromBank") = Val(sprBalSheetInd_Sheet1.Cells.Item(13, col).Value)
        dr("SecLoanFromOther") = Val(sprBalSheetInd_Sheet1.Cells.Item(14, col).Value)
        dr("UnSecLoanFromBank") = Val(sprBalSheetInd_Sheet1.Cells.Item(18, col).Value)
        dr("UnSecLoanFromOther") = Val(sprBalSheetInd_Sheet1.Cells.Item(19, col).Value)
        dr("DeferredtaxLiability") = Val(sprBalSheetInd_Sheet1.Cells.Item(22, col).Value)
        dr("AdvITAct") = Val(sprBalSheetInd_Sheet1.Cells.Item(24, col).Value)
        dr("AdvOther") = Val(sprBalSheetInd_Sheet1.Cells.Item(25, col).Value)
        ' Gross block and depreciation are stored as two separate figures; no net value is worked
        ' out here.
        dr("GrossBlock") = Val(sprBalSheetInd_Sheet1.Cells.Item(29, col).Value)
        dr("Depriciation") = Val(sprBalSheetInd_Sheet1.Cells.Item(30, col).Value)
        dr("CapitalWorkInProgress") = Val(sprBalSheetInd_Sheet1.Cells.Item(32, col).Value)
        dr("QuotedGovtOthSecurities") = Val(sprBalSheetInd_Sheet1.Cells.Item(36, col).Value)
        dr("UnquotedGovtOthSecurities") = Val(sprBalSheetInd_Sheet1.Cells.Item(37, col).Value)
        dr("EquityShare") = Val(sprBalSheetInd_Sheet1.Cells.Item(40, col).Value)
        dr("PreferenceShare") = Val(sprBalSheetInd_Sheet1.Cells.Item(41, col).Value)
        dr("Debenture") = Val(sprBalSheetInd_Sheet1.Cells.Item(42, col).Value)
        dr("PackagingMaterial") = Val(sprBalSheetInd_Sheet1.Cells.Item(48, col).Value)
        dr("RawMaterial") = Val(sprBalSheetInd_Sheet1.Cells.Item(49, col).Value)
        dr("StockInProcess") = Val(sprBalSheetInd_Sheet1.Cells.Item(50, col).Value)
        dr("FinishedGood") = Val(sprBalSheetInd_Sheet1.Cells.Item(51, col).Value)
        dr("SundryDebtors") = Val(sprBalSheetInd_Sheet1.Cells.Item(53, col).Value)
        dr("CashInHand") = Val(sprBalSheetInd_Sheet1.Cells.Item(55, col).Value)
        dr("BalanceWithBank") = Val(sprBalSheetInd_Sheet1.Cells.Item(56, col).Value)
        dr("OtherCurrentAsset") = Val(sprBalSheetInd_Sheet1.Cells.Item(58, col).Value)
        dr("AdvanceRecoverable") = Val(sprBalSheetInd_Sheet1.Cells.Item(61, col).Value)
        dr("Deposits") = Val(sprBalSheetInd_Sheet1.Cells.Item(62, col).Value)
        dr("BalanceWithTaxAuthorities") = Val(sprBalSheetInd_Sheet1.Cells.Item(63, col).Value)
        dr("SundryCreditors") = Val(sprBalSheetInd_Sheet1.Cells.Item(68, col).Value)
        dr("LiabilityForLeasedAsset") = Val(sprBalSheetInd_Sheet1.Cells.Item(69, col).Value)
        dr("InterestAccured") = Val(sprBalSheetInd_Sheet1.Cells.Item(70, col).Value)
        dr("InterestAccuredDueOnLoan") = Val(sprBalSheetInd_Sheet1.Cells.Item(71, col).Value)
        dr("ProvisionForIT") = Val(sprBalSheetInd_Sheet1.Cells.Item(74, col).Value)
        dr("ProvisionForWT") = Val(sprBalSheetInd_Sheet1.Cells.Item(75, col).Value)
        dr("ProvisionForLeaveEncashment") = Val(sprBalSheetInd_Sheet1.Cells.Item(76, col).Value)
        dr("OtherProvision") = Val(sprBalSheetInd_Sheet1.Cells.Item(77, col).Value)
        dr("MiscExpend") = Val(sprBalSheetInd_Sheet1.Cells.Item(81, col).Value)
        dr("DeferredTaxAsset") = Val(sprBalSheetInd_Sheet1.Cells.Item(82, col).Value)
        dr("PLAccount") = Val(sprBalSheetInd_Sheet1.Cells.Item(83, col).Value)
        ' Rows 87 to 90 hold the summary totals of debtors, creditors, stock and cash, stored
        ' alongside the detailed lines above.
        dr("AmtTotalSundryDebtors") = Val(sprBalSheetInd_Sheet1.Cells.Item(87, col).Value)
        dr("AmtTotalSundryCreaditors") = Val(sprBalSheetInd_Sheet1.Cells.Item(88, col).Value)
        dr("AmtTotalStockInTrade") = Val(sprBalSheetInd_Sheet1.Cells.Item(89, col).Value)
        dr("AmtCashBalance") = Val(sprBalSheetInd_Sheet1.Cells.Item(90, col).Value)


        ' The row only counts once it is added to dt; UpdateDataSet is then given the same select
        ' text so it can write the table's new row back to FinBSIndOrHUF.
        dt.Rows.Add(dr)
        Connect.UpdateDataSet(StrSql, dt)
        ' dt is local to this call and is not used after the write, so it is released here.
        dt.Dispose()

        ' With no business chosen, the message leaves out the "of ..." part; the year shown comes
        ' from the cboFY text, while the SQL above used DorraRex.strFY.
        If cboBusinessBS.Text = "" Then
            DorraRex.ShowMessage("Balance Sheet for FY " & cboFY.Text & " has been Saved Sucessfully")
        Else
            DorraRex.ShowMessage("Balance sheet of " & cboBusinessBS.Text & " for FY " & cboFY.Text & " has been Saved Sucessfully")
        End If
    End Sub

    ''' <summary>
    ''' Same replace-then-insert sequence as SaveBSIndOrHUF, but it targets FinBSFirm and reads
    ''' sprBSFirm_Sheet1, whose layout is longer (rows 2 to 126) and splits investments into
    ''' long-term and short-term groups.
    ''' </summary>
    Private Sub SaveBSFirm()
        ' Column 6 again; both sheets keep the amounts to be saved in the same column index.
        col = 6
        ' Here AssesseeNo is compared without quotes, as a number, while FY and BusinessName are
        ' quoted text; the apostrophe doubling has the same purpose as in the individual routine.
        StrSql = "Delete from FinBSFirm where AssesseeNo=" & DorraRex.intAssesseeNo.ToString & " and FY='" & DorraRex.strFY.ToString & "' and BusinessName='" & cboBusinessBS.Text.Replace("'", "''") & "' "
        Connect.RunSql(StrSql)

        ' Runs after the delete, so it returns the FinBSFirm columns with no rows; the same StrSql
        ' is later passed to UpdateDataSet.
        StrSql = "select * from FinBSFirm where AssesseeNo=" & DorraRex.intAssesseeNo.ToString & " and FY='" & DorraRex.strFY.ToString & "' and BusinessName='" & cboBusinessBS.Text.Replace("'", "''") & "' "
        Dim dt As DataTable = Connect.GetTable(StrSql)

        dr = dt.NewRow
        dr("AssesseeNo") = DorraRex.intAssesseeNo.ToString
        dr("FY") = DorraRex.strFY.ToString
        dr("BusinessName") = cboBusinessBS.Text
        ' The firm sheet starts at row 2, not row 1, so its row numbers do not line up with the
        ' individual sheet; for example, revaluation reserve is row 4 here and row 3 there.
        dr("PartenerCapital") = Val(sprBSFirm_Sheet1.Cells.Item(2, col).Value)
        dr("RevaluationReserve") = Val(sprBSFirm_Sheet1.Cells.Item(4, col).Value)
        dr("CapitalReserve") = Val(sprBSFirm_Sheet1.Cells.Item(5, col).Value)
        dr("StatutoryReserve") = Val(sprBSFirm_Sheet1.Cells.Item(6, col).Value)
        dr("AnyOtherReserve") = Val(sprBSFirm_Sheet1.Cells.Item(7, col).Value)
        dr("CreditBalPLAccount") = Val(sprBSFirm_Sheet1.Cells.Item(8, col).Value)
        dr("SecForeignCurrencyLoan") = Val(sprBSFirm_Sheet1.Cells.Item(13, col).Value)
        dr("SecBankLoan") = Val(sprBSFirm_Sheet1.Cells.Item(15, col).Value)
        dr("SecOthLoan") = Val(sprBSFirm_Sheet1.Cells.Item(16, col).Value)
        dr("UnSecForeignCurrencyLoan") = Val(sprBSFirm_Sheet1.Cells.Item(20, col).Value)
        dr("UnSecBankLoan") = Val(sprBSFirm_Sheet1.Cells.Item(22, col).Value)
        dr("UnSecFrmPersonSpecUS40A2b") = Val(sprBSFirm_Sheet1.Cells.Item(23, col).Value)
        dr("UnSecOthLoan") = Val(sprBSFirm_Sheet1.Cells.Item(24, col).Value)
        dr("DeferredTaxLiability") = Val(sprBSFirm_Sheet1.Cells.Item(28, col).Value)
        dr("AdvFrmPersonSpecUS40A2b") = Val(sprBSFirm_Sheet1.Cells.Item(30, col).Value)
        dr("AdvFrmOther") = Val(sprBSFirm_Sheet1.Cells.Item(31, col).Value)
        dr("FAGrossBlock") = Val(sprBSFirm_Sheet1.Cells.Item(36, col).Value)
        dr("FADepreciation") = Val(sprBSFirm_Sheet1.Cells.Item(37, col).Value)
        dr("FACapWorkInProgress") = Val(sprBSFirm_Sheet1.Cells.Item(39, col).Value)
        ' The long-term investment block runs from row 43 to row 52, with rows 44 and 47 skipped;
        ' the short-term block below repeats the same kinds of entries at rows 56 to 63.
        dr("LTInvestInProperty") = Val(sprBSFirm_Sheet1.Cells.Item(43, col).Value)
        dr("LTListedEquity") = Val(sprBSFirm_Sheet1.Cells.Item(45, col).Value)
        dr("LTUnlistedEquity") = Val(sprBSFirm_Sheet1.Cells.Item(46, col).Value)
        dr("LTPreferenceShares") = Val(sprBSFirm_Sheet1.Cells.Item(48, col).Value)
        dr("LTGovtSecurities") = Val(sprBSFirm_Sheet1.Cells.Item(49, col).Value)
        dr("LTDebuntureBonds") = Val(sprBSFirm_Sheet1.Cells.Item(50, col).Value)
        dr("LTMutualFund") = Val(sprBSFirm_Sheet1.Cells.Item(51, col).Value)
        dr("LTOther") = Val(sprBSFirm_Sheet1.Cells.Item(52, col).Value)
        dr("STListedEquity") = Val(sprBSFirm_Sheet1.Cells.Item(56, col).Value)
        dr("STUnlistedEquity") = Val(sprBSFirm_Sheet1.Cells.Item(57, col).Value)
        dr("STPreferenceShares") = Val(sprBSFirm_Sheet1.Cells.Item(59, col).Value)
        dr("STGovtSecurities") = Val(sprBSFirm_Sheet1.Cells.Item(60, col).Value)
        dr("STDebuntureBonds") = Val(sprBSFirm_Sheet1.Cells.Item(61, col).Value)
        dr("STMutualFunds") = Val(sprBSFirm_Sheet1.Cells.Item(62, col).Value)
        dr("STOthers") = Val(sprBSFirm_Sheet1.Cells.Item(63, col).Value)
        dr("CARawMaterial") = Val(sprBSFirm_Sheet1.Cells.Item(69, col).Value)
        dr("CAWorkInProgress") = Val(sprBSFirm_Sheet1.Cells.Item(70, col).Value)
        dr("CAFinishedGoods") = Val(sprBSFirm_Sheet1.Cells.Item(71, col).Value)
        dr("CAStockInTrade") = Val(sprBSFirm_Sheet1.Cells.Item(72, col).Value)
        dr("CAStoreConsumable") = Val(sprBSFirm_Sheet1.Cells.Item(73, col).Value)
        dr("CALooseTools") = Val(sprBSFirm_Sheet1.Cells.Item(74, col).Value)
        dr("CAOthers") = Val(sprBSFirm_Sheet1.Cells.Item(75, col).Value)
        ' Sundry debtors are split into amounts outstanding for more than a year (row 78) and
        ' others (row 79); current liabilities at rows 100 and 101 use the same split.
        dr("CASDOutstandingMoreThanYr") = Val(sprBSFirm_Sheet1.Cells.Item(78, col).Value)
        dr("CASDOthers") = Val(sprBSFirm_Sheet1.Cells.Item(79, col).Value)
        dr("CABalanceWithBank") = Val(sprBSFirm_Sheet1.Cells.Item(82, col).Value)
        dr("CACashInHand") = Val(sprBSFirm_Sheet1.Cells.Item(83, col).Value)
        dr("CACBBOthers") = Val(sprBSFirm_Sheet1.Cells.Item(84, col).Value)
        dr("CAOthCurAssets") = Val(sprBSFirm_Sheet1.Cells.Item(86, col).Value)
        dr("CAAdvanceRecoverable") = Val(sprBSFirm_Sheet1.Cells.Item(89, col).Value)
        dr("CADeposits") = Val(sprBSFirm_Sheet1.Cells.Item(90, col).Value)
        dr("CABalWithRevenueAuth") = Val(sprBSFirm_Sheet1.Cells.Item(91, col).Value)
        dr("CAForBussPurpose") = Val(sprBSFirm_Sheet1.Cells.Item(94, col).Value)
        dr("CANotForBussPurpose") = Val(sprBSFirm_Sheet1.Cells.Item(95, col).Value)
        dr("CAOutstandingMoreThanYr") = Val(sprBSFirm_Sheet1.Cells.Item(100, col).Value)
        dr("CACurrentLiabilityOthers") = Val(sprBSFirm_Sheet1.Cells.Item(101, col).Value)
        dr("CALeasedLiabilityAssets") = Val(sprBSFirm_Sheet1.Cells.Item(103, col).Value)
        dr("CAInterestAccured") = Val(sprBSFirm_Sheet1.Cells.Item(104, col).Value)
        dr("CAIntrAccuredNotDueLoan") = Val(sprBSFirm_Sheet1.Cells.Item(105, col).Value)
        dr("CAIncomeRcvdInAdvance") = Val(sprBSFirm_Sheet1.Cells.Item(106, col).Value)
        dr("CAOTHERPayable") = Val(sprBSFirm_Sheet1.Cells.Item(107, col).Value)
        dr("CAIncomeTaxProvision") = Val(sprBSFirm_Sheet1.Cells.Item(110, col).Value)
        dr("CAWealthTaxProvision") = Val(sprBSFirm_Sheet1.Cells.Item(111, col).Value)
        dr("CALeaveEncashmentProvision") = Val(sprBSFirm_Sheet1.Cells.Item(112, col).Value)
        dr("CAOtherProvision") = Val(sprBSFirm_Sheet1.Cells.Item(113, col).Value)
        dr("MiscExpendNotWrittenOFF") = Val(sprBSFirm_Sheet1.Cells.Item(117, col).Value)
        dr("DeferredTaxAssets") = Val(sprBSFirm_Sheet1.Cells.Item(118, col).Value)
        dr("ProfitLossAccount") = Val(sprBSFirm_Sheet1.Cells.Item(119, col).Value)
        ' Rows 123 to 126 hold the summary totals of debtors, creditors, stock and cash, like rows
        ' 87 to 90 on the individual sheet.
        dr("TotalSundryDebtor") = Val(sprBSFirm_Sheet1.Cells.Item(123, col).Value)
        dr("TotalSundryCreditor") = Val(sprBSFirm_Sheet1.Cells.Item(124, col).Value)
        dr("TotalStockInTrade") = Val(sprBSFirm_Sheet1.Cells.Item(125, col).Value)
        dr("TotalCashBalance") = Val(sprBSFirm_Sheet1.Cells.Item(126, col).Value)
        ' Adding the row before UpdateDataSet is what makes it part of the write; without this
        ' line the table passed on would be empty.
        dt.Rows.Add(dr)
        Connect.UpdateDataSet(StrSql, dt)
        dt.Dispose()

        ' The message wording matches the individual routine, so the user sees the same
        ' confirmation whichever sheet layout was saved.
        If cboBusinessBS.Text = "" Then
            DorraRex.ShowMessage("Balance Sheet for FY " & cboFY.Text & " has been Saved Sucessfully")
        Else
            DorraRex.ShowMessage("Balance sheet of " & cboBusinessBS.Text & " for FY " & cboFY.Text & " has been Saved Sucessfully")
        End If
    End Sub

End Class
