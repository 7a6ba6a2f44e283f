' Replaces the stored balance sheet of one assessee for the current financial year with the
' figures shown in the ITR-5 form's balance-sheet grid. SaveBSFirm19 first deletes any FinBSFirm
' row for that assessee and year. It then reads the same row set back, which is now empty, only to
' get a table with the right columns. Next it fills one new row from fixed grid rows in column 7
' and passes the table to Connect.UpdateDataSet to write it. It depends on shared state in
' TPITRMod1 (strsql, strFY) and on frmITR5_20's grid already holding the values to save.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports MySql.Data.MySqlClient
Partial Public Class clsSaveMysqlData
    ''' <summary>
    ''' Saving is a replace, not an edit. The assessee number is joined into the SQL without quotes,
    ''' so it must be numeric text, while FY is quoted as a string.
    ''' </summary>
    Public Sub SaveBSFirm19(ByVal lnAssNoNew As String)


        ' Deleting first keeps at most one row per assessee and year, even when the method runs
        ' repeatedly. The delete is a separate statement, so if the later update fails, the
        ' earlier row is already gone.
        TPITRMod1.strsql = "Delete from FinBSFirm where AssesseeNo=" & lnAssNoNew.ToString & " and FY='" & TPITRMod1.strFY.ToString & "'  "
        Connect.RunSql(TPITRMod1.strsql)


        ' After the delete this select returns no rows and serves only to supply the schema.
        ' strsql keeps this text until the UpdateDataSet call at the end, so nothing in between
        ' may reassign it.
        TPITRMod1.strsql = "select * from FinBSFirm where AssesseeNo=" & lnAssNoNew.ToString & " and FY='" & TPITRMod1.strFY.ToString & "' "
        Dim dtBSFirm As DataTable = Connect.GetTable(TPITRMod1.strsql)

        ' NewRow takes its columns from the fetched schema, so each name assigned below must exist
        ' in FinBSFirm or the assignment throws.
        Dim datarowBSFirm As DataRow = dtBSFirm.NewRow
        ' Every figure is read from grid column 7. The String value is converted back to a number
        ' when used as the column index, which Option Strict Off permits.
        Dim lnClmn As String = 7

        'Liabilities
        datarowBSFirm("AssesseeNo") = lnAssNoNew.ToString
        ' FY comes from the shared TPITRMod1.strFY, the same value used in the delete and select,
        ' so it must be set before this method is called.
        datarowBSFirm("FY") = TPITRMod1.strFY.ToString
        ' BusinessName is always stored empty here.
        datarowBSFirm("BusinessName") = ""
        ' Val parses only the leading numeric part of the cell text, so a blank cell gives 0,
        ' "1500abc" gives 1500, and "1,500" gives 1 because the comma stops parsing.
        datarowBSFirm("PartenerCapital") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(2, lnClmn).Value)
        ' Each row index is a fixed grid position. Rows that are skipped, such as 3, are not
        ' saved, so inserting or moving a grid row shifts every mapping below it.
        datarowBSFirm("RevaluationReserve") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(4, lnClmn).Value)
        datarowBSFirm("CapitalReserve") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(5, lnClmn).Value)
        datarowBSFirm("StatutoryReserve") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(6, lnClmn).Value)
        datarowBSFirm("AnyOtherReserve") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(7, lnClmn).Value)
        datarowBSFirm("CreditBalPLAccount") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(8, lnClmn).Value)
        datarowBSFirm("SecForeignCurrencyLoan") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(13, lnClmn).Value)
        datarowBSFirm("SecBankLoan") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(15, lnClmn).Value)
        datarowBSFirm("SecOthLoan") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(16, lnClmn).Value)
        datarowBSFirm("UnSecForeignCurrencyLoan") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(20, lnClmn).Value)
        datarowBSFirm("UnSecBankLoan") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(22, lnClmn).Value)
        datarowBSFirm("UnSecFrmPersonSpecUS40A2b") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(23, lnClmn).Value)
        datarowBSFirm("UnSecOthLoan") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(24, lnClmn).Value)
        datarowBSFirm("DeferredTaxLiability") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(28, lnClmn).Value)
        datarowBSFirm("AdvFrmPersonSpecUS40A2b") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(30, lnClmn).Value)
        datarowBSFirm("AdvFrmOther") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(31, lnClmn).Value)

        'Assets
        datarowBSFirm("FAGrossBlock") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(36, lnClmn).Value)
        datarowBSFirm("FADepreciation") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(37, lnClmn).Value)
        datarowBSFirm("FACapWorkInProgress") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(39, lnClmn).Value)
        datarowBSFirm("LTInvestInProperty") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(43, lnClmn).Value)
        datarowBSFirm("LTListedEquity") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(45, lnClmn).Value)
        datarowBSFirm("LTUnlistedEquity") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(46, lnClmn).Value)
        datarowBSFirm("LTPreferenceShares") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(48, lnClmn).Value)
        datarowBSFirm("LTGovtSecurities") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(49, lnClmn).Value)
        datarowBSFirm("LTDebuntureBonds") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(50, lnClmn).Value)
        datarowBSFirm("LTMutualFund") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(51, lnClmn).Value)
        datarowBSFirm("LTOther") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(52, lnClmn).Value)
        ' The short-term holdings from row 56 follow the same layout as the long-term ones above.
        ' Rows 47 and 58 are both skipped, so each group has a gap at the same relative position.
        datarowBSFirm("STListedEquity") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(56, lnClmn).Value)
        datarowBSFirm("STUnlistedEquity") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(57, lnClmn).Value)
        datarowBSFirm("STPreferenceShares") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(59, lnClmn).Value)
        datarowBSFirm("STGovtSecurities") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(60, lnClmn).Value)
        datarowBSFirm("STDebuntureBonds") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(61, lnClmn).Value)
        datarowBSFirm("STMutualFunds") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(62, lnClmn).Value)
        datarowBSFirm("STOthers") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(63, lnClmn).Value)
        datarowBSFirm("CARawMaterial") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(69, lnClmn).Value)
        datarowBSFirm("CAWorkInProgress") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(70, lnClmn).Value)
        datarowBSFirm("CAFinishedGoods") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(71, lnClmn).Value)
        datarowBSFirm("CAStockInTrade") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(72, lnClmn).Value)
        datarowBSFirm("CAStoreConsumable") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(73, lnClmn).Value)
        datarowBSFirm("CALooseTools") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(74, lnClmn).Value)
        datarowBSFirm("CAOthers") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(75, lnClmn).Value)
        datarowBSFirm("CASDOutstandingMoreThanYr") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(78, lnClmn).Value)
        datarowBSFirm("CASDOthers") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(79, lnClmn).Value)
        datarowBSFirm("CABalanceWithBank") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(82, lnClmn).Value)
        datarowBSFirm("CACashInHand") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(83, lnClmn).Value)
        datarowBSFirm("CACBBOthers") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(84, lnClmn).Value)
        datarowBSFirm("CAOthCurAssets") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(86, lnClmn).Value)
        datarowBSFirm("CAAdvanceRecoverable") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(89, lnClmn).Value)
        datarowBSFirm("CADeposits") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(90, lnClmn).Value)
        datarowBSFirm("CABalWithRevenueAuth") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(91, lnClmn).Value)
        datarowBSFirm("CAForBussPurpose") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(94, lnClmn).Value)
        datarowBSFirm("CANotForBussPurpose") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(95, lnClmn).Value)
        ' From row 100 onward the column names keep the CA prefix, so the database names do not
        ' show which grid section a value comes from.
        datarowBSFirm("CAOutstandingMoreThanYr") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(100, lnClmn).Value)
        datarowBSFirm("CACurrentLiabilityOthers") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(101, lnClmn).Value)
        datarowBSFirm("CALeasedLiabilityAssets") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(103, lnClmn).Value)
        datarowBSFirm("CAInterestAccured") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(104, lnClmn).Value)
        datarowBSFirm("CAIntrAccuredNotDueLoan") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(105, lnClmn).Value)
        datarowBSFirm("CAIncomeRcvdInAdvance") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(106, lnClmn).Value)
        datarowBSFirm("CAOTHERPayable") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(107, lnClmn).Value)
        datarowBSFirm("CAIncomeTaxProvision") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(110, lnClmn).Value)
        datarowBSFirm("CAWealthTaxProvision") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(111, lnClmn).Value)
        datarowBSFirm("CALeaveEncashmentProvision") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(112, lnClmn).Value)
        datarowBSFirm("CAOtherProvision") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(113, lnClmn).Value)
        datarowBSFirm("MiscExpendNotWrittenOFF") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(117, lnClmn).Value)
        datarowBSFirm("DeferredTaxAssets") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(118, lnClmn).Value)
        datarowBSFirm("ProfitLossAccount") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(119, lnClmn).Value)
        ' Rows 124 to 127 are stored as separate total columns. They are copied as shown in the
        ' grid and not recomputed from the figures above.
        datarowBSFirm("TotalSundryDebtor") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(124, lnClmn).Value)
        datarowBSFirm("TotalSundryCreditor") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(125, lnClmn).Value)
        datarowBSFirm("TotalStockInTrade") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(126, lnClmn).Value)
        datarowBSFirm("TotalCashBalance") = Val(frmITR5_20.sprBalanceSheet_Sheet1.Cells(127, lnClmn).Value)

        ' Adding the row gives it the Added state, which is what makes the update treat it as an
        ' insert.
        dtBSFirm.Rows.Add(datarowBSFirm)

        ' The table is passed together with the select text still held in strsql, so the insert is
        ' built against the FinBSFirm row set selected above.
        Connect.UpdateDataSet(TPITRMod1.strsql, dtBSFirm)
        ' The table exists only for this save, so it is disposed as soon as the update returns.
        dtBSFirm.Dispose()

    End Sub

End Class
