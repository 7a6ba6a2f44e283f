' Loads the previous financial year's balance-sheet figures for the current assessee from the
' CompBalanceSheet table into column 7 of the firm balance-sheet grid. The one method opens the
' shared OLE DB connection if needed and works out the prior-year FY key from the form-level strFY
' string. It then queries by the assessee number in the first row of dtAssessee and copies each
' stored field into a fixed row of sprBSFirm_Sheet1, showing nulls as 0. It depends on state kept
' elsewhere: cnOleFinDeskTop, strFY, dtAssessee, StrSql and col. It overwrites StrSql and col as a
' side effect.
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports DataTable = System.Data.DataTable
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmBalanceSheet_PL
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Uses an On Error handler instead of Try/Catch, so the caller never receives an exception.
    ''' Every failure is either swallowed or reported, and the method then returns normally. strFY
    ''' and dtAssessee must be filled before this is called.
    ''' </summary>
    Private Sub LoadPRYearDataFirmBS()
        On Error GoTo ErrPart
        ' The adapter fills this table with whatever columns CompBalanceSheet has. The cell writes
        ' below look columns up by name, so a missing column raises an error and jumps to ErrPart,
        ' and the cells written before it keep their new values.
        Dim rsBS As DataTable = New DataTable
        Dim daBS As OleDbDataAdapter
        Dim strFirm As String

        ' The connection is created only when it does not exist and opened only when closed. It is
        ' not closed on exit, so it stays open after this method.
        If cnOleFinDeskTop Is Nothing Then OledbMakeConnection()
        If cnOleFinDeskTop.State = ConnectionState.Closed Then
            cnOleFinDeskTop.Open()
        End If

        ' Derives the prior year's FY key by subtracting one from both year parts of strFY. For
        ' strFY "2021-22", Left gives 2021, which becomes 2020, and Right gives 22, which becomes
        ' 21. With the literal "-20" between them, strFirm becomes "2020-2021", a key with a
        ' four-digit second year.
        strFirm = Int(CDbl(Microsoft.VisualBasic.Strings.Left(strFY, 4)) - 1).ToString & "-20" & Int(CDbl(Microsoft.VisualBasic.Strings.Right(strFY, 2)) - 1).ToString

        ' The SQL text is built by concatenation. Val turns OldAssesseeNo into a number, so a
        ' blank or non-numeric value becomes 0 and the query looks for assessee 0. FY is compared
        ' as a quoted string. dtAssessee needs at least one row, otherwise Rows(0) fails and
        ' control passes to ErrPart.
        StrSql = "Select * FROM CompBalanceSheet Where AssesseeNo=" & Val(dtAssessee.Rows(0).Item("OldAssesseeNo").ToString()).ToString() & " AND FY='" & strFirm.ToString() & "'"
        daBS = New OleDbDataAdapter(StrSql, cnOleFinDeskTop)
        daBS.Fill(rsBS)
        ' Column 7 receives every figure below. The row index alone decides which balance-sheet
        ' line a field lands on.
        col = 7

        'Equity and Liability
        For i As Integer = 0 To rsBS.Rows.Count - 1
            'sources of Fund
            sprBSFirm_Sheet1.Cells(2, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("MemberCapital")), 0, rsBS.Rows(i).Item("MemberCapital").ToString())
            ' Each write follows the same pattern. IIf evaluates both branches, and
            ' DBNull.ToString gives an empty string, so the null test is what makes a missing
            ' amount show as 0 instead of a blank cell. Every record writes to the same column, so
            ' when the query returns several records the last one's values remain. With no records
            ' the column is left as it was.
            sprBSFirm_Sheet1.Cells(4, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("RevaluationReserve")), 0, rsBS.Rows(i).Item("RevaluationReserve").ToString())
            sprBSFirm_Sheet1.Cells(5, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("CapitalReserve")), 0, rsBS.Rows(i).Item("CapitalReserve").ToString())
            sprBSFirm_Sheet1.Cells(6, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("StatutaryReserve")), 0, rsBS.Rows(i).Item("StatutaryReserve").ToString())
            sprBSFirm_Sheet1.Cells(7, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("GeneralReserve")), 0, rsBS.Rows(i).Item("GeneralReserve").ToString())
            sprBSFirm_Sheet1.Cells(8, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("CreditBalancePL")), 0, rsBS.Rows(i).Item("CreditBalancePL").ToString())
            ' The row indexes are not contiguous. Rows 9 to 12 and 14 get no value here, so their
            ' existing contents are kept.
            sprBSFirm_Sheet1.Cells(13, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("ForeginCurrencyLoan")), 0, rsBS.Rows(i).Item("ForeginCurrencyLoan").ToString())
            sprBSFirm_Sheet1.Cells(15, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("SecLoanFromBank")), 0, rsBS.Rows(i).Item("SecLoanFromBank").ToString())
            sprBSFirm_Sheet1.Cells(16, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("SecLoanFromOther")), 0, rsBS.Rows(i).Item("SecLoanFromOther").ToString())

            ' Rows 17 to 19 and 21 are skipped in the same way between the secured and unsecured
            ' loan lines.
            sprBSFirm_Sheet1.Cells(20, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("UnSecuredFCurrencyLoan")), 0, rsBS.Rows(i).Item("UnSecuredFCurrencyLoan").ToString())
            sprBSFirm_Sheet1.Cells(22, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("ShortUnSecLoanFromBank")), 0, rsBS.Rows(i).Item("ShortUnSecLoanFromBank").ToString())
            sprBSFirm_Sheet1.Cells(23, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("UnSecuredLoanFromPerson")), 0, rsBS.Rows(i).Item("UnSecuredLoanFromPerson").ToString())
            sprBSFirm_Sheet1.Cells(24, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("ShortUnSecLoanFromOther")), 0, rsBS.Rows(i).Item("ShortUnSecLoanFromOther").ToString())
            ' Rows 25 to 27 and 29 are not written. Deferred tax liability sits alone at row 28.
            sprBSFirm_Sheet1.Cells(28, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("DeferredtaxLiability")), 0, rsBS.Rows(i).Item("DeferredtaxLiability").ToString())

            sprBSFirm_Sheet1.Cells(30, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("AdvancefromPerson")), 0, rsBS.Rows(i).Item("AdvancefromPerson").ToString())
            sprBSFirm_Sheet1.Cells(31, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("AdvanceFromOthers")), 0, rsBS.Rows(i).Item("AdvanceFromOthers").ToString())

            'Assets
            sprBSFirm_Sheet1.Cells(36, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("GrossBlock")), 0, rsBS.Rows(i).Item("GrossBlock").ToString())
            ' Depreciation goes in row 37, right under gross block in row 36. The column name
            ' "Depriciation" must match the table column exactly as spelled here, or the lookup
            ' fails.
            sprBSFirm_Sheet1.Cells(37, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("Depriciation")), 0, rsBS.Rows(i).Item("Depriciation").ToString())
            sprBSFirm_Sheet1.Cells(39, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("CapitalWorkInProgress")), 0, rsBS.Rows(i).Item("CapitalWorkInProgress").ToString())
            ' Row 43 starts the long-term investment lines. Rows 44 and 47 between them are not
            ' written.
            sprBSFirm_Sheet1.Cells(43, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("PropertyInvestment")), 0, rsBS.Rows(i).Item("PropertyInvestment").ToString())
            sprBSFirm_Sheet1.Cells(45, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("LTListedEquities")), 0, rsBS.Rows(i).Item("LTListedEquities").ToString())
            sprBSFirm_Sheet1.Cells(46, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("LTUnListedEquities")), 0, rsBS.Rows(i).Item("LTUnListedEquities").ToString())
            sprBSFirm_Sheet1.Cells(48, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("PreferenceShare")), 0, rsBS.Rows(i).Item("PreferenceShare").ToString())
            sprBSFirm_Sheet1.Cells(49, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("LTTrustsecurities")), 0, rsBS.Rows(i).Item("LTTrustsecurities").ToString())
            sprBSFirm_Sheet1.Cells(50, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("Debenture")), 0, rsBS.Rows(i).Item("Debenture").ToString())
            sprBSFirm_Sheet1.Cells(51, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("LTMutualFunds")), 0, rsBS.Rows(i).Item("LTMutualFunds").ToString())
            sprBSFirm_Sheet1.Cells(52, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("LTOthers")), 0, rsBS.Rows(i).Item("LTOthers").ToString())
            ' Short-term investments mirror the long-term block eleven rows lower. For example,
            ' listed equities go from row 45 to row 56 and mutual funds from row 51 to row 62.
            sprBSFirm_Sheet1.Cells(56, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("STListedEquities")), 0, rsBS.Rows(i).Item("STListedEquities").ToString())
            sprBSFirm_Sheet1.Cells(57, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("STUnlistedEquities")), 0, rsBS.Rows(i).Item("STUnlistedEquities").ToString())
            sprBSFirm_Sheet1.Cells(59, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("STPreferences")), 0, rsBS.Rows(i).Item("STPreferences").ToString())
            sprBSFirm_Sheet1.Cells(60, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("STTrustSecurities")), 0, rsBS.Rows(i).Item("STTrustSecurities").ToString())
            sprBSFirm_Sheet1.Cells(61, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("STDebenture")), 0, rsBS.Rows(i).Item("STDebenture").ToString())
            sprBSFirm_Sheet1.Cells(62, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("STMutualFunds")), 0, rsBS.Rows(i).Item("STMutualFunds").ToString())
            sprBSFirm_Sheet1.Cells(63, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("STOthers")), 0, rsBS.Rows(i).Item("STOthers").ToString())
            ' The inventory lines fill rows 69 to 75 with no gaps.
            sprBSFirm_Sheet1.Cells(69, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("RawMaterial")), 0, rsBS.Rows(i).Item("RawMaterial").ToString())
            sprBSFirm_Sheet1.Cells(70, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("WorkInProgress")), 0, rsBS.Rows(i).Item("WorkInProgress").ToString())
            sprBSFirm_Sheet1.Cells(71, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("FinishedGood")), 0, rsBS.Rows(i).Item("FinishedGood").ToString())
            sprBSFirm_Sheet1.Cells(72, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("StockInTrade")), 0, rsBS.Rows(i).Item("StockInTrade").ToString())
            sprBSFirm_Sheet1.Cells(73, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("PackagingMaterial")), 0, rsBS.Rows(i).Item("PackagingMaterial").ToString())
            sprBSFirm_Sheet1.Cells(74, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("LooseTools")), 0, rsBS.Rows(i).Item("LooseTools").ToString())
            sprBSFirm_Sheet1.Cells(75, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("Others")), 0, rsBS.Rows(i).Item("Others").ToString())

            sprBSFirm_Sheet1.Cells(78, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("MoreThanOneSDebtors")), 0, rsBS.Rows(i).Item("MoreThanOneSDebtors").ToString())
            sprBSFirm_Sheet1.Cells(79, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("OtherSDebtors")), 0, rsBS.Rows(i).Item("OtherSDebtors").ToString())
            ''Cash and Bank Balance
            sprBSFirm_Sheet1.Cells(82, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("BalanceWithBank")), 0, rsBS.Rows(i).Item("BalanceWithBank").ToString())
            ' The cash and bank lines fill rows 82 to 84, under the 'Cash and Bank Balance'
            ' heading.
            sprBSFirm_Sheet1.Cells(83, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("CashInHand")), 0, rsBS.Rows(i).Item("CashInHand").ToString())
            sprBSFirm_Sheet1.Cells(84, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("OtherCash")), 0, rsBS.Rows(i).Item("OtherCash").ToString())

            sprBSFirm_Sheet1.Cells(86, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("OtherCurrentAsset")), 0, rsBS.Rows(i).Item("OtherCurrentAsset").ToString())

            sprBSFirm_Sheet1.Cells(89, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("AdvanceRecoverable")), 0, rsBS.Rows(i).Item("AdvanceRecoverable").ToString())

            ' Deposits and tax-authority balances follow advances recoverable in rows 89 to 91.
            sprBSFirm_Sheet1.Cells(90, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("Deposits")), 0, rsBS.Rows(i).Item("Deposits").ToString())
            sprBSFirm_Sheet1.Cells(91, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("BalanceWithTaxAuthorities")), 0, rsBS.Rows(i).Item("BalanceWithTaxAuthorities").ToString())

            sprBSFirm_Sheet1.Cells(94, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("BusinessLoan")), 0, rsBS.Rows(i).Item("BusinessLoan").ToString())
            sprBSFirm_Sheet1.Cells(95, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("NoBusinessLoan")), 0, rsBS.Rows(i).Item("NoBusinessLoan").ToString())

            ' The current liability lines start at row 100. Rows 102, 108 and 109 are skipped
            ' before the provision lines in rows 110 to 113.
            sprBSFirm_Sheet1.Cells(100, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("MoreThanOneSCreditors")), 0, rsBS.Rows(i).Item("MoreThanOneSCreditors").ToString())
            sprBSFirm_Sheet1.Cells(101, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("OtherSCreditors")), 0, rsBS.Rows(i).Item("OtherSCreditors").ToString())
            sprBSFirm_Sheet1.Cells(103, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("LiabilityForLeasedAsset")), 0, rsBS.Rows(i).Item("LiabilityForLeasedAsset").ToString())
            sprBSFirm_Sheet1.Cells(104, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("InterestAccured")), 0, rsBS.Rows(i).Item("InterestAccured").ToString())
            sprBSFirm_Sheet1.Cells(105, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("InterestAccuredDueOnLoan")), 0, rsBS.Rows(i).Item("InterestAccuredDueOnLoan").ToString())
            sprBSFirm_Sheet1.Cells(106, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("AdvanceIncome")), 0, rsBS.Rows(i).Item("AdvanceIncome").ToString())
            sprBSFirm_Sheet1.Cells(107, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("OtherPayables")), 0, rsBS.Rows(i).Item("OtherPayables").ToString())
            sprBSFirm_Sheet1.Cells(110, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("ProvisionForIT")), 0, rsBS.Rows(i).Item("ProvisionForIT").ToString())
            sprBSFirm_Sheet1.Cells(111, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("ProvisionForWT")), 0, rsBS.Rows(i).Item("ProvisionForWT").ToString())
            sprBSFirm_Sheet1.Cells(112, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("ProvisionForLeaveEncashment")), 0, rsBS.Rows(i).Item("ProvisionForLeaveEncashment").ToString())
            sprBSFirm_Sheet1.Cells(113, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("OtherProvision")), 0, rsBS.Rows(i).Item("OtherProvision").ToString())

            ' Rows 117 to 119 hold the last asset-side items, including the PL account balance.
            sprBSFirm_Sheet1.Cells(117, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("MiscExpend")), 0, rsBS.Rows(i).Item("MiscExpend").ToString())
            sprBSFirm_Sheet1.Cells(118, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("DeferredTaxAsset")), 0, rsBS.Rows(i).Item("DeferredTaxAsset").ToString())
            sprBSFirm_Sheet1.Cells(119, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("PLAccount")), 0, rsBS.Rows(i).Item("PLAccount").ToString())

            'PEL BAL Share A/c
            sprBSFirm_Sheet1.Cells(123, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("AmtSundryDebtors")), 0, rsBS.Rows(i).Item("AmtSundryDebtors").ToString())
            ' Rows 123 to 126 hold the four amounts under the 'PEL BAL Share A/c' heading, the
            ' last block this method writes.
            sprBSFirm_Sheet1.Cells(124, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("AmtSundryCreditors")), 0, rsBS.Rows(i).Item("AmtSundryCreditors").ToString())
            sprBSFirm_Sheet1.Cells(125, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("AmtStockInTrade")), 0, rsBS.Rows(i).Item("AmtStockInTrade").ToString())
            sprBSFirm_Sheet1.Cells(126, col).Text = IIf(IsDBNull(rsBS.Rows(i).Item("AmtCashBalance")), 0, rsBS.Rows(i).Item("AmtCashBalance").ToString())

        Next

' This is the normal exit point, and also where the error handler resumes after reporting.
ExitPart:
        Exit Sub

' Control comes here from any runtime error raised after On Error GoTo ErrPart, including failed
' column lookups and connection failures.
ErrPart:    ' Error-handling routine.

        ' Error 5, invalid procedure call or argument, leaves at once with nothing logged or
        ' reported. The grid may then hold only the rows written before the failure.
        If Err.Number = 5 Then Exit Sub
        ' Any other error is logged under this fixed label, then handed to ReportErrors.
        LogError("frmFinancialDesktop - LoadPRYearDataFirmBS()")
        ReportErrors()
        ' Resume ExitPart, unlike a bare Exit Sub, clears the pending Err state before the method
        ' returns to its caller.
        Resume ExitPart
    End Sub
End Class
