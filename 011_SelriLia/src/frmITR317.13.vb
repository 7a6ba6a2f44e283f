' Fills the balance-sheet grid on this form with totals for the assessee in intAssesseeNo and the
' year in strFY. FillScheduleBS first sets four summary cells in column 6 to zero. It then checks
' that FinBSIndOrHUF has at least one matching row. If it does, it runs a second query that sums
' every balance-sheet field over those rows. Each sum is copied into a fixed row of column 6, and
' both queries are built in the shared strsql field.
Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

#Region "Old Code for ITR3 BS"

    ''' <summary>
    ''' Maps each summed database column to a hard-coded row of sprBalanceSheet_Sheet1, always in
    ''' column 6. Moving a row in the grid layout means changing its index here as well. Rows that
    ''' are not listed, such as 2, 7 to 10, 12 and 15 to 17, are never written by this method, so
    ''' whatever they already hold stays.
    ''' </summary>
    Private Sub FillScheduleBS()
        ' Rows 83 to 86 are zeroed before the existence check. If no data is found, these four
        ' totals read 0 instead of keeping values from an earlier fill. When data is found, they
        ' are overwritten further down with the summed amounts.
        sprBalanceSheet_Sheet1.Cells(83, 6).Value = 0 'CIT Chapter VI-A insertion
        sprBalanceSheet_Sheet1.Cells(84, 6).Value = 0 'CIT Chapter VI-A insertion
        sprBalanceSheet_Sheet1.Cells(85, 6).Value = 0 'CIT Chapter VI-A insertion
        sprBalanceSheet_Sheet1.Cells(86, 6).Value = 0 'CIT Chapter VI-A insertion ----Not inserted from here 19022015
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        strsql = "SELECT * FROM FinBSIndOrHUF where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & Replace(Replace(strFY, "\", "\\"), "'", "''") & "'"
        ' This plain existence query is needed because the aggregate query below has no GROUP BY.
        ' Such a query returns one row even when nothing matches, so checking its row count alone
        ' could not tell whether the assessee has balance-sheet data for the year.
        Dim mdt As DataTable = Connect.GetTable(strsql)
        ' With no matching rows the method stops here. Only rows 83 to 86 have been changed, and
        ' every other cell keeps its previous content.
        If mdt.Rows.Count <= 0 Then Exit Sub
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        strsql = "select sum(PropritorCapital)as PropritorCapital,sum(RevaluationReserve) as RevaluationReserve, "
        ' Every field is wrapped in sum, so several FinBSIndOrHUF rows for the same assessee and
        ' year are added together into one figure per field.
        strsql += "sum(CapitalReserve) as CapitalReserve,sum(StatutaryReserve) as StatutaryReserve,sum(AnyOtherReserve) as AnyOtherReserve,"
        strsql += "sum(ForeginCurrencyLoan) as ForeginCurrencyLoan,sum(SecLoanFromBank) as SecLoanFromBank, "
        strsql += "sum(SecLoanFromOther) as SecLoanFromOther,sum(UnSecLoanFromBank) as UnSecLoanFromBank,"
        strsql += "sum(UnSecLoanFromOther) as UnSecLoanFromOther,"
        strsql += "sum(DeferredtaxLiability) as DeferredtaxLiability,"
        strsql += "sum(GrossBlock) as GrossBlock,sum(Depriciation) as Depriciation,"
        strsql += "sum(CapitalWorkInProgress) as CapitalWorkInProgress,"
        strsql += "sum(QuotedGovtOthSecurities) as QuotedGovtOthSecurities,sum(UnquotedGovtOthSecurities) as UnquotedGovtOthSecurities,"
        strsql += "sum(EquityShare) as EquityShare,sum(PreferenceShare) as PreferenceShare, sum(Debenture) as Debenture,"
        strsql += "sum(PackagingMaterial) as PackagingMaterial,sum(RawMaterial) as RawMaterial,sum(StockInProcess) as StockInProcess,"
        strsql += "sum(FinishedGood) as FinishedGood,sum(SundryDebtors) as SundryDebtors,sum(CashInHand) as CashInHand,"
        strsql += "sum(BalanceWithBank) as BalanceWithBank,sum(OtherCurrentAsset) as OtherCurrentAsset,"
        strsql += "sum(AdvanceRecoverable) as AdvanceRecoverable,sum(Deposits) as Deposits,"
        strsql += "sum(BalanceWithTaxAuthorities) as BalanceWithTaxAuthorities,"
        strsql += "sum(SundryCreditors) as SundryCreditors,sum(LiabilityForLeasedAsset) as LiabilityForLeasedAsset,"
        strsql += "sum(InterestAccured) as InterestAccured,sum(InterestAccuredDueOnLoan) as InterestAccuredDueOnLoan,"
        strsql += "sum(ProvisionForIT) as ProvisionForIT,sum(ProvisionForFBT) as ProvisionForFBT,"
        strsql += "sum(ProvisionForWT) as ProvisionForWT,sum(ProvisionForLeaveEncashment) as ProvisionForLeaveEncashment,"
        strsql += "sum(OtherProvision) as OtherProvision,"
        strsql += "sum(MiscExpend) as MiscExpend,"
        strsql += "sum(DeferredTaxAsset) as DeferredTaxAsset,"
        strsql += "sum(PLAccount) as PLAccount,"
        strsql += "sum(AmtTotalSundryDebtors) as AmtTotalSundryDebtors,"
        strsql += "sum(AmtTotalSundryCreaditors) as AmtTotalSundryCreaditors,"
        strsql += "sum(AmtTotalStockInTrade) as AmtTotalStockInTrade,"
        strsql += "sum(AmtCashBalance) as AmtCashBalance "
        ' The filter matches the existence query exactly, so both queries look at the same rows.
        ' Before strFY is embedded, each backslash is doubled and each single quote is doubled.
        ' For example, a year text of 2014'15 is sent as 2014''15.
        strsql += "from FinBSIndOrHUF where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & Replace(Replace(strFY, "\", "\\"), "'", "''") & "'"

        ' Because the query only aggregates, dt holds exactly one row whenever the query succeeds.
        ' The loop below therefore runs once and writes each cell a single time.
        Dim dt As DataTable = Connect.GetTable(strsql)
        If dt.Rows.Count > 0 Then
            Dim I As Integer
            Dim J As Integer
            ' J stays at 6 for the whole loop, the same column that was zeroed at the start.
            J = 6
            For I = 0 To dt.Rows.Count - 1
                ' Values go into the cell Text as strings. A sum over rows where the column is
                ' null comes back as DBNull, and its ToString gives an empty string, so that cell
                ' shows blank rather than 0.
                sprBalanceSheet_Sheet1.Cells(1, J).Text = dt.Rows(I).Item("PropritorCapital").ToString
                sprBalanceSheet_Sheet1.Cells(3, J).Text = dt.Rows(I).Item("RevaluationReserve").ToString
                sprBalanceSheet_Sheet1.Cells(4, J).Text = dt.Rows(I).Item("CapitalReserve").ToString
                sprBalanceSheet_Sheet1.Cells(5, J).Text = dt.Rows(I).Item("StatutaryReserve").ToString
                sprBalanceSheet_Sheet1.Cells(6, J).Text = dt.Rows(I).Item("AnyOtherReserve").ToString
                'LIABALITS
                'SECURED LOAN
                sprBalanceSheet_Sheet1.Cells(11, J).Text = dt.Rows(I).Item("ForeginCurrencyLoan").ToString
                ' Row 12 sits between the foreign-currency loan and the bank loan and is skipped,
                ' like the other gaps between groups.
                sprBalanceSheet_Sheet1.Cells(13, J).Text = dt.Rows(I).Item("SecLoanFromBank").ToString
                sprBalanceSheet_Sheet1.Cells(14, J).Text = dt.Rows(I).Item("SecLoanFromOther").ToString
                'UNSECURED LOAN
                sprBalanceSheet_Sheet1.Cells(18, J).Text = dt.Rows(I).Item("UnSecLoanFromBank").ToString
                sprBalanceSheet_Sheet1.Cells(19, J).Text = dt.Rows(I).Item("UnSecLoanFromOther").ToString
                'DEFERRED TAX LIABILITY
                sprBalanceSheet_Sheet1.Cells(22, J).Text = dt.Rows(I).Item("DeferredtaxLiability").ToString
                'ASSET
                'FIXED ASSET
                sprBalanceSheet_Sheet1.Cells(25, J).Text = dt.Rows(I).Item("GrossBlock").ToString
                ' Gross block and depreciation go to adjacent rows 25 and 26. Row 27, between them
                ' and capital work in progress, is not written.
                sprBalanceSheet_Sheet1.Cells(26, J).Text = dt.Rows(I).Item("Depriciation").ToString
                sprBalanceSheet_Sheet1.Cells(28, J).Text = dt.Rows(I).Item("CapitalWorkInProgress").ToString
                'INVESTMENTS
                sprBalanceSheet_Sheet1.Cells(32, J).Text = dt.Rows(I).Item("QuotedGovtOthSecurities").ToString
                sprBalanceSheet_Sheet1.Cells(33, J).Text = dt.Rows(I).Item("UnquotedGovtOthSecurities").ToString
                ' Share and debenture holdings start at row 36, leaving rows 34 and 35 after the
                ' securities untouched.
                sprBalanceSheet_Sheet1.Cells(36, J).Text = dt.Rows(I).Item("EquityShare").ToString
                sprBalanceSheet_Sheet1.Cells(37, J).Text = dt.Rows(I).Item("PreferenceShare").ToString
                sprBalanceSheet_Sheet1.Cells(38, J).Text = dt.Rows(I).Item("Debenture").ToString
                'CURRENT ASSET
                'INVENTORY
                sprBalanceSheet_Sheet1.Cells(44, J).Text = dt.Rows(I).Item("PackagingMaterial").ToString
                sprBalanceSheet_Sheet1.Cells(45, J).Text = dt.Rows(I).Item("RawMaterial").ToString
                sprBalanceSheet_Sheet1.Cells(46, J).Text = dt.Rows(I).Item("StockInProcess").ToString
                sprBalanceSheet_Sheet1.Cells(47, J).Text = dt.Rows(I).Item("FinishedGood").ToString
                ' Sundry debtors go to row 49, directly after the four inventory rows 44 to 47.
                ' Cash and bank balances follow in rows 51 and 52.
                sprBalanceSheet_Sheet1.Cells(49, J).Text = dt.Rows(I).Item("SundryDebtors").ToString
                sprBalanceSheet_Sheet1.Cells(51, J).Text = dt.Rows(I).Item("CashInHand").ToString
                sprBalanceSheet_Sheet1.Cells(52, J).Text = dt.Rows(I).Item("BalanceWithBank").ToString
                sprBalanceSheet_Sheet1.Cells(54, J).Text = dt.Rows(I).Item("OtherCurrentAsset").ToString
                'LOAN AND ADVANCES
                sprBalanceSheet_Sheet1.Cells(57, J).Text = dt.Rows(I).Item("AdvanceRecoverable").ToString
                sprBalanceSheet_Sheet1.Cells(58, J).Text = dt.Rows(I).Item("Deposits").ToString
                sprBalanceSheet_Sheet1.Cells(59, J).Text = dt.Rows(I).Item("BalanceWithTaxAuthorities").ToString
                'LIABILITY
                'CURRNET LIABILITY AND PROVISION
                'CURRENT LIABALITY
                sprBalanceSheet_Sheet1.Cells(64, J).Text = dt.Rows(I).Item("SundryCreditors").ToString
                sprBalanceSheet_Sheet1.Cells(65, J).Text = dt.Rows(I).Item("LiabilityForLeasedAsset").ToString
                sprBalanceSheet_Sheet1.Cells(66, J).Text = dt.Rows(I).Item("InterestAccured").ToString
                sprBalanceSheet_Sheet1.Cells(67, J).Text = dt.Rows(I).Item("InterestAccuredDueOnLoan").ToString
                'PROVISION
                sprBalanceSheet_Sheet1.Cells(70, J).Text = dt.Rows(I).Item("ProvisionForIT").ToString
                sprBalanceSheet_Sheet1.Cells(71, J).Text = dt.Rows(I).Item("ProvisionForWT").ToString
                sprBalanceSheet_Sheet1.Cells(72, J).Text = dt.Rows(I).Item("ProvisionForLeaveEncashment").ToString
                sprBalanceSheet_Sheet1.Cells(73, J).Text = dt.Rows(I).Item("OtherProvision").ToString
                '+++++++++++++++++
                sprBalanceSheet_Sheet1.Cells(77, J).Text = dt.Rows(I).Item("MiscExpend").ToString
                sprBalanceSheet_Sheet1.Cells(78, J).Text = dt.Rows(I).Item("DeferredTaxAsset").ToString
                ' Row 79 is the last of the individual items. After this point, the four summary
                ' rows 83 to 86 that were zeroed at the start are overwritten. For example, if
                ' AmtTotalSundryDebtors sums to 1500, row 83 changes from 0 to "1500".
                sprBalanceSheet_Sheet1.Cells(79, J).Text = dt.Rows(I).Item("PLAccount").ToString
                'LIABILITIES & ASSET
                'CURRENT ASSET
                sprBalanceSheet_Sheet1.Cells(83, J).Text = dt.Rows(I).Item("AmtTotalSundryDebtors").ToString
                'CURRENT LIABILITY AND PROVISION
                'CURRENT LIABALITY
                sprBalanceSheet_Sheet1.Cells(84, J).Text = dt.Rows(I).Item("AmtTotalSundryCreaditors").ToString
                'INVENTORY
                sprBalanceSheet_Sheet1.Cells(85, J).Text = dt.Rows(I).Item("AmtTotalStockInTrade").ToString
                'OTHER
                sprBalanceSheet_Sheet1.Cells(86, J).Text = dt.Rows(I).Item("AmtCashBalance").ToString
            Next
        End If
    End Sub
#End Region
End Class
